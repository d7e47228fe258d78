Public Class ReceiveTests
    Private Const Pages As String = "INSERT INTO SA_Pages (clientID, fileName, fileData, savedToMdb) VALUES " &
        "(5, 'page1.txt', 'first page', 0), (5, 'page2.txt', 'second page', 0), (6, 'other.txt', 'other client', 0), (6, 'page1.txt', 'other client', 0), " &
        "(5, 'old.txt', 'saved before', 1), (5, '../climb.txt', 'outside', 0)"

    Private Shared Sub ReceiveFromTheMenu()
        server_files = True
        MainForm = New frmMainNew
        MainForm.Show()
        Dim dialogs As New Dialogs
        dialogs.Run(Sub() MainForm.mnuReceive.PerformClick())
        MainForm.Dispose()
        Assert.Empty(dialogs.Messages)
    End Sub

    Private Shared Sub AssertReceived(ByVal pages As String)
        Assert.Equal({"page1.txt", "page2.txt"}, Directory.GetFiles(DropBoxPath).Select(AddressOf Path.GetFileName).OrderBy(Function(n) n).ToArray())
        Assert.Equal("second page" & Environment.NewLine, IO.File.ReadAllText(Path.Combine(DropBoxPath, "page2.txt")))
        Assert.False(IO.File.Exists(Path.Combine(Folder, "climb.txt")))
        Dim saved As DataTable = Query("SELECT fileName || ':' || savedToMdb FROM SA_Pages ORDER BY ID", pages)
        Assert.Equal({"page1.txt:1", "page2.txt:1", "other.txt:0", "page1.txt:0", "old.txt:1", "../climb.txt:0"}, saved.Rows.Cast(Of DataRow)().Select(Function(r) CStr(r(0))).ToArray())
    End Sub

    <Fact>
    Public Sub WithoutServerSettingsPagesComeFromTheLocalDatabase()
        NewDatabase(Pages)
        clientID = 5
        getSqlConf()
        ReceiveFromTheMenu()
        AssertReceived(Path.Combine(Folder, "data.mdb"))
    End Sub

    <Fact>
    Public Sub WithServerSettingsPagesComeFromTheServerDatabase()
        Dim server As String = Path.Combine(Path.GetTempPath(), "server" & Guid.NewGuid().ToString("N") & ".db")
        Execute(server, IO.File.ReadAllText(Path.Combine(Folder, "schema.sql")) & Pages)
        NewDatabase("INSERT INTO confObtanoSql (ServerName, dbSqlName, Uid, Pwd, clientID) VALUES ('localhost', '" & server & "', 'sa', '', 5)")
        getSqlConf()
        Assert.Equal("Provider=SQLOLEDB.1;Server=localhost;Database=" & server & "; Trusted_Connection=yes;", cnSQLObtanoString)
        ReceiveFromTheMenu()
        AssertReceived(server)
        Assert.Equal(0, Query("SELECT * FROM SA_Pages").Rows.Count)
    End Sub
End Class
