Imports Microsoft.VisualBasic
Imports System.Data.OleDb
Imports System.Management
Imports System.Drawing.Printing
Imports System.IO
Module Share_Module
    ''' <summary>
    ''' y_n is shared with the input dialog: get_pass clears it, shows frmInputBox, checks whatever
    ''' y_n holds once the dialog closes, then clears it again. cnString is the connection string
    ''' ExecuteData falls back to when no other is passed.
    ''' </summary>
    Public y_n, ans1, ans2, cnString As String
    ''' <summary>
    ''' Win32 GetUserNameA writes the ANSI user name into a buffer the caller has already allocated.
    ''' nSize is passed ByRef so it carries the buffer size in and the written length out.
    ''' GetCurrUserName is the shown caller.
    ''' </summary>
    Private Declare Function GetUserName Lib "advapi32.dll" Alias "GetUserNameA" _
    (ByVal lpBuffer As String, ByRef nSize As Integer) As Integer
    ''' <summary>
    ''' Visual Basic array bounds are upper bounds, so this holds 21 elements, indices 0 through 20.
    ''' </summary>
    Public getdet(20) As String
    Public ReportRun As Boolean = False
    ''' <summary>
    ''' With no explicit values the members number 0 to 3 in declaration order, so reordering them
    ''' changes any stored or compared numeric value.
    ''' </summary>
    Public Enum CellDoubleClickAction
        GetRec
        EditRec
        Other
        SeeRec
    End Enum


    ''' <summary>
    ''' ShowDialog blocks until frmFlashBox closes, presumably when Timer1 fires after interval
    ''' milliseconds. A form shown modally is not disposed on close, so Dispose is called
    ''' explicitly.
    ''' </summary>
    Sub MyFlashBox(ByVal str As String, Optional ByVal interval As Integer = 2000)

        Dim mFrmFlashBox As New frmFlashBox
        mFrmFlashBox.Label2.Text = str
        mFrmFlashBox.Timer1.Interval = interval '2000
        mFrmFlashBox.Timer1.Enabled = True
        mFrmFlashBox.ShowDialog()
        mFrmFlashBox.Dispose()
    End Sub

    ''' <summary>
    ''' Same modal flash as MyFlashBox, with a second label for a counter text such as a progress
    ''' count.
    ''' </summary>
    Sub MyFlashBox1(ByVal str As String, ByVal CountStr As String, Optional ByVal interval As Integer = 2000)
        Dim mFrmFlashBox As New frmFlashBox
        mFrmFlashBox.Label2.Text = str
        mFrmFlashBox.lblCounter.Text = CountStr
        mFrmFlashBox.Timer1.Interval = interval '2000
        mFrmFlashBox.Timer1.Enabled = True
        mFrmFlashBox.ShowDialog()
        mFrmFlashBox.Dispose()
    End Sub

    ''' <summary>
    ''' Each call opens its own connection, runs STR as a non-query and returns True. On any
    ''' exception it shows the message in a critical box and returns False, so callers only see the
    ''' Boolean. Finally closes the connection on both paths. STR is ByRef but never changed.
    ''' </summary>
    Function ExecuteData(ByRef STR As String, Optional ByVal TempCnString As String = "") As Boolean
        Dim cn As New OleDbConnection
        Try
            ' An empty TempCnString means the shared module connection string is used.
            If TempCnString = "" Then
                TempCnString = Share_Module.cnString
            End If
            cn.ConnectionString = TempCnString
            cn.Open()
            Dim cmd As New OleDbCommand(STR, cn)
            cmd.ExecuteNonQuery()
            ExecuteData = True
        Catch ex As Exception
            ExecuteData = False
            Share_Module.CMsgBox("התקלה הבאה אירעה" & vbCrLf & ex.Message)
        Finally
            cn.Close()
        End Try
    End Function
    ''' <summary>
    ''' File.Exists returns False rather than throwing for empty, null or malformed paths. If
    ''' anything else fails, Resume Next leaves the default return value False.
    ''' </summary>
    Function FileExists(ByRef FileName As String) As Boolean
        On Error Resume Next
        If File.Exists(FileName) Then
            FileExists = True
        Else
            FileExists = False
        End If
    End Function
    ''' <summary>
    ''' The password box is masked with '*'. On a mismatch the user gets a critical box and False.
    ''' y_n is cleared afterwards so the typed password is not left in the shared field.
    ''' </summary>
    Function get_pass() As Boolean
        On Error Resume Next
        y_n = ""
        Dim frmIB As New frmInputBox
        frmIB.Label1.Text = vbCrLf & "נא להכניס סיסמה"
        frmIB.Text1.PasswordChar = "*"
        frmIB.ShowDialog()
        If check_pass(y_n) Then
            get_pass = True
        Else
            CMsgBox("הסיסמה שגויה" & vbCrLf & "נא לפנות לחברת דוגמה")
            get_pass = False
        End If
        y_n = ""

    End Function
    ''' <summary>
    ''' The expected password depends only on today's date, so it changes daily. Days since 1/1/1900
    ''' are multiplied by the day of the month, and five single digits are cut from that product.
    ''' Since &amp; binds looser than + and *, each arithmetic piece is evaluated before
    ''' concatenation. Hypothetical product 1234567 on day 10 of month 3: fifth digit 5, 1*3+3=6,
    ''' 3*10+4=34, 4+10=14, second digit 2, giving "5634142".
    ''' </summary>
    Function check_pass(ByRef p As String) As Boolean
        On Error Resume Next
        Dim d As Date, s_day, s_year, ch_key, ms1, ms2, ts, ts1 As String
        d = CDate("1/1/1900")
        s_day = DateDiff(DateInterval.Day, d, Today)
        s_day = Int(s_day) * Microsoft.VisualBasic.DateAndTime.Day(Today)
        ms1 = Mid(s_day, 1, 1)
        s_year = Mid(s_day, 2, 1)

        ms2 = Mid(s_day, 3, 1)
        ts = Mid(s_day, 4, 1)
        ch_key = Mid(s_day, 5, 1)
        ts1 = ch_key & Int(ms1) * Month(Today) + 3 & Int(ms2) * Day(Today) + 4 & Int(ts) + Day(Today) & s_year
        If p = ts1 Then
            check_pass = True
        Else
            check_pass = False
        End If

    End Function

    ''' <summary>
    ''' Same digit extraction as check_pass but a different arrangement: fifth digit, first*month+1,
    ''' fourth*day+5, second+day, then third digit. With the same hypothetical product 1234567 on
    ''' day 10 of month 3 this gives 5, 4, 45, 12, 3, that is "5445123".
    ''' </summary>
    Function check_pass2(ByRef p As String) As Boolean
        On Error Resume Next
        Dim d As Date, s_day, s_year, ch_key, ms1, ms2, ts, ts1 As String
        d = CDate("1/1/1900")
        s_day = DateDiff(DateInterval.Day, d, Today)
        s_day = Int(s_day) * Today.Day
        ms1 = Mid(s_day, 1, 1)
        s_year = Mid(s_day, 2, 1)
        ms2 = Mid(s_day, 3, 1)
        ts = Mid(s_day, 4, 1)
        ch_key = Mid(s_day, 5, 1)
        ts1 = ch_key & Int(ms1) * Month(Today) + 1 & Int(ts) * Today.Day + 5 & Int(s_year) + Today.Day & ms2
        If p = ts1 Then
            check_pass2 = True
        Else
            check_pass2 = False
        End If

    End Function
    ''' <summary>
    ''' Builds "m", the two-digit day, "o", the two-digit month, "r", the year and "an", then raises
    ''' every character code by 42 with Chr(Asc(...)). The result is a date-dependent string that
    ''' changes daily.
    ''' </summary>
    Function str_date() As String
        On Error Resume Next
        Dim ds, ms, ys As String

        ds = Day(Today)
        ' Day returns a number that is stored into a String, so Len counts digits and a
        ' single-digit day gets a leading zero.
        If Len(ds) = 1 Then ds = "0" & ds
        ms = Month(Today)
        If Len(ms) = 1 Then ms = "0" & ms
        ys = Year(Today)
        ds = "m" & ds & "o" & ms & "r" & ys & "an"
        Dim s2 As String, i As Short
        s2 = ""
        For i = 1 To Len(ds)
            s2 = s2 & Chr(Asc(Mid(ds, i, 1)) + 42)

        Next
        str_date = s2

    End Function
    ''' <summary>
    ''' RTL reading and right alignment keep the Hebrew text readable. CMsgBox uses the critical
    ''' icon and IMsgBox below uses the information icon, with the same single OK button.
    ''' </summary>
    Sub CMsgBox(ByVal str As String)
        MsgBox(str, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical + MsgBoxStyle.MsgBoxRight + MsgBoxStyle.MsgBoxRtlReading, "דוגמה")
    End Sub

    Sub IMsgBox(ByVal str As String)
        MsgBox(str, MsgBoxStyle.OkOnly + MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight + MsgBoxStyle.MsgBoxRtlReading, "דוגמה")
    End Sub

    ''' <summary>
    ''' Moves the first character to the end and raises every character code by 5. Example "abc"
    ''' becomes "bca", then "ghf". An empty input makes Asc("") raise an error rather than return
    ''' "000".
    ''' </summary>
    Public Function setSt(ByVal str As String) As String

        Dim s, st, ss As String
        Dim i As Integer

        st = "000"
        s = ""
        For i = 1 To Len(str) - 1
            ss = Chr(Asc(Mid(str, i + 1, 1)) + 5)
            s = s & ss
        Next i
        ss = Chr(Asc(Mid(str, 1, 1)) + 5)
        s = s & ss
        If s <> "" Then
            st = s
        End If
        setSt = st
    End Function

    ''' <summary>
    ''' Inverse of setSt: the last character comes first, then characters 1 to n-1, each code
    ''' lowered by 5. Example "ghf" becomes "a" then "b" and "c", giving "abc".
    ''' </summary>
    Public Function getSt(ByVal str As String) As String

        Dim s, st, ss As String
        Dim i As Integer
        st = "000"
        s = Chr(Asc(Mid(str, Len(str), 1)) - 5)
        For i = 2 To Len(str)
            ss = Chr(Asc(Mid(str, i - 1, 1)) - 5)
            s = s & ss
        Next i
        If s <> "" Then
            st = s
        End If
        getSt = st
    End Function

    Public Function Brl() As Boolean
        'check if brl2.exe exists in c:\expert and accusoft.dll, gdbmlw.dll, tbxdll.dll in the windows directory
        'if they do not - restore them from the hlp and cpi files - brl standard utility
        Dim ss As String

        ' Each flag is chained with And onto the previous one, so f3 is True only when the exe and
        ' all three DLLs exist.
        Dim f1, f2, f3, f4 As Boolean
        Brl = True

        On Error GoTo L0
        f4 = FileExists("c:\expert\brl2.exe")
        ss = Environ("WINDIR") & "\accusoft.dll"
        f1 = f4 And FileExists(ss)
        ss = Environ("WINDIR") & "\gdbmlw.dll"
        f2 = f1 And FileExists(ss)
        ss = Environ("WINDIR") & "\tbxdll.dll"
        f3 = f2 And FileExists(ss)
        If f3 Then Exit Function

        ' Brl1 first moves any partial set back to .hlp names and deletes the exe. This clears the
        ' destinations before the renames below, since Rename fails when the target name already
        ' exists.
        Brl1()

        ' ChDir changes the process working directory to WINDIR, and it is not restored. Relative
        ' paths used later anywhere in the program resolve there.
        ChDir(Environ("WINDIR"))
        ' From here on, failures in the restore steps are skipped silently and the function still
        ' returns True. Only errors before this point reach L0 and return False.
        On Error Resume Next
        Rename("cardfile.hlp", "accusoft.dll")
        Rename("defrag.hlp", "gdbmlw.dll")
        Rename("hhds.hlp ", "tbxdll.dll")

        FileCopy("Egas.cpi", "c:\expert\brl2.exe")
        Exit Function
L0:

        CMsgBox("תקלה בהפעלת תוית" & vbCrLf & "נא לפנות לחברת דוגמה בטלפון" & vbCrLf & "03-5550123")
        Brl = False
    End Function


    ''' <summary>
    ''' Exact reverse of Brl's restore step: the three DLLs go back to their .hlp names and the exe
    ''' is deleted. Resume Next ignores any file that is missing.
    ''' </summary>
    Public Sub Brl1()
        'brl standard utility
        On Error Resume Next
        ChDir(Environ("WINDIR"))
        Rename("accusoft.dll", "cardfile.hlp")
        Rename("gdbmlw.dll", "defrag.hlp")
        Rename("tbxdll.dll", "hhds.hlp")
        Kill("c:\expert\BRL2.EXE")
    End Sub

    ''' <summary>
    ''' Binds the Win32_Printer WMI instance whose DeviceID matches and invokes its
    ''' SetDefaultPrinter method with no input parameters. WMI exceptions, for instance when no
    ''' printer matches, are not caught and reach the caller.
    ''' </summary>
    Public Function SetDefaultSystemPrinter(ByVal printerDevice As String) As Integer
        Dim res As Integer = 0

        ' Set the default printer using WMI
        Dim inParams As ManagementBaseObject = Nothing
        Dim outParams As ManagementBaseObject = Nothing
        Dim printerObj As ManagementObject = Nothing
        Dim uriPath As String = String.Empty

        ' Backslashes and quotes in the name are escaped for the WMI object path.
        uriPath = "win32_printer.DeviceId='" & Replace(Replace(printerDevice, "\", "\\"), "'", "\'") & "'"
        printerObj = New ManagementObject(uriPath)

        outParams = printerObj.InvokeMethod("SetDefaultPrinter", inParams, Nothing)

        'check for errors setting the printer
        res = CLng(outParams.Properties.Item("ReturnValue").Value)

        Return res
    End Function

    '==========================================================================================
    ' FUNCTION : SetDefaultSystemPrinterOLD
    ' PURPOSE : Sets the printer specified, to be the default system printer
    ' DESCRIPTION: Use The WScript.Network Object From Windows Scripting Host To Set The Default Printer
    ' ASSUMPTIONNS: None
    ' PARAMETERS : strPrinterName- Name Of The Printer To Make the Default Printer
    ' RETURNS : Boolean
    '==========================================================================================
    Public Function SetDefaultSystemPrinterOLD(ByVal strPrinterName As String) As Boolean
        '------------------------------------------------------------------------------------------
        ' Use The WScript.Network Object From Windows Scripting Host To Set The Default Printer
        '------------------------------------------------------------------------------------------
        Dim objNetwork As Object
        ' Late-bound COM call through Windows Script Host. Any failure shows a plain message box
        ' and returns False.
        Try
            objNetwork = CreateObject("WScript.Network")
            objNetwork.SetDefaultPrinter(strPrinterName)
            SetDefaultSystemPrinterOLD = True
        Catch Ex As Exception
            MsgBox("Error Setting DefaultSystemPrinter" & vbCrLf & Ex.Message.ToString)
            SetDefaultSystemPrinterOLD = False
            Exit Function
        Finally
            objNetwork = Nothing
        End Try
    End Function
    '==========================================================================================
    ' FUNCTION : DefaultPrinterName
    ' PURPOSE : Gets the current DefaultPrinter Name
    ' DESCRIPTION : The PrinterSettings Object Provides Access To The Printers Configuration Information
    ' ASSUMPTIONS: You Have Some Sort Of Printer Installed!
    ' PARAMETERS : None
    ' RETURNS : String - Default Printer Name
    '==========================================================================================
    Public Function DefaultPrinterName() As String
        '------------------------------------------------------------------------------------------
        ' Declare The PrinterSettings Object And Then Access The printername Property
        '------------------------------------------------------------------------------------------
        Dim ps As PrinterSettings = New PrinterSettings
        ' A new PrinterSettings starts out pointing at the current default printer, so its
        ' PrinterName is the default's name. If reading it throws, "" is returned after a message
        ' box.
        Try
            Return ps.PrinterName
        Catch ex As Exception
            DefaultPrinterName = ""
            MsgBox("Error Getting DefaultPrinterName" & vbCrLf & ex.Message.ToString)
        Finally
            ps = Nothing
        End Try
    End Function

    ''' <summary>
    ''' The buffer is pre-filled with 100 null characters and GetUserName writes the name over its
    ''' start. The first null found marks the end. If no null occurs, the full 100-character buffer
    ''' is returned; any exception gives "".
    ''' </summary>
    Public Function GetCurrUserName() As String
        Try
            GetCurrUserName = New String(vbNullChar, 100)
            Dim intI As Integer, lBufferSize As Integer = 100
            GetUserName(GetCurrUserName, lBufferSize)
            For intI = 1 To Len(GetCurrUserName)
                If Asc(Mid(GetCurrUserName, intI, 1)) = 0 Then
                    GetCurrUserName = Mid(GetCurrUserName, 1, intI - 1)
                    Exit Function
                End If
            Next
        Catch ex As Exception
            GetCurrUserName = ""
        End Try
    End Function

    ''' <summary>
    ''' Walks back from the end and keeps everything up to the last character that differs from
    ''' CharToFind, so it trims trailing characters only. Example "ab  " stops at i=2 and gives
    ''' "ab". An empty or all-matching string leaves i at 0 and returns "". A CharToFind longer than
    ''' one character never matches, so nothing is trimmed.
    ''' </summary>
    Public Function cutEndSpaceLeft(ByVal s As String, Optional ByVal CharToFind As String = " ") As String
        Dim s2, b As String
        Dim i, l As Integer

        l = Len(s)
        For i = l To 1 Step -1
            b = Mid(s, i, 1)
            If b <> CharToFind Then
                Exit For
            End If
        Next
        s2 = Mid(s, 1, i)
        cutEndSpaceLeft = s2
    End Function

    ''' <summary>
    ''' Mirror of cutEndSpaceLeft for leading characters. Example "  ab" stops at i=3 and gives
    ''' Mid(s,3,2) = "ab". An all-matching string leaves i at Len+1 and returns "".
    ''' </summary>
    Public Function cutEndSpaceRight(ByVal s As String, Optional ByVal CharToFind As String = " ") As String
        Dim s2, b As String
        Dim i, l As Integer

        l = Len(s)
        For i = 1 To l
            b = Mid(s, i, 1)
            If b <> CharToFind Then
                Exit For
            End If
        Next
        s2 = Mid(s, i, Len(s) - i + 1)
        cutEndSpaceRight = s2
    End Function

    ''' <summary>
    ''' Reverses character order only when isHebrew finds a Hebrew letter; any other word is
    ''' returned unchanged.
    ''' </summary>
    Public Function invert(ByVal word As String) As String
        Dim w As String
        Dim i As Integer

        invert = ""
        If Not isHebrew(word) Then invert = word : Exit Function
        For i = 1 To Len(word)
            w = Mid(word, i, 1)
            invert = w & invert
        Next
    End Function

    ''' <summary>
    ''' Returns True as soon as any character is one of the 27 listed letters, the 22 letters plus
    ''' the five final forms. Empty input returns False.
    ''' </summary>
    Public Function isHebrew(ByVal Word As String) As Boolean
        Dim i As Integer
        Dim s As String

        isHebrew = False
        For i = 1 To Len(Word)
            s = Mid(Word, i, 1)
            Select Case s
                Case "א", "ב", "ג", "ד", "ה", "ו", "ז", "ח", "ט", "י", "ך", "כ", "ל", "ם", "מ", "ן", "נ", "ס", "ע", "ף", "פ", "ץ", "צ", "ק", "ר", "ש", "ת"
                    isHebrew = True
            End Select
            If isHebrew = True Then Exit For
        Next
    End Function

    ''' <summary>
    ''' Works line by line, splitting at CR LF. Each word ends at a space and is prepended to ret2,
    ''' so word order within a line is reversed, and invert also reverses the letters of Hebrew
    ''' words. Example "אב גד": after the space ret2 is " בא", and the end gives "דג בא". Output
    ''' lines are joined with CR alone.
    ''' </summary>
    Function heb1(ByVal val As String) As String
        'Take string with hebrew, english and numbers and change all Hebrew letters order, and return the
        'modified string

        Dim s, ss, ret1, ret2, ret3 As String
        Dim w, b As String
        Dim i As Long

        ' CheckLanguage tests Asc values, which depend on the system ANSI code page. invert tests
        ' Unicode letters, so the two checks can disagree.
        b = CheckLanguage(val)
        If b = "eng" Then heb1 = val : Exit Function
        ret1 = ""
        ret2 = ""
        ret3 = ""
        w = ""
        For i = 1 To Len(val)
            s = Mid(val, i, 1)
            ss = Mid(val, i + 1, 1)
            If s = Chr(13) And ss = Chr(10) Then 'last word in sentence
                If Len(ret1) = 0 Then
                    ret1 = invert(w) & ret2
                Else
                    If Len(ret3) = 0 Then
                        ret1 = ret1 & Chr(13) & invert(w) & ret2
                    Else
                        ret1 = ret1 & Chr(13) & invert(w) & cutEndSpaceLeft(ret2)
                        ret3 = invert(w) & ret2
                    End If
                End If
                ' The next line starts empty, after the line feed.
                ret2 = ""
                w = ""
                ' Skips the LF so it is not added to the next line's first word.
                i = i + 1
            Else
                If s <> " " Then
                    w = w & s
                Else
                    ret2 = " " & invert(w) & ret2
                    w = ""
                End If
            End If
        Next i
        If Len(ret1) = 0 Then
            ret1 = invert(w) & ret2
        Else
            If Len(ret3) = 0 Then
                ret1 = ret1 & Chr(13) & invert(w) & ret2
            Else
                ret1 = ret1 & Chr(13) & invert(w) & cutEndSpaceLeft(ret2)
            End If
        End If

        heb1 = ret1

    End Function

    ''' <summary>
    ''' Maps codes 128 to 154 onto the 27 Hebrew letters in alphabetical order and leaves every
    ''' other character as is. Strings that CheckLanguage reports as "eng" return unchanged.
    ''' </summary>
    Function dos2win(ByVal s As String) As String
        Dim i, ascii As Integer
        Dim s2 As String
        Dim ch1, ch2 As Char
        Dim b As String

        b = CheckLanguage(s)
        If b = "eng" Then dos2win = s : Exit Function
        s2 = ""
        For i = 1 To Len(s)
            ch1 = Mid(s, i, 1)
            ascii = Asc(ch1)
            If ascii >= 128 And ascii <= 154 Then
                Select Case ascii
                    Case 128
                        ch2 = "א"c
                    Case 129
                        ch2 = "ב"c
                    Case 130
                        ch2 = "ג"c
                    Case 131
                        ch2 = "ד"c
                    Case 132
                        ch2 = "ה"c
                    Case 133
                        ch2 = "ו"c
                    Case 134
                        ch2 = "ז"c
                    Case 135
                        ch2 = "ח"c
                    Case 136
                        ch2 = "ט"c
                    Case 137
                        ch2 = "י"c
                    Case 138
                        ch2 = "ך"c
                    Case 139
                        ch2 = "כ"c
                    Case 140
                        ch2 = "ל"c
                    Case 141
                        ch2 = "ם"c
                    Case 142
                        ch2 = "מ"c
                    Case 143
                        ch2 = "ן"c
                    Case 144
                        ch2 = "נ"c
                    Case 145
                        ch2 = "ס"c
                    Case 146
                        ch2 = "ע"c
                    Case 147
                        ch2 = "ף"c
                    Case 148
                        ch2 = "פ"c
                    Case 149
                        ch2 = "ץ"c
                    Case 150
                        ch2 = "צ"c
                    Case 151
                        ch2 = "ק"c
                    Case 152
                        ch2 = "ר"c
                    Case 153
                        ch2 = "ש"c
                    Case 154
                        ch2 = "ת"c
                End Select
                s2 = s2 & ch2
            ElseIf ch1 = " " Then
                s2 = s2 & ch1
            Else  'assume English
                s2 = s2 & ch1
            End If
        Next i
        ' Each bracket pair is swapped through a placeholder, because two direct Replace calls
        ' would turn both kinds into the same one. Example "(a)" goes to "%%%###a)", then
        ' "%%%###a(", then ")a(". Input already containing "%%%###" would be altered.
        s2 = Replace(s2, "(", "%%%###")
        s2 = Replace(s2, ")", "(")
        s2 = Replace(s2, "%%%###", ")")
        s2 = Replace(s2, "[", "%%%###")
        s2 = Replace(s2, "]", "[")
        s2 = Replace(s2, "%%%###", "]")
        s2 = Replace(s2, "{", "%%%###")
        s2 = Replace(s2, "}", "{")
        s2 = Replace(s2, "%%%###", "}")
        dos2win = s2
    End Function

    ''' <summary>
    ''' Shifts codes 224 to 250 down by 96 into 128 to 154, the range dos2win maps back. Brackets
    ''' are swapped the same way as in dos2win, then the whole string is reversed.
    ''' </summary>
    Function win2dos(ByVal s As String) As String
        Dim i, ascii As Integer
        Dim s2 As String
        Dim ch1, ch2 As Char
        Dim b As String
        b = CheckLanguage(s)
        If b = "eng" Then win2dos = s : Exit Function
        s2 = ""
        For i = 1 To Len(s)
            ch1 = Mid(s, i, 1)
            ascii = Asc(ch1)
            If ascii >= 224 And ascii <= 250 Then
                ch2 = Chr(ascii - 96)
                s2 = s2 & ch2
            ElseIf ch1 = " " Then
                s2 = s2 & ch1
            Else  'assume English
                s2 = s2 & ch1
            End If
        Next i
        s2 = Replace(s2, "(", "%%%###")
        s2 = Replace(s2, ")", "(")
        s2 = Replace(s2, "%%%###", ")")
        s2 = Replace(s2, "[", "%%%###")
        s2 = Replace(s2, "]", "[")
        s2 = Replace(s2, "%%%###", "]")
        s2 = Replace(s2, "{", "%%%###")
        s2 = Replace(s2, "}", "{")
        s2 = Replace(s2, "%%%###", "}")
        win2dos = ""
        For i = 1 To Len(s2)
            win2dos = Mid(s2, i, 1) & win2dos
        Next i
    End Function

    ''' <summary>
    ''' Returns "heb" on the first character whose Asc value falls in either Hebrew range used by
    ''' dos2win and win2dos, otherwise "eng". Empty input gives "eng".
    ''' </summary>
    Function CheckLanguage(ByVal s As String) As String
        Dim i, ascii As Integer

        CheckLanguage = "eng"
        For i = 1 To Len(s)
            ascii = Asc(Mid(s, i, 1))
            If (ascii >= 128 And ascii <= 154) Or (ascii >= 224 And ascii <= 250) Then
                CheckLanguage = "heb"
                Exit For
            End If
        Next i
    End Function

    ''' <summary>
    ''' Takes the first of the month, adds one month, then subtracts that date's day (always 1). For
    ''' a date in April: first of April, then first of May, then April 30, so 30.
    ''' </summary>
    Public Function GetLastDayOfMonth(ByVal dtDate As DateTime) As Integer
        Dim dtTo = New Date(dtDate.Year, dtDate.Month, 1)
        dtTo = dtTo.AddMonths(1)
        dtTo = dtTo.AddDays(-(dtTo.Day))
        Return dtTo.Day
    End Function

    ''' <summary>
    ''' FileInfo.Length is the size in bytes. It throws FileNotFoundException when the file does not
    ''' exist, and nothing here catches it.
    ''' </summary>
    Public Function GetFileSize(ByVal fn As String) As Long
        Dim fi As FileInfo
        fi = New FileInfo(fn)
        GetFileSize = fi.Length
    End Function

End Module
