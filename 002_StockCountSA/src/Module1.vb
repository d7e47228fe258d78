' Startup and shared helpers for a stock-count desktop app. Main reads Conf.DAT and an optional
' tconf1.dat into module-wide fields, builds the local Access connection string and calls
' getSqlConf, which derives cnSQLObtanoString from the confObtanoSql table. It then opens
' frmMainNew modally and ends the process when it closes. getFilesFromServer uses that connection
' and clientID to copy unsaved SA_Pages rows into DropBoxPath. Other members write Conf.DAT back
' in the order Main reads it, export a grid to Excel and open count screens inside MainForm.
Imports System.Data.OleDb
Imports System.IO
Imports System.Text

''' <summary>
''' Process-wide settings shared by every form. Main fills them from Conf.DAT, tconf1.dat and the
''' confObtanoSql table before the main form opens.
''' </summary>
Module Module1
    Public dbPath As String
    Public dbFileName As String
    Public DropBoxPath As String
    ''' <summary>
    ''' Points either at a SQL Server database or, when confObtanoSql has no rows, back at the local
    ''' Access file; getFilesFromServer reads SA_Pages through it.
    ''' </summary>
    Public cnSQLObtanoString As String
    Public clientID As Integer
    Public ServerName As String
    Public dbSqlName As String
    Public Uid As String
    Public Pwd As String
    Public MainForm As frmMainNew
    ''' <summary>
    ''' Default device path, replaced by the seventh line of Conf.DAT when that line is present and
    ''' not empty.
    ''' </summary>
    Public terminalPath As String = "./storage/emulated/0/"
    Public act As String = ""
    ''' <summary>
    ''' These three flags are true only when their Conf.DAT line is exactly "yes"; writeConfFile
    ''' writes them back as "yes" or "no".
    ''' </summary>
    Public adb As Boolean = False
    Public server_files As Boolean = False
    Public BrlProcess As System.Diagnostics.Process
    Public StockcountMore As Boolean = False
    Public PCUserName As String = ""

    <STAThread>
    Sub Main()
        Try
            Dim userName As String = ""

            Dim col1poss, col2poss, col3poss As String
            If FileExists(Environment.GetEnvironmentVariable("windir") & "\dyfs.sys") = True And FileExists(Environment.GetEnvironmentVariable("windir") & "\conv1.sys") = False Then
                CMsgBox("עותק לא חוקי")
                Application.Exit()
            End If

            If FileExists(Environment.GetEnvironmentVariable("windir") & "\conv1.sys") = True And FileExists(Environment.GetEnvironmentVariable("windir") & "\conv1.sys") = False Then
                CMsgBox("עותק לא חוקי")
                Application.Exit()
            End If

            ' The gb folder is created again further down; the second check finds it already
            ' present and does nothing.
            If System.IO.Directory.Exists(My.Application.Info.DirectoryPath & "\gb") = False Then
                System.IO.Directory.CreateDirectory(My.Application.Info.DirectoryPath & "\gb")
            End If
            PCUserName = GetCurrUserName()
            dbPath = ""
            dbFileName = ""
            DropBoxPath = ""
            col1poss = ""
            col2poss = ""
            col3poss = ""

            If System.IO.Directory.Exists(My.Application.Info.DirectoryPath & "\gb") = False Then
                System.IO.Directory.CreateDirectory(My.Application.Info.DirectoryPath & "\gb")
            End If

            If System.IO.Directory.Exists(My.Application.Info.DirectoryPath & "\SFIRA") = False Then
                System.IO.Directory.CreateDirectory(My.Application.Info.DirectoryPath & "\SFIRA")
            End If

            ' Without Conf.DAT, the jump skips the read and every setting falls to the defaults
            ' after cont1.
            If FileExists(My.Application.Info.DirectoryPath & "\Conf.DAT") = False Then
                CMsgBox("חסר קובץ הגדרות")
                GoTo cont1
            End If

            Try
                ' File number 1 is also used by writeConfFile, so the two must not hold it open at
                ' the same time.
                FileOpen(1, My.Application.Info.DirectoryPath & "\Conf.DAT",
                OpenMode.Input, OpenAccess.Default, OpenShare.Default, -1)

                ' LineInput raises at end of file, and the empty Catch keeps whatever lines were
                ' read, so a short file sets only its leading values and the rest stay "" and get
                ' defaults.
                dbPath = LineInput(1)
                dbFileName = LineInput(1)
                DropBoxPath = LineInput(1)
                col1poss = LineInput(1)
                col2poss = LineInput(1)
                col3poss = LineInput(1)
                terminalPath = LineInput(1)
            Catch ex As Exception
            End Try
            ' Outside the Try, so the handle is released even when a read fails partway.
            FileClose(1)
cont1:
            Try

                ' Each empty setting gets a default, so from here dbPath, dbFileName and
                ' DropBoxPath are never empty, and the DropBox folder always exists.
                If dbFileName = "" Then dbFileName = "data.mdb"
                If dbPath = "" Then dbPath = My.Application.Info.DirectoryPath
                If DropBoxPath = "" Then DropBoxPath = My.Application.Info.DirectoryPath & "\DropBox"
                If System.IO.Directory.Exists(DropBoxPath) = False Then System.IO.Directory.CreateDirectory(DropBoxPath)
                If col1poss = "yes" Then adb = True
                If col2poss = "yes" Then server_files = True
                If col3poss = "yes" Then StockcountMore = True
                If terminalPath = "" Then terminalPath = "./storage/emulated/0/"
                ' tconf1.dat, when present, overrides dbPath and dbFileName from Conf.DAT and
                ' supplies act from its third line.
                If File.Exists(My.Application.Info.DirectoryPath & "\tconf1.dat") Then
                    Dim reader As StreamReader = File.OpenText(Application.StartupPath & "\tconf1.dat")
                    Try
                        dbPath = reader.ReadLine
                        dbFileName = reader.ReadLine
                        act = reader.ReadLine
                    Catch ex As Exception

                    End Try

                    reader.Close()
                End If

                cnString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & dbPath & "\" & dbFileName & ";Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER;Persist Security Info=False"

                ' Must follow the cnString assignment, because getSqlConf reads confObtanoSql
                ' through it.
                Call getSqlConf()


                ' adb.zip is unpacked only when adb\adb.exe is missing, so an existing extraction
                ' is left as it is.
                If File.Exists(My.Application.Info.DirectoryPath & "\adb\adb.exe") = False Then
                    If FileExists(My.Application.Info.DirectoryPath & "\adb.zip") = True Then
                        Dim sh As Object = CreateObject("Shell.Application")
                        System.IO.Directory.CreateDirectory(My.Application.Info.DirectoryPath & "\adb")
                        Dim dst = sh.NameSpace(My.Application.Info.DirectoryPath & "\adb")
                        Dim ZipFile = sh.NameSpace(My.Application.Info.DirectoryPath & "\adb.zip")
                        dst.CopyHere(ZipFile.Items, 4)
                    End If
                End If

                MainForm = New frmMainNew
                MainForm._sbStatusBar_Panel3.Text = GetCurrUserName()
                ' ShowDialog blocks until the main form closes, and End then ends the process.
                MainForm.ShowDialog()
                End

            Catch ex As Exception
                CMsgBox("התקלה הבאה אירעה" & vbNewLine & ex.Message)
                Exit Sub
            End Try
        Catch ex As Exception
            CMsgBox("התקלה הבאה אירעה" & vbNewLine & ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Drops trailing spaces, rotates the first character to the end and raises each character code
    ''' by 5. For example, "abc" gives "g", "h", then "f", so the result is "ghf". It needs at least
    ''' one non-space character, because Asc is called on the first character.
    ''' </summary>
    Function MixStr(ByVal str As String) As String
        Dim cutStr As String = ""
        str = cutEndSpaceLeft(str)
        Dim newStr, newC As String
        Dim I As Integer
        newStr = ""
        For I = 1 To Len(str) - 1
            newC = Chr(Asc(Mid$(str, I + 1, 1)) + 5)
            newStr = newStr & newC
        Next
        newC = Chr(Asc(Mid$(str, 1, 1)) + 5)
        newStr = newStr & newC
        If newStr <> "" Then cutStr = newStr
        Return cutStr
    End Function
    ''' <summary>
    ''' Reverses MixStr by moving the last character to the front and lowering every code by 5. For
    ''' example, "ghf" gives "a", then "b" and "c", so the result is "abc". It needs a non-empty
    ''' input.
    ''' </summary>
    Function UnMixStr(ByVal str As String) As String
        Dim cutStr As String = ""
        Dim newStr, newC As String
        Dim I As Integer
        newStr = Chr(Asc(Mid$(str, Len(str), 1)) - 5)
        For I = 2 To Len(str)
            newC = Chr(Asc(Mid$(str, I - 1, 1)) - 5)
            newStr = newStr & newC
        Next
        If newStr <> "" Then cutStr = newStr
        Return cutStr
    End Function
    ''' <summary>
    ''' Removes trailing spaces only, scanning back from the end to the last non-space character.
    ''' For example, "ab  " stops at 2 and returns "ab". An empty or all-space string leaves the
    ''' index at 0 and returns "".
    ''' </summary>
    Function cutEndSpaceLeft(ByVal s As String) As String
        Dim i As Integer, c As String
        For i = Len(s) To 1 Step -1

            c = Mid$(s, i, 1)
            If c <> " " Then
                Exit For

            End If
        Next i
        cutEndSpaceLeft = Mid$(s, 1, i)
    End Function
    ''' <summary>
    ''' Removes leading spaces only. For example, "  ab" stops at 3 and returns Mid$(s, 3, 2) =
    ''' "ab". An all-space string leaves the index at Len + 1 and returns "".
    ''' </summary>
    Function cutEndSpaceRight(ByVal s As String) As String
        Dim i As Integer, c As String
        For i = 1 To Len(s)
            c = Mid$(s, i, 1)
            If c <> " " Then
                Exit For
            End If
        Next i
        cutEndSpaceRight = Mid$(s, i, Len(s) - i + 1)
    End Function
    Sub writeConfFile()
        Try
            ' The seven lines follow the order Main reads them in, so a change here must be
            ' matched there.
            FileOpen(1, My.Application.Info.DirectoryPath & "\Conf.DAT",
                    OpenMode.Output, OpenAccess.Default, OpenShare.Default, -1)
            PrintLine(1, dbPath)
            PrintLine(1, dbFileName)
            PrintLine(1, DropBoxPath)

            If adb = True Then
                PrintLine(1, "yes")
            Else
                PrintLine(1, "no")
            End If

            If server_files = True Then
                PrintLine(1, "yes")
            Else
                PrintLine(1, "no")
            End If

            If StockcountMore = True Then
                PrintLine(1, "yes")
            Else
                PrintLine(1, "no")
            End If
            PrintLine(1, terminalPath)

            FileClose(1)
        Catch ex As Exception
            CMsgBox("התקלה הבאה אירעה" & vbNewLine & ex.Message)
            Exit Sub
        End Try
    End Sub

    Sub getSqlConf()
        Try

            ' When the Access file is missing, the method returns early and leaves
            ' cnSQLObtanoString and clientID as they were.
            If System.IO.File.Exists(dbPath & "\" & dbFileName) = False Then
                Exit Sub
            End If

            Dim da As New OleDbDataAdapter("select * from confObtanoSql", cnString)
            Dim ds As New DataSet
            da.Fill(ds)
            ' With no row in confObtanoSql, the "server" connection points back at the local
            ' Access file, so SA_Pages is read from there.
            If ds.Tables(0).Rows.Count = 0 Then
                ds.Dispose()
                da.Dispose()
                cnSQLObtanoString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & dbPath & "\" & dbFileName & ";Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER;Persist Security Info=False"
            Else
                ' Only the first row of confObtanoSql is used.
                ServerName = ds.Tables(0).Rows(0)("ServerName")
                dbSqlName = ds.Tables(0).Rows(0)("dbSqlName")
                Uid = ds.Tables(0).Rows(0)("Uid")
                Pwd = ds.Tables(0).Rows(0)("Pwd")
                clientID = ds.Tables(0).Rows(0)("clientID")

                ' An empty Pwd selects Windows authentication, and in that case Uid is not placed
                ' in the string.
                If Pwd = "" Then
                    cnSQLObtanoString = "Provider=SQLOLEDB.1;Server=" & ServerName & ";Database=" & dbSqlName & "; Trusted_Connection=yes;"
                Else
                    cnSQLObtanoString = "Provider=SQLOLEDB.1;Server=" & ServerName & ";Database=" & dbSqlName & "; Uid=" & Uid & "; Pwd=" & Pwd & ";"
                End If
                ds.Dispose()
                da.Dispose()

            End If

        Catch ex As Exception
            CMsgBox("התקלה הבאה אירעה" & vbNewLine & ex.Message)
            Exit Sub
        End Try
    End Sub
    Sub getFilesFromServer()
        Try
            ' clientID comes from getSqlConf. When confObtanoSql had no rows it stays 0, and the
            ' query runs against the local Access file.
            Dim selectUnsavedPages As String = "SELECT * FROM SA_Pages WHERE savedToMdb=0 AND clientID=" & clientID
            Dim da As New OleDbDataAdapter(selectUnsavedPages, cnSQLObtanoString)
            Dim dsPages As New DataSet
            da.Fill(dsPages)
            If dsPages.Tables(0).Rows.Count = 0 Then
                dsPages.Dispose()
                da.Dispose()
                Exit Sub
            End If
            Dim dt As DataTable = dsPages.Tables(0)
            Dim i As Integer
            For i = 0 To dt.Rows.Count - 1
                ' The stored file name is resolved against DropBoxPath, so a name with ".." or a
                ' rooted path can point outside it; the check below skips such rows. A skipped row
                ' keeps savedToMdb=0 and is selected again on every call.
                Dim targetPath As String = Path.GetFullPath(DropBoxPath & "\" & dt.Rows(i)("fileName").ToString)
                If Not IsInsideFolder(DropBoxPath, targetPath) Then
                    Continue For
                End If
                ' FileMode.Create overwrites an existing file of the same name. WriteLine adds a
                ' line break after fileData.
                Dim streams As Stream = New FileStream(targetPath, FileMode.Create)
                Dim strwrites As StreamWriter = New StreamWriter(streams, Encoding.UTF8)
                strwrites.WriteLine(dt.Rows(i)("fileData").ToString)
                strwrites.Close()
                ' The row is marked only after its file is written. An exception leaves the
                ' current row and all later rows unmarked, because the outer Catch ends the loop.
                ' Quotes in the name are doubled so the literal stays intact.
                Dim sql As String = "update SA_Pages set savedToMdb=1 where fileName='" & Replace(dt.Rows(i)("fileName").ToString, "'", "''") & "' AND clientID=" & clientID
                ExecuteData(sql, cnSQLObtanoString)
            Next
            dsPages.Dispose()
            da.Dispose()

        Catch ex As Exception
            CMsgBox("התקלה הבאה אירעה" & vbNewLine & ex.Message)
        End Try
    End Sub
    Private Function IsInsideFolder(ByVal baseFolder As String, ByVal fullPath As String) As Boolean
        ' A separator is appended so that a sibling such as "C:\DropBox2\x" does not match the
        ' base "C:\DropBox". fullPath must already be absolute. For example, "C:\DropBox\..\x.txt"
        ' resolves to "C:\x.txt" and returns False.
        Dim baseFull As String = Path.GetFullPath(baseFolder).TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar) & Path.DirectorySeparatorChar
        ' The length test rejects the base folder itself, so a name must follow the separator.
        Return fullPath.StartsWith(baseFull, StringComparison.OrdinalIgnoreCase) AndAlso fullPath.Length > baseFull.Length
    End Function
    Sub WriteXls(ByRef DataGridView1 As DataGridView, ByVal sender As Object, ByVal firstCol As Boolean, ByVal dates As Boolean, ByVal dateCol As Integer, ByVal fileName As String, ByVal path As String, Optional ByVal sumcol1 As String = "", Optional ByVal sumcol2 As String = "")
        If DataGridView1.Rows.Count = 0 Then
            CMsgBox("אין שורות ליצוא")
            Exit Sub
        End If
        Try
            Dim i As Integer

            ' A missing target folder falls back to the application folder.
            If Not Directory.Exists(path) Then
                path = My.Application.Info.DirectoryPath
            End If
            Dim FileName1 = path & "\" & fileName & ".xlsx"
            If FileExists(FileName1) = True Then

                ' When the plain name is taken, the code tries the name plus the date and "_1" to
                ' "_100". If all 100 exist, the loop leaves i at 101, and the plain file is
                ' deleted and reused. When the plain name is free, i stays 0.
                For i = 1 To 100
                    FileName1 = path & "\" & fileName & Format(Now(), "dd_MM_yy") & "_" & i & ".xlsx"
                    If FileExists(FileName1) = False Then
                        Exit For
                    End If
                Next
            End If

            If i = 101 Then
                Kill(path & "\" & fileName & ".xlsx")
                FileName1 = path & "\" & fileName & ".xlsx"
            End If
            Dim ExcelApp As Microsoft.Office.Interop.Excel.Application = New Microsoft.Office.Interop.Excel.ApplicationClass
            Dim ObjBooks As Microsoft.Office.Interop.Excel.Workbooks
            Dim ObjBook As Microsoft.Office.Interop.Excel.Workbook
            Dim ObjSheet As Microsoft.Office.Interop.Excel.Worksheet

            If ExcelApp Is Nothing Then
                CMsgBox("תקלה בטעינת Excel.exe")
                Exit Sub
            End If
            ExcelApp.Visible = True
            ObjBooks = ExcelApp.Workbooks
            ObjBook = ObjBooks.Add
            ObjSheet = ObjBook.Sheets(1)
            ' sender is late-bound and must expose Text and l1. lblFrom and lblTo are read only
            ' when dates is True, and their absence is ignored.
            ObjSheet.Cells(1, 1) = sender.Text
            ObjSheet.Cells(1, 1).Font.Bold = True
            ObjSheet.Cells(1, 1).Font.Size = 12
            Dim line1 As String = sender.l1.Text
            If dates = True Then
                Try
                    If sender.lblFrom.Text <> "" Then line1 = line1 & " - " & sender.lblFrom.Text & " - " & sender.lblTo.Text
                Catch ex As Exception
                End Try
            End If
            ObjSheet.Cells(2, 1) = ""

            ObjSheet.Cells(2, 1).Font.Bold = True
            ObjSheet.Cells(2, 1).Font.Size = 12

            ObjSheet.Cells(3, 1) = line1
            ObjSheet.Cells(3, 1).Font.Bold = True
            ObjSheet.Cells(3, 1).Font.Size = 11
            Dim startColFor As Int32 = 0
            Dim cnt As Int32 = 0
            ' With firstCol False, grid column 0 is skipped and later grid columns shift one sheet
            ' column left.
            If firstCol = False Then

                startColFor = 1
            End If

            For i = startColFor To DataGridView1.Columns.Count - 1
                If DataGridView1.Columns(i).Visible = True Then
                    ' The "@" text format stops Excel from reinterpreting cell values such as
                    ' leading zeros.
                    ObjSheet.Columns(i + 1 - startColFor).NumberFormat = "@"
                    ObjSheet.Cells(5, i + 1 - startColFor) = DataGridView1.Columns(i).HeaderText
                    ObjSheet.Cells(5, i + 1 - startColFor).Font.Size = 11
                    ObjSheet.Cells(5, i + 1 - startColFor).Font.Bold = True
                    ObjSheet.Columns(i + 1 - startColFor).ColumnWidth = 15
                    ObjSheet.Columns(i + 1 - startColFor).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
                    If DataGridView1.Columns(i).Name = "DoNotXls" Then
                        ObjSheet.Columns(i + 1 - startColFor).ColumnWidth = 0
                    End If
                Else
                    ' A hidden column still keeps its sheet position, and it is shrunk to width 0
                    ' only when its grid index is above 1.
                    cnt = cnt + 1
                    If i > 1 Then
                        ObjSheet.Columns(i + 1 - startColFor).ColumnWidth = 0
                    End If
                End If
            Next
            ' dateCol is a 1-based sheet column number, applied after the text format so that it
            ' takes precedence.
            If dateCol > 0 Then
                ObjSheet.Columns(dateCol).NumberFormat = "dd/MM/yyyy"
            End If

            Dim col As Integer
            ' After the header loop, i equals Columns.Count, so the rule below row 5 spans from
            ' the left edge to the start of the column after the last one.
            col = ObjSheet.Cells(6, i + 1 - startColFor).left
            ObjSheet.Shapes.AddLine(0, ObjSheet.Cells(6, 1).Top, col, ObjSheet.Cells(6, 1).Top).Select()
            ExcelApp.Selection.ShapeRange.Line.Weight = 1


            Dim x As Int64
            x = 6
            ' Data starts on row 6. With 10 grid rows they fill rows 6 to 15, x ends at 16, and
            ' the total label reads 10.
            For i = 0 To DataGridView1.Rows.Count - 1
                ' DoEvents keeps the form responsive while each cell is written to Excel one at a
                ' time.
                Application.DoEvents()
                Dim m As Int16
                For m = startColFor To DataGridView1.Columns.Count - 1
                    If DataGridView1.Columns(m).Visible = True Then
                        ObjSheet.Cells(x, m + 1 - startColFor) = DataGridView1.Rows(i).Cells(m).Value
                    End If
                Next
                x = x + 1
                ' Every 34th row a cell is selected so that the visible Excel window follows the
                ' rows being written.
                If x Mod 34 = 0 Then
                    ObjSheet.Range("A" & x + 4).Select()
                End If
            Next
            ObjSheet.Shapes.AddLine(0, ObjSheet.Cells(x, 1).Top, col, ObjSheet.Cells(x, 1).Top).Select()
            ExcelApp.Selection.ShapeRange.line.Weight = 1

            ObjSheet.Cells(x, 1) = "סה""כ שורות " & x - 6
            ObjSheet.Cells(x, 1).Font.Bold = True
            ObjSheet.Cells(x, 1).Font.Size = 11
            If sumcol1 <> "" Then
                ' sumcol1 is a column letter, used both as the cell column and in the formula. For
                ' example, "C" with x = 16 gives "=SUM(C6:C15)" on the total row.
                ObjSheet.Cells(x, sumcol1) = "=SUM(" & sumcol1 & "6:" & sumcol1 & x - 1 & ")"
                ObjSheet.Cells(x, sumcol1).Font.Bold = True
                ObjSheet.Cells(x, sumcol1).Font.Size = 11
            End If
            If sumcol2 <> "" Then
                ObjSheet.Cells(x, sumcol2) = "=SUM(" & sumcol2 & "6:" & sumcol2 & x - 1 & ")"
                ObjSheet.Cells(x, sumcol2).Font.Bold = True
                ObjSheet.Cells(x, sumcol2).Font.Size = 11
            End If
            ObjSheet.Cells(x + 1, 1) = "הופק ע""י ""מערכת תיקוד"" חברת דוגמה מערכות בע""מ  טלפון: 03-0000000"
            ObjSheet.Cells(x + 1, 1).Font.Bold = True
            ObjSheet.Range("A" & i + 4).Select()
            ObjBook.SaveAs(FileName1)
            DataGridView1.Focus()

        Catch ex As Exception
            CMsgBox("התקלה הבאה אירעה" & vbNewLine & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The new frmStockCount is hosted in a fresh tab of MainForm.TabControl1, so MainForm must
    ''' already be set by Main. The properties and the tab link are set before Show, and DataBind
    ''' runs after it with the given SQL. The tab title copies the form's Text before DataBind runs.
    ''' </summary>
    Sub SeeStockCountFrm(ByVal sql As String, ByVal lbl As String, ByVal del As Boolean, ByVal page As String)
        Try
            Dim newForm As New frmStockCount
            newForm.PageNumFilter = page

            newForm.MdiParentState = True
            newForm.l1.Text = lbl
            newForm.OrgLblHead = newForm.l1.Text
            newForm.lastlblHead = newForm.OrgLblHead
            newForm.tabCtrl = MainForm.TabControl1
            Dim newTab As New TabPage
            newTab.Parent = MainForm.TabControl1
            newTab.Text = newForm.Text
            newTab.Show()
            newForm.tabPag = newTab
            newForm.Show()
            newForm.Refresh()
            newForm.DataBind(sql)
            MainForm.TabControl1.SelectedTab = newTab

        Catch ex As Exception
            CMsgBox("התקלה הבאה אירעה" & vbNewLine & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' ID must be set before databind, which loads the record. A form shown with ShowDialog is not
    ''' disposed on close, so it is disposed here once the dialog returns.
    ''' </summary>
    Sub SeeCount(ByVal lineID As Long, Optional ByVal editmode As String = "")
        Try
            Dim newForm As New frmEditStockCount
            newForm.ID = lineID
            newForm.databind()

            newForm.ShowDialog()
            newForm.Dispose()

        Catch ex As Exception
            CMsgBox("התקלה הבאה אירעה" & vbNewLine & ex.Message)
        End Try
    End Sub

End Module
