' Finds the first Plug and Play device whose description contains "USB Serial Port", then either
' shows its name or writes it into the registry settings of the external program at c:\PtComm.
' With no numeric command-line argument, the program runs in name-only mode: it shows the device
' name and stops. With a numeric argument, that number becomes the baud rate. Main then cuts the
' COM name out of the device name, makes sure the needed registry subkeys exist and calls
' SetPTCommManagerRegistry to write the values. The external program is started first when it is
' present, and each path ends the process with End.
Imports System.Management
Imports System.Collections.Specialized
Imports Microsoft.Win32


'מקרא לדגלים
'fastest - 1 - הפעלת שימוש במהירות המירבית ללא מתן אפשרות בחירה בברקוד. 0 - לא
'          ככל שהמהירות גבוהה יותר- הקריאה מהירה יותר. זהירות כאשר נמוכה מהמקובל- כי הקריאה תהיה קשה
Module Module1
    Sub Main()
        Try

            ' These defaults hold when there is no argument or a non-numeric one: name-only mode
            ' at 19200.
            Dim showNameOnly As Boolean = True
            Dim speed As Long = 19200
            Dim fastest As Integer = 0
            Dim commandLine As String = Environment.CommandLine
            ' The search starts at the second character, or after the closing quote of a quoted
            ' program path (a folder with a space), and takes the first space after it as the end
            ' of the program path. For `app.exe 57600` the space is at 8, so the argument is
            ' "57600".
            Dim index As Integer = InStr(If(Left(commandLine, 1) = """", InStr(2, commandLine, """") + 1, 2), commandLine, " ")
            If index > 0 Then
                ' The rest of the command line, up to 100 characters, is taken as the argument.
                commandLine = Mid(commandLine, index + 1, 100)
                If commandLine <> "" Then
                    ' Only a numeric argument switches the program from name-only mode to saving,
                    ' so "abc" keeps the defaults.
                    If IsNumeric(commandLine) Then
                        speed = CLng(commandLine)
                        showNameOnly = False
                    End If
                End If
            End If
            ' The fastest flag is set only for exactly 57600. Any other speed, including a larger
            ' one, leaves it at 0.
            If speed = 57600 Then
                fastest = 1
            End If

            Dim PTComm As Process = Nothing
            ' The external program is started only if its executable exists. PTComm stays Nothing
            ' otherwise, which the later Nothing checks guard against.
            If IO.File.Exists("c:\PtComm\PtComm.exe") = True Then
                PTComm = Process.Start("c:\PtComm\PtComm.exe")
                ' This blocks for at most one second, or less if the process exits first.
                PTComm.WaitForExit(1000)

            End If


            ' The WMI query returns every Plug and Play entity, and the loop below filters them by
            ' description.
            Dim searcher As New ManagementObjectSearcher("SELECT * FROM Win32_PnPEntity")

            Dim collection As ManagementObjectCollection = searcher.Get()

            Dim portName As String

            Dim vSerialPorts As New StringCollection

            ' This is set on the first matching device and decides whether the not-found message
            ' is shown after the loop.
            Dim comadded As Boolean = False
            For Each queryObj As ManagementObject In collection
                vSerialPorts.Add(queryObj.Properties("DeviceID").Value)
                ' InStr returns 0 when the text is absent. Both branches of a match leave the
                ' loop, so only the first matching device is used.
                If InStr(queryObj.Properties("Description").Value, "USB Serial Port") > 0 Then
                    comadded = True
                    portName = queryObj.Properties("Name").Value.ToString

                    ' In name-only mode, the external program's window is closed before the full
                    ' device name is shown. Nothing is written to the registry.
                    If showNameOnly Then
                        If PTComm IsNot Nothing Then
                            PTComm.CloseMainWindow()
                        End If
                        MsgBox(portName, MsgBoxStyle.OkOnly + MsgBoxStyle.Information, ChrW(1497) + ChrW(1506) + ChrW(1508))
                        Exit For
                    End If

                    ' A matching device whose name has no "COM" writes nothing, but the loop still
                    ' ends at the Exit For below.
                    If InStr(portName, "COM") > 0 Then

                        ' This takes up to 10 characters from "COM" on, then drops the last one.
                        ' For example, "USB Serial Port (COM3)" gives "COM3)" and then "COM3"; a
                        ' name ending in "(COM12)" gives "COM12".
                        portName = Mid(portName, InStr(portName, "COM"), 10)
                        portName = Mid(portName, 1, Len(portName) - 1)

                        ' Registry setup happens only when the external program is installed.
                        ' Without it, the save confirmation is skipped too.
                        If IO.File.Exists("c:\PtComm\PtComm.exe") = True Then
                            ' GetValue returns Nothing when the key is missing, and VB compares
                            ' Nothing as equal to "", so a missing per-port key is created here
                            ' under AutoSeek.
                            If My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Unitech America Inc.\PTComm Manager\AutoSeek\" & portName, "(Default)", Nothing) = "" Then
                                Dim regkey As RegistryKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SOFTWARE\Unitech America Inc.\PTComm Manager\AutoSeek", True)
                                regkey.CreateSubKey(portName)
                            End If

                            ' This applies the same missing-key check to the Portables subkey,
                            ' which SetPTCommManagerRegistry writes to.
                            If My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Unitech America Inc.\PTComm Manager\Portables", "(Default)", Nothing) = "" Then
                                Dim regkey As RegistryKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SOFTWARE\Unitech America Inc.\PTComm Manager", True)
                                regkey.CreateSubKey("Portables")
                            End If


                            ' The per-port subkey under Settings is created here before its
                            ' logging values are written.
                            If My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Unitech America Inc.\PTComm Manager\Settings\" & portName, "(Default)", Nothing) = "" Then
                                Dim regkey As RegistryKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SOFTWARE\Unitech America Inc.\PTComm Manager\Settings\", True)
                                regkey.CreateSubKey(portName)
                            End If
                            ' If any write fails, the called method ends the process, so the
                            ' confirmation below never appears.
                            SetPTCommManagerRegistry(portName, speed, fastest)
                            If Not showNameOnly Then
                                ' The confirmation lists the port and the speed, right-aligned
                                ' with right-to-left reading.
                                MsgBox("נשמר" & ChrW(13) & ChrW(10) & portName & " - " & speed, MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRtlReading, ChrW(1497) + ChrW(1506) + ChrW(1508))
                            Else
                                PTComm.CloseMainWindow()
                            End If
                        End If
                    End If
                    Exit For
                End If

            Next
            ' No matching device was found, so a critical message is shown and any started
            ' external program is closed.
            If Not comadded Then
                MsgBox(ChrW(1500) + ChrW(1488) + ChrW(32) + ChrW(1504) + ChrW(1502) + ChrW(1510) + ChrW(1488) + ChrW(13) + ChrW(10) + "USB Serial Port", MsgBoxStyle.Critical, ChrW(1497) + ChrW(1506) + ChrW(1508))
                If PTComm IsNot Nothing Then
                    PTComm.CloseMainWindow()
                End If

            End If
            End


        Catch ex As Exception
            ' The error box includes Err.Number and Err.Description, and End stops the process
            ' instead of returning.
            MsgBox(ChrW(1492) + ChrW(1514) + ChrW(1511) + ChrW(1500) + ChrW(1492) + ChrW(32) + ChrW(1492) + ChrW(1489) + ChrW(1488) + ChrW(1492) + ChrW(32) + ChrW(1488) + ChrW(1497) + ChrW(1512) + ChrW(1506) + ChrW(1492) + ChrW(58) + ChrW(13) + ChrW(10) & Err.Number & ChrW(13) + ChrW(10) & Err.Description)
            End

        End Try

    End Sub

    ''' <summary>
    ''' Writes fixed and per-port values under the external program's key in HKEY_LOCAL_MACHINE. The
    ''' parent AutoSeek key gets baud-rate detection off and portable detection on. The per-port key
    ''' gets the reverse, plus the speed, which is written twice. Values without a RegistryValueKind
    ''' are stored as strings. SPEED is a Long written as a DWord, so a value outside the 32-bit
    ''' range fails and ends the program through the Catch.
    ''' </summary>
    Public Sub SetPTCommManagerRegistry(ByVal COMstr As String, ByVal SPEED As Long, ByVal FASTESTSPEED_ENABLE As Integer)
        Try
            My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Unitech America Inc.\PTComm Manager\AutoSeek", "AUTODETECTBAUDRATE", 0, Microsoft.Win32.RegistryValueKind.DWord)
            My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Unitech America Inc.\PTComm Manager\AutoSeek", "AUTODETECTPORTABLE", 1, Microsoft.Win32.RegistryValueKind.DWord)
            My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Unitech America Inc.\PTComm Manager\AutoSeek", "FASTESTSPEED_ENABLE", 0, Microsoft.Win32.RegistryValueKind.DWord)

            ' These values go under AutoSeek\COMstr, the key Main created when it was missing.
            My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Unitech America Inc.\PTComm Manager\AutoSeek\" & COMstr, "AUTODETECTBAUDRATE", 1, Microsoft.Win32.RegistryValueKind.DWord)
            My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Unitech America Inc.\PTComm Manager\AutoSeek\" & COMstr, "AUTODETECTPORTABLE", 0, Microsoft.Win32.RegistryValueKind.DWord)
            My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Unitech America Inc.\PTComm Manager\AutoSeek\" & COMstr, "COMMPORT_NAME", COMstr)
            My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Unitech America Inc.\PTComm Manager\AutoSeek\" & COMstr, "COMMPORT_PROTOCOL", "Multi-Point")
            ' FASTESTSPEED and PORTABLE_BAUD get the same SPEED. The enable flag is 1 only when
            ' Main saw 57600.
            My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Unitech America Inc.\PTComm Manager\AutoSeek\" & COMstr, "FASTESTSPEED", SPEED, Microsoft.Win32.RegistryValueKind.DWord)
            My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Unitech America Inc.\PTComm Manager\AutoSeek\" & COMstr, "FASTESTSPEED_ENABLE", FASTESTSPEED_ENABLE, Microsoft.Win32.RegistryValueKind.DWord)
            My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Unitech America Inc.\PTComm Manager\AutoSeek\" & COMstr, "PORTABLE_ADDRESS", "A")
            My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Unitech America Inc.\PTComm Manager\AutoSeek\" & COMstr, "PORTABLE_BAUD", SPEED, Microsoft.Win32.RegistryValueKind.DWord)
            My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Unitech America Inc.\PTComm Manager\AutoSeek\" & COMstr, "PORTABLE_MODEL", "HT-630")

            ' Every Portables value here is a constant, identical on each run and independent of
            ' the port or speed.
            My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Unitech America Inc.\PTComm Manager\Portables", "NAME", "HT630")
            My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Unitech America Inc.\PTComm Manager\Portables", "PORTABLEBAR_A::\", 162, Microsoft.Win32.RegistryValueKind.DWord)
            My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Unitech America Inc.\PTComm Manager\Portables", "PORTABLECOLUMNWIDTH0_A::\", 167, Microsoft.Win32.RegistryValueKind.DWord)
            My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Unitech America Inc.\PTComm Manager\Portables", "PORTABLECOLUMNWIDTH1_A::\", 55, Microsoft.Win32.RegistryValueKind.DWord)
            My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Unitech America Inc.\PTComm Manager\Portables", "PORTABLECOLUMNWIDTH2_A::\", 55, Microsoft.Win32.RegistryValueKind.DWord)
            My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Unitech America Inc.\PTComm Manager\Portables", "PORTABLECOLUMNWIDTH3_A::\", 220, Microsoft.Win32.RegistryValueKind.DWord)

            ' Settings records COMstr as the selected port, so the most recently saved port
            ' replaces any earlier selection.
            My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Unitech America Inc.\PTComm Manager\Settings", "SELECTCOMMPORT_NAME", COMstr)
            My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Unitech America Inc.\PTComm Manager\Settings", "SELECTPORTABLE_MODEL", "HT-630")

            ' Logging values are written only under this port's Settings subkey.
            My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Unitech America Inc.\PTComm Manager\Settings\" & COMstr, "LOGBUFFERRED", 0, Microsoft.Win32.RegistryValueKind.DWord)
            My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Unitech America Inc.\PTComm Manager\Settings\" & COMstr, "LOGDISABLE", 1, Microsoft.Win32.RegistryValueKind.DWord)
        Catch ex As Exception
            ' A failed write ends the program after its error box, so Main shows no saved
            ' confirmation.
            MsgBox(ChrW(1492) + ChrW(1514) + ChrW(1511) + ChrW(1500) + ChrW(1492) + ChrW(32) + ChrW(1492) + ChrW(1489) + ChrW(1488) + ChrW(1492) + ChrW(32) + ChrW(1488) + ChrW(1497) + ChrW(1512) + ChrW(1506) + ChrW(1492) + ChrW(58) + ChrW(13) & Err.Description)
            End
        End Try
    End Sub

End Module
