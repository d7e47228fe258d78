''' <summary>
''' Each test starts the program with StartProgram in a fresh temp folder and checks the lines it
''' prints and the folders it creates. Before starting, a test copies in a database built by
''' NewDatabase and writes whatever Conf.DAT or tconf1.dat it needs. The first-start test also
''' supplies an adb.zip and checks that it is unpacked.
''' </summary>
Public Class StartTests
    Private Shared Function NewFolder() As String
        ' A GUID in the name keeps each test's folder apart from the others'.
        Dim home As String = Path.Combine(Path.GetTempPath(), "scsa" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(home)
        Return home
    End Function

    <Fact>
    Public Sub StartsWithTheSettingsAndOpensTheListFromTheMenu()
        Dim home As String = NewFolder()
        NewDatabase(CountRows)
        IO.File.Copy(Path.Combine(Folder, "data.mdb"), Path.Combine(home, "counts.mdb"))
        ' Conf.DAT names a database that does not exist.
        IO.File.WriteAllLines(Path.Combine(home, "Conf.DAT"), {"", "missing.mdb", "", "no", "no", "no", ""})
        ' tconf1.dat points at counts.mdb in the same folder. The list still shows three rows, so
        ' the program opens the database named there.
        IO.File.WriteAllLines(Path.Combine(home, "tconf1.dat"), {home, "counts.mdb", ""})
        Dim output As List(Of String) = StartProgram(home)
        Assert.Equal({"MAIN ספירת מלאי | " & Environment.UserName, "LIST ספירת מלאי | 3"}, output)
        ' The start creates gb, SFIRA and DropBox under the program folder.
        Assert.True(Directory.Exists(Path.Combine(home, "gb")))
        Assert.True(Directory.Exists(Path.Combine(home, "SFIRA")))
        Assert.True(Directory.Exists(Path.Combine(home, "DropBox")))
    End Sub

    <Fact>
    Public Sub WithoutConfDatSaysSoAndGoesOnWithTheDefaults()
        Dim home As String = NewFolder()
        NewDatabase(CountRows)
        IO.File.Copy(Path.Combine(Folder, "data.mdb"), Path.Combine(home, "data.mdb"))
        Dim output As List(Of String) = StartProgram(home)
        ' Without Conf.DAT a message is printed first, and the start goes on to the main form and
        ' the list.
        Assert.Equal({"MSG דוגמה: חסר קובץ הגדרות", "MAIN ספירת מלאי | " & Environment.UserName, "LIST ספירת מלאי | 3"}, output)
        Assert.True(Directory.Exists(Path.Combine(home, "DropBox")))
    End Sub

    <Fact>
    Public Sub FirstStartUnpacksAdbZip()
        Dim home As String = NewFolder()
        NewDatabase()
        IO.File.Copy(Path.Combine(Folder, "data.mdb"), Path.Combine(home, "data.mdb"))
        ' The fourth line, "yes", turns on adb so that the first start unpacks adb.zip.
        IO.File.WriteAllLines(Path.Combine(home, "Conf.DAT"), {"", "data.mdb", "", "yes", "no", "no", ""})
        ' Builds a zip with one entry, adb.exe, whose content is the text "adb". This lets the
        ' extracted file be recognised.
        Using zip As IO.Compression.ZipArchive = IO.Compression.ZipFile.Open(Path.Combine(home, "adb.zip"), IO.Compression.ZipArchiveMode.Create)
            Using entry As New StreamWriter(zip.CreateEntry("adb.exe").Open())
                entry.Write("adb")
            End Using
        End Using
        Assert.Equal("MAIN ספירת מלאי | " & Environment.UserName, StartProgram(home)(0))
        Assert.Equal("adb", IO.File.ReadAllText(Path.Combine(home, "adb", "adb.exe")))
    End Sub
End Class
