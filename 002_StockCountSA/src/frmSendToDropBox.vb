' Exports stock-count reference data from the local database as JSON array text files and delivers
' them to hand-held terminals, either by copying into a shared Dropbox folder or by pushing
' through adb. Each makeFile function reads one table through cnString, moves any earlier file
' into the gb archive folder, and writes the array in batches of 1000 objects. It returns the
' record count, or shows its own error and returns a failure value. cmdOk_Click picks the table
' from the radio buttons, builds the file, and sends it once or once per row of ptList. When not
' using adb, it then archives the local copy. The shared adb and StockcountMore flags and the
' DropBoxPath and terminalPath settings decide where files go and which choices appear.
Imports System.Data.OleDb
Imports System.Data
Imports System.IO
Imports System.Text
Imports System.Windows.Forms.Application

Public Class frmSendToDropBox

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Writes every row of the clock table as a {barcode, pName, productID} object to
    ''' StartupPath\fileName. It ignores the adb flag, so the file always lands directly under
    ''' StartupPath. productID is the 1-based row position, not a database key. On failure this
    ''' function returns 0, where the other makeFile functions return -1.
    ''' </summary>
    Function makeFileClock(ByVal fileName As String) As Long
        Dim objWriter As System.IO.StreamWriter = Nothing
        Try
            ' With no startup path the function leaves at once and returns the Long default of 0,
            ' writing nothing.
            If StartupPath = "" Then Exit Function
            Me.Cursor = Cursors.WaitCursor
            ' An earlier file is not overwritten but moved into the gb folder under StartupPath,
            ' with a Q prefix and a ddMMyyHHmmss stamp. The gb folder must already exist, or
            ' File.Move throws and the Catch reports it.
            If File.Exists(StartupPath & "\" & fileName) Then
                File.Move(StartupPath & "\" & fileName, StartupPath & "\gb\Q" & Format(Now, "ddMMyyHHmmss") & fileName)
            End If
            ' The earlier file was moved away above, so this opens a new file. UTF-8 keeps
            ' non-Latin names intact.
            objWriter = New System.IO.StreamWriter(StartupPath & "\" & fileName, False, System.Text.Encoding.UTF8)
            Dim cnt As Long = 0
            Dim da As New OleDbDataAdapter("select * from clock", cnString)
            Dim Dset As New DataSet
            Dim fld As String
            Dim i As Integer
            da.Fill(Dset)
            Dim sql As String = ""
            ' An empty table yields the literal [] and a count of 0.
            If Dset.Tables(0).Rows.Count = 0 Then
                objWriter.WriteLine("[]")
                Dset.Dispose()
                da.Dispose()
            Else
                objWriter.WriteLine("[")
                For i = 0 To Dset.Tables(0).Rows.Count - 1
                    cnt = cnt + 1
                    fld = ""

                    ' Backslashes are removed before quotes are escaped; in the reverse order, the
                    ' backslash added by the escape would be stripped again. For example a\b"c
                    ' becomes ab\"c.
                    fld = fld & """barcode"":" & """" & Replace(Replace(Dset.Tables(0).Rows(i)("barcode").ToString, "\", ""), """", "\""") & ""","
                    fld = fld & """pName"":" & """" & Replace(Replace(Dset.Tables(0).Rows(i)("pName").ToString, "\", ""), """", "\""") & ""","
                    fld = fld & """productID"":" & cnt

                    ' The separating comma goes in front of every object except the first, so it
                    ' carries across batch boundaries: object 1001 starts its line with a comma.
                    If cnt > 1 Then
                        sql = sql & ","
                    End If

                    sql = sql & "{" & fld & "}"
                    ' Every 1000 objects the buffered text is written as one line and the buffer
                    ' is cleared, so the string never holds the whole table. With exactly 2000
                    ' rows the buffer is empty after the loop, so the final WriteLine adds a blank
                    ' line before ], which is still valid JSON.
                    If cnt Mod 1000 = 0 Then
                        objWriter.WriteLine(sql)
                        sql = ""
                    End If
                Next
                Dset.Dispose()
                da.Dispose()
                ' Writes the remainder after the last full batch, for example 234 objects for 2234
                ' rows.
                objWriter.WriteLine(sql)
                objWriter.WriteLine("]")
            End If
            objWriter.Close()
            Me.Cursor = Cursors.Default
            Return cnt
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            ' The writer is closed here too so the partly written file is not left locked; it
            ' stays on disk as it is.
            If objWriter IsNot Nothing Then objWriter.Close()
            CMsgBox("התקלה הבאה אירעה" & vbCrLf & ex.Message)
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Builds the product file from the items table. Each row becomes one object with barcode,
    ''' makat, name, prices, unit data, a position-based productID, a serial flag and a unit of
    ''' measure. When adb is set the file goes to the adb subfolder, which is the working directory
    ''' cmdOk_Click pushes from. Returns the row count, or -1 after showing the error.
    ''' </summary>
    Function makeFileItems(ByVal fileName As String) As Long
        Dim objWriter As System.IO.StreamWriter = Nothing
        Try
            If StartupPath = "" Then Exit Function
            Dim sPath As String = ""
            If adb Then sPath = "adb\"
            Me.Cursor = Cursors.WaitCursor
            If File.Exists(StartupPath & "\" & sPath & fileName) Then
                File.Move(StartupPath & "\" & sPath & fileName, StartupPath & "\gb\Q" & Format(Now, "ddMMyyHHmmss") & fileName)
            End If
            objWriter = New System.IO.StreamWriter(StartupPath & "\" & sPath & fileName, False, System.Text.Encoding.UTF8)
            Dim cnt As Long = 0
            Dim da As New OleDbDataAdapter("select * from items", cnString)
            Dim Dset As New DataSet
            Dim fld As String
            Dim i As Integer
            da.Fill(Dset)
            Dim sql As String = ""
            If Dset.Tables(0).Rows.Count = 0 Then
                objWriter.WriteLine("[]")
                Dset.Dispose()
                da.Dispose()
            Else
                objWriter.WriteLine("[")
                For i = 0 To Dset.Tables(0).Rows.Count - 1
                    cnt = cnt + 1
                    fld = ""

                    fld = fld & """barcode"":" & """" & Replace(Replace(Dset.Tables(0).Rows(i)("barcode").ToString, "\", ""), """", "\""") & ""","
                    fld = fld & """makat"":" & """" & Replace(Replace(Dset.Tables(0).Rows(i)("makat").ToString, "\", ""), """", "\""") & ""","
                    ' The product name has its quotes dropped rather than escaped, so 5" pipe is
                    ' written as 5 pipe.
                    fld = fld & """pName"":" & """" & Replace(Replace(Dset.Tables(0).Rows(i)("name").ToString, "\", ""), """", "") & ""","
                    ' The numeric fields are written without quotes, through Val, so an empty value
                    ' goes out as 0.
                    fld = fld & """costPrice"":" & Val(Dset.Tables(0).Rows(i)("cost_price").ToString) & ","
                    fld = fld & """sellPrice"":" & Val(Dset.Tables(0).Rows(i)("price").ToString) & ","
                    fld = fld & """unitQty"":" & Val(Dset.Tables(0).Rows(i)("UnitQty").ToString) & ","
                    fld = fld & """unitPrice"":" & Val(Dset.Tables(0).Rows(i)("UnitPrice").ToString) & ","
                    fld = fld & """productID"":" & cnt & ","
                    ' A null MoreInputItem makes CBool throw, which ends the whole export through
                    ' the Catch with -1. The flag goes out as the string "1" or "0", not as a JSON
                    ' boolean.
                    If CBool(Dset.Tables(0).Rows(i)("MoreInputItem")) Then
                        fld = fld & """serial"":" & """" & 1 & ""","
                    Else
                        fld = fld & """serial"":" & """" & 0 & ""","
                    End If

                    ' uom is the last member, so it ends with a closing quote and no comma.
                    fld = fld & """uom"":" & """" & Replace(Replace(Dset.Tables(0).Rows(i)("UnitOfM").ToString, "\", ""), """", "\""") & """"
                    If cnt > 1 Then
                        sql = sql & ","
                    End If
                    sql = sql & "{" & fld & "}"
                    If cnt Mod 1000 = 0 Then
                        objWriter.WriteLine(sql)
                        sql = ""
                    End If
                Next
                Dset.Dispose()
                da.Dispose()
                objWriter.WriteLine(sql)
                objWriter.WriteLine("]")
            End If
            objWriter.Close()
            Me.Cursor = Cursors.Default
            Return cnt
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            If objWriter IsNot Nothing Then objWriter.Close()
            CMsgBox("התקלה הבאה אירעה" & vbCrLf & ex.Message)
            Return -1
        End Try
    End Function
    ''' <summary>
    ''' Same pattern for the employees table, with a single name member per object and no ID member.
    ''' </summary>
    Function makeFileEmployees(ByVal fileName As String) As Long
        Dim objWriter As System.IO.StreamWriter = Nothing
        Try
            If StartupPath = "" Then Exit Function
            Dim sPath As String = ""
            If adb Then sPath = "adb\"
            Me.Cursor = Cursors.WaitCursor
            If File.Exists(StartupPath & "\" & sPath & fileName) Then
                File.Move(StartupPath & "\" & sPath & fileName, StartupPath & "\gb\Q" & Format(Now, "ddMMyyHHmmss") & fileName)
            End If
            objWriter = New System.IO.StreamWriter(StartupPath & "\" & sPath & fileName, False, System.Text.Encoding.UTF8)
            Dim cnt As Long = 0
            Dim da As New OleDbDataAdapter("select * from employees", cnString)
            Dim Dset As New DataSet
            Dim fld As String  'strings
            Dim i As Integer  'counters
            da.Fill(Dset)
            Dim sql As String = ""
            If Dset.Tables(0).Rows.Count = 0 Then
                objWriter.WriteLine("[]")
                Dset.Dispose()
                da.Dispose()
            Else
                objWriter.WriteLine("[")
                For i = 0 To Dset.Tables(0).Rows.Count - 1
                    cnt = cnt + 1
                    fld = ""

                    fld = fld & """name"":" & """" & Replace(Replace(Dset.Tables(0).Rows(i)("employeeName").ToString, "\", ""), """", "\""") & """"

                    If cnt > 1 Then
                        sql = sql & ","
                    End If
                    sql = sql & "{" & fld & "}"
                    If cnt Mod 1000 = 0 Then
                        objWriter.WriteLine(sql)
                        sql = ""
                    End If
                Next
                Dset.Dispose()
                da.Dispose()
                objWriter.WriteLine(sql)
                objWriter.WriteLine("]")
            End If
            objWriter.Close()
            Me.Cursor = Cursors.Default
            Return cnt
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            If objWriter IsNot Nothing Then objWriter.Close()
            CMsgBox("התקלה הבאה אירעה" & vbCrLf & ex.Message)
            Return -1
        End Try
    End Function
    ''' <summary>
    ''' Same pattern for the itur table. num and name both go out as quoted strings, and ID is the
    ''' 1-based row position.
    ''' </summary>
    Function makeFileWH(ByVal fileName As String) As Long
        Dim objWriter As System.IO.StreamWriter = Nothing
        Try
            If StartupPath = "" Then Exit Function
            Dim sPath As String = ""
            If adb Then sPath = "adb\"
            Me.Cursor = Cursors.WaitCursor
            If File.Exists(StartupPath & "\" & sPath & fileName) Then
                File.Move(StartupPath & "\" & sPath & fileName, StartupPath & "\gb\Q" & Format(Now, "ddMMyyHHmmss") & fileName)
            End If
            objWriter = New System.IO.StreamWriter(StartupPath & "\" & sPath & fileName, False, System.Text.Encoding.UTF8)
            Dim cnt As Long = 0
            Dim da As New OleDbDataAdapter("select * from itur", cnString)
            Dim Dset As New DataSet
            Dim fld As String  'strings
            Dim i As Integer  'counters
            da.Fill(Dset)
            Dim sql As String = ""
            If Dset.Tables(0).Rows.Count = 0 Then
                objWriter.WriteLine("[]")
                Dset.Dispose()
                da.Dispose()
            Else
                objWriter.WriteLine("[")
                For i = 0 To Dset.Tables(0).Rows.Count - 1
                    cnt = cnt + 1
                    fld = ""
                    fld = fld & """num"":" & """" & Replace(Replace(Dset.Tables(0).Rows(i)("iturnum").ToString, "\", ""), """", "\""") & ""","
                    fld = fld & """name"":" & """" & Replace(Replace(Dset.Tables(0).Rows(i)("iturname").ToString, "\", ""), """", "\""") & ""","
                    fld = fld & """ID"":" & cnt

                    If cnt > 1 Then
                        sql = sql & ","
                    End If
                    sql = sql & "{" & fld & "}"
                    If cnt Mod 1000 = 0 Then
                        objWriter.WriteLine(sql)
                        sql = ""
                    End If
                Next
                Dset.Dispose()
                da.Dispose()
                objWriter.WriteLine(sql)
                objWriter.WriteLine("]")
            End If
            objWriter.Close()
            Me.Cursor = Cursors.Default
            Return cnt
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            If objWriter IsNot Nothing Then objWriter.Close()
            CMsgBox("התקלה הבאה אירעה" & vbCrLf & ex.Message)
            Return -1
        End Try
    End Function

    ''' <summary>
    ''' Builds the chosen file and delivers it. With no ptList rows it is sent once, either to the
    ''' Dropbox root or by a single adb push. Otherwise it is sent once per ptList row: into a
    ''' Dropbox subfolder named by that row's num, or by repeating the identical adb push. i counts
    ''' the deliveries for the closing message.
    ''' </summary>
    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        Try
            Dim fileName As String = ""
            Dim cnt As Long
            If RadioItems.Checked Then
                fileName = "productsSA.txt"
                ' On failure, the makeFile functions show their own message and return -1, and
                ' nothing is sent. The "no data" message below is based only on cnt.
                cnt = makeFileItems(fileName)
            ElseIf RadioWH.Checked Then
                fileName = "locationsSA.txt"
                cnt = makeFileWH(fileName)
            Else
                ' Employees is chosen whenever neither of the other options is checked, including
                ' when the Load handler has hidden RadioWH.
                fileName = "EmployeesSA.txt"
                cnt = makeFileEmployees(fileName)
            End If
            ' A negative count means the file step already reported its error. A zero count still
            ' continues, so an empty file is sent before the no-data message.
            If cnt < 0 Then Exit Sub
            Me.Cursor = Cursors.WaitCursor
            Dim da As New OleDbDataAdapter("select * from ptList", cnString)
            Dim Dset As New DataSet
            da.Fill(Dset)
            Dim i As Integer = 0
            If Dset.Tables(0).Rows.Count = 0 Then
                ' With no terminal list the file counts as sent to one terminal.
                i = 1
                If adb Then
                    Dim p As New Process
                    Dim pInfo As New System.Diagnostics.ProcessStartInfo()
                    pInfo.FileName = "cmd.exe"
                    ' The relative fileName resolves against the adb working directory set below,
                    ' where makeFile wrote it in adb mode. terminalPath is joined to
                    ' DCIM/OBTANO/IN with no separator, so it must carry its own trailing slash.
                    pInfo.Arguments = "/c adb push " & fileName & " " & terminalPath & "DCIM/OBTANO/IN"
                    pInfo.WorkingDirectory = Application.StartupPath & "\adb\"
                    pInfo.CreateNoWindow = True
                    pInfo.UseShellExecute = False
                    pInfo.RedirectStandardOutput = True
                    pInfo.RedirectStandardError = True
                    p.EnableRaisingEvents = True
                    p.StartInfo = pInfo
                    p.Start()
                    ' The process must exit before its output is read. Success is judged only by
                    ' the word "error" in standard output or standard error, where adb reports it.
                    p.WaitForExit()
                    Dim res As String
                    res = p.StandardOutput.ReadToEnd() & p.StandardError.ReadToEnd()
                    If Not res Is Nothing Then
                        If InStr(res, "error") > 0 Then
                            If InStr(res, "no devices/emulators found") > 0 Then
                                CMsgBox("התקלה הבאה אירעה" & vbCrLf & "לא נמצא מכשיר מחובר")
                            Else
                                CMsgBox("התקלה הבאה אירעה" & vbCrLf & res)
                            End If
                            p.Dispose()
                            Me.Cursor = Cursors.Default
                            ' On an adb error the handler leaves before the count message.
                            Exit Sub
                        Else
                            IMsgBox("נשלח")
                        End If
                    Else
                        IMsgBox("נשלח")
                    End If
                    p.Dispose()
                Else
                    ' A copy already in the Dropbox folder is archived into gb with the stamp
                    ' alone, no Q prefix. This lets the File.Copy below succeed, since it does not
                    ' overwrite.
                    If File.Exists(DropBoxPath & "\" & fileName) Then
                        File.Move(DropBoxPath & "\" & fileName, StartupPath & "\gb\" & Format(Now, "ddMMyyHHmmss") & fileName)
                    End If
                    File.Copy(StartupPath & "\" & fileName, DropBoxPath & "\" & fileName)
                End If
                Dset.Dispose()
                da.Dispose()
            Else
                Dim j As Integer
                Dim num As String = ""
                For j = 0 To Dset.Tables(0).Rows.Count - 1
                    ' num names both the per-terminal Dropbox subfolder and the archive prefix for
                    ' that terminal's old file.
                    num = Dset.Tables(0).Rows(j)("num").ToString
                    ' In adb mode num is not used: every row repeats the same push to the same
                    ' target and shows the confirmation each time.
                    If adb Then
                        Dim p As New Process
                        Dim pInfo As New System.Diagnostics.ProcessStartInfo()
                        pInfo.FileName = "cmd.exe"
                        pInfo.Arguments = "/c adb push " & fileName & " " & terminalPath & "DCIM/OBTANO/IN"
                        pInfo.WorkingDirectory = Application.StartupPath & "\adb\"
                        pInfo.CreateNoWindow = True
                        pInfo.UseShellExecute = False
                        pInfo.RedirectStandardOutput = True
                        pInfo.RedirectStandardError = True
                        p.EnableRaisingEvents = True
                        p.StartInfo = pInfo
                        p.Start()
                        p.WaitForExit()
                        Dim res As String
                        res = p.StandardOutput.ReadToEnd() & p.StandardError.ReadToEnd()
                        If Not res Is Nothing Then
                            If InStr(res, "error") > 0 Then
                                If InStr(res, "no devices/emulators found") > 0 Then
                                    CMsgBox("התקלה הבאה אירעה" & vbCrLf & "לא נמצא מכשיר מחובר")
                                Else
                                    CMsgBox("התקלה הבאה אירעה" & vbCrLf & res)
                                End If
                                p.Dispose()
                                Me.Cursor = Cursors.Default
                                Exit Sub
                            Else
                                IMsgBox("נשלח")
                            End If
                        Else
                            IMsgBox("נשלח")
                        End If
                        p.Dispose()
                    Else
                        ' Each terminal's folder is created on first use.
                        If Not Directory.Exists(DropBoxPath & "\" & num) Then
                            Directory.CreateDirectory(DropBoxPath & "\" & num)
                        End If
                        If File.Exists(DropBoxPath & "\" & num & "\" & fileName) Then
                            ' Old files are archived under a name built from num, _ptNum, the
                            ' stamp and fileName, for example 7_ptNum followed by the stamp. Files
                            ' from different terminals archived in the same second therefore get
                            ' different names.
                            File.Move(DropBoxPath & "\" & num & "\" & fileName, StartupPath & "\gb\" & num & "_ptNum" & Format(Now, "ddMMyyHHmmss") & fileName)
                        End If
                        File.Copy(StartupPath & "\" & fileName, DropBoxPath & "\" & num & "\" & fileName)
                    End If
                    i = i + 1
                Next
                Dset.Dispose()
                da.Dispose()
            End If
            ' After all deliveries the local file is moved into gb with a u prefix. In adb mode
            ' the file stays in the adb folder and is archived by the next makeFile call instead.
            If Not adb Then File.Move(StartupPath & "\" & fileName, StartupPath & "\gb\u" & Format(Now, "ddMMyyHHmmss") & fileName)
            Me.Cursor = Cursors.Default
            If cnt > 0 Then
                ' In adb mode the count message is skipped, since each push already showed its own
                ' confirmation.
                If Not adb Then IMsgBox("נשלחו " & cnt & " שורות" & vbCrLf & "ל-" & i & " מסופונים")
            Else
                CMsgBox("אין נתונים לשליחה")
            End If
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            CMsgBox("התקלה הבאה אירעה" & vbCrLf & ex.Message)
        End Try
    End Sub

    Private Sub frmSendToDropBox_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' When StockcountMore is set the locations choice is hidden, leaving products and
        ' employees.
        If StockcountMore Then
            RadioWH.Visible = False
        End If
    End Sub
End Class
