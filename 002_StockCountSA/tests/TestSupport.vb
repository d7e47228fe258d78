Imports System.Reflection
Imports Mono.Data.Sqlite

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The tests run in the folder of this assembly, which is the program's folder too (the runner is
''' started from there with -noappdomain). Each test gets a new data.mdb and DropBox there.
''' </summary>
Module TestSupport
    ReadOnly Property Folder As String = Application.StartupPath
    ''' <summary>The repository's stubs folder, five levels above the program's folder.</summary>
    ReadOnly Property StubsFolder As String = Path.GetFullPath(Path.Combine(Folder, "..", "..", "..", "..", "..", "stubs"))

    ''' <summary>A new data.mdb from schema.sql and the given rows, and Module1's settings as Main sets them.</summary>
    Sub NewDatabase(ParamArray statements() As String)
        Dim file As String = Path.Combine(Folder, "data.mdb")
        SqliteConnection.ClearAllPools()
        If IO.File.Exists(file) Then IO.File.Delete(file)
        Execute(file, IO.File.ReadAllText(Path.Combine(Folder, "schema.sql")) & String.Join(";", statements))
        dbPath = Folder
        dbFileName = "data.mdb"
        DropBoxPath = Path.Combine(Folder, "DropBox")
        If Directory.Exists(DropBoxPath) Then Directory.Delete(DropBoxPath, True)
        Directory.CreateDirectory(DropBoxPath)
        Directory.CreateDirectory(Path.Combine(Folder, "gb"))
        adb = False
        server_files = False
        StockcountMore = False
        cnString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Folder & "\data.mdb;Jet OLEDB:Database Password=x;Persist Security Info=False"
        cnSQLObtanoString = cnString
    End Sub

    Sub Execute(ByVal file As String, ByVal sql As String)
        Using cn As New SqliteConnection("Data Source=" & file)
            cn.Open()
            Using cmd As New SqliteCommand(sql, cn)
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Function Query(ByVal sql As String, Optional ByVal file As String = Nothing) As DataTable
        Dim table As New DataTable
        Using adapter As New SqliteDataAdapter(sql, "Data Source=" & If(file, Path.Combine(Folder, "data.mdb")))
            adapter.Fill(table)
        End Using
        Return table
    End Function

    ''' <summary>Three counted lines that differ in every field the filters use.</summary>
    Public ReadOnly CountRows() As String = {
        "INSERT INTO items (barcode, makat, name, weighable, UnitOfM) VALUES ('7290001', 'M-100', 'Milk 1L', 0, 'unit'), ('7290002', 'M-200', 'Yellow Cheese', 1, 'kg'), ('7290003', 'B-300', 'Bread', 0, 'unit')",
        "INSERT INTO sfira (barcode, itur, subItur, PageNum, pt, EmployeeName, SDate, Stime, packages, packageQty, qty, MoreInput) VALUES " &
        "('7290001', 'A1', 'P1', 1, 1, 'Dana', '2026-12-01 00:00:00', '2026-12-01 09:10:00', 2, 12, 24, ''), " &
        "('7290002', 'A2', 'P2', 2, 1, 'Yossi', '2026-12-05 00:00:00', '2026-12-05 10:00:00', 1, 1, 3.5, 'note'), " &
        "('7290003', 'B1', 'P3', 3, 2, 'Dana', '2026-12-10 00:00:00', '2026-12-10 11:30:00', 4, 5, 20, '')"}

    ''' <summary>The text of one of Mono's message boxes (a form of its own), or Nothing for any other form.</summary>
    Function MessageBoxText(ByVal open As Form) As String
        Dim text As FieldInfo = open.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
        Return If(text Is Nothing, Nothing, CStr(text.GetValue(open)))
    End Function

    ''' <summary>Double-clicks a row of a grid, as the user does.</summary>
    Sub DoubleClick(ByVal grid As DataGridView, ByVal row As Integer)
        grid.CurrentCell = grid.Rows(row).Cells.Cast(Of DataGridViewCell)().First(Function(c) c.Visible)
        GetType(DataGridView).GetMethod("OnCellDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(grid, {New DataGridViewCellEventArgs(grid.CurrentCell.ColumnIndex, row)})
    End Sub

    Function GridValues(ByVal grid As DataGridView, ByVal column As String) As String()
        Return grid.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells(column).Value)).ToArray()
    End Function

    ''' <summary>
    ''' Runs an action while a WinForms timer on this thread answers the windows it opens: each
    ''' message box (and flash box) is recorded as "caption: text" and closed; each other modal form
    ''' is handed to the next handler queued for its type.
    ''' </summary>
    Class Dialogs
        Public ReadOnly Messages As New List(Of String)
        Private ReadOnly handlers As New Queue(Of KeyValuePair(Of Type, Action(Of Form)))
        Private ReadOnly answered As New HashSet(Of Form)
        Private ReadOnly handled As New HashSet(Of Form)

        Public Function Answer(Of T As Form)(ByVal handler As Action(Of T)) As Dialogs
            handlers.Enqueue(New KeyValuePair(Of Type, Action(Of Form))(GetType(T), Sub(f) handler(DirectCast(f, T))))
            Return Me
        End Function

        Public Sub Run(ByVal action As Action)
            Dim timer As New Timer With {.Interval = 50}
            AddHandler timer.Tick, AddressOf Tick
            timer.Start()
            Try
                action()
            Finally
                timer.Dispose()
                ' Closed dialogs are disposed here: Mono's finalizer thread fails on forms.
                For Each seen As Form In answered.Where(Function(f) Not f.Visible)
                    seen.Dispose()
                Next
            End Try
        End Sub

        Private Sub Tick(ByVal sender As Object, ByVal e As EventArgs)
            For Each open As Form In Application.OpenForms.Cast(Of Form)().ToList()
                If open.Modal Then answered.Add(open)
                If MessageBoxText(open) IsNot Nothing Then
                    Messages.Add(open.Text & ": " & MessageBoxText(open))
                    open.Close()
                ElseIf TypeOf open Is frmFlashBox Then
                    Messages.Add("flash: " & DirectCast(open, frmFlashBox).Label2.Text)
                    open.Close()
                ElseIf handlers.Count > 0 AndAlso open.Visible AndAlso open.Modal AndAlso open.GetType() Is handlers.Peek().Key AndAlso handled.Add(open) Then
                    ' Run after this tick, so that the timer goes on answering the windows the handler opens.
                    open.BeginInvoke(handlers.Dequeue().Value, open)
                End If
            Next
        End Sub
    End Class
End Module
