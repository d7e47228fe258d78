Imports Newtonsoft.Json.Linq

''' <summary>
''' Each test builds a fresh database, opens the main form, picks one kind of data in
''' frmSendToDropBox and then checks two things: the messages the send shows, and the JSON files it
''' leaves in DropBoxPath, in the terminal folders or in the gb archive.
''' </summary>
Public Class SendTests
    Implements IDisposable

    ''' <summary>
    ''' One Dialogs per test. Its Messages list keeps growing across every Send call in the same
    ''' test.
    ''' </summary>
    Private ReadOnly dialogs As New Dialogs
    ''' <summary>
    ''' Two item rows. The first name holds quotes, which the sent JSON drops, giving "Milk 1L". The
    ''' second row has a NULL cost_price, which is sent as 0, and a MoreInputItem of 1, which is
    ''' sent as serial "1".
    ''' </summary>
    Private Const Items As String = "INSERT INTO items (barcode, makat, name, cost_price, price, UnitQty, UnitPrice, MoreInputItem, UnitOfM) VALUES " &
        "('7290001', 'M-100', 'Milk ""1L""', 3.5, 5.9, 1, 5.9, 0, 'unit'), ('7290002', 'M-200', 'Cheese', NULL, 45, 2, 22.5, 1, 'kg')"

    Public Sub New()
        ' Leftover *SA.txt files and the gb archive from earlier tests are removed here. That way
        ' Archived() sees only the files this test makes.
        For Each old As String In Directory.GetFiles(Folder, "*SA.txt")
            IO.File.Delete(old)
        Next
        If Directory.Exists(Path.Combine(Folder, "gb")) Then Directory.Delete(Path.Combine(Folder, "gb"), True)
        MainForm = New frmMainNew
        MainForm.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' adb and StockcountMore are module-wide flags that PrepareAdb and the extended-count test
        ' turn on. Resetting them keeps them from reaching later tests.
        MainForm.Dispose()
        adb = False
        StockcountMore = False
    End Sub

    ''' <summary>
    ''' Queues one frmSendToDropBox handler that chooses a kind of data, clicks OK and then Close,
    ''' and clicks the Send menu inside Run. Run returns once the modal dialog has closed. The same
    ''' Messages list is returned, so it still holds messages from earlier calls.
    ''' </summary>
    Private Function Send(ByVal choose As Action(Of frmSendToDropBox)) As List(Of String)
        dialogs.Answer(Of frmSendToDropBox)(Sub(f)
                                                 choose(f)
                                                 f.cmdOk.PerformClick()
                                                 ' Close follows OK so that the modal dialog ends and
                                                 ' Run can return.
                                                 f.cmdClose.PerformClick()
                                             End Sub).Run(Sub() MainForm.mnuSend.PerformClick())
        Return dialogs.Messages
    End Function

    Private Shared Function Json(ByVal ParamArray parts() As String) As JArray
        ' Joins the path parts and parses the whole file as one JSON array. A missing file or
        ' non-array content throws.
        Return JArray.Parse(IO.File.ReadAllText(Path.Combine(parts)))
    End Function

    Private Shared Function Archived() As String()
        ' Every 12-digit run in a gb file name becomes "#", and the names are sorted. This makes
        ' time-stamped archive names comparable as fixed strings, for example "u" plus 12 digits
        ' plus "productsSA.txt" becomes "u#productsSA.txt".
        Return Directory.GetFiles(Path.Combine(Folder, "gb")).Select(Function(f) Text.RegularExpressions.Regex.Replace(Path.GetFileName(f), "\d{12}", "#")).OrderBy(Function(n) n).ToArray()
    End Function

    <Fact>
    Public Sub ItemsGoToTheDropBoxRootAndTheOldFileIsArchived()
        NewDatabase(Items)
        ' No ptList rows are inserted. The one expected message carries the row count 2 and the
        ' terminal count 1.
        Assert.Equal({"דוגמה: נשלחו 2 שורות" & vbCrLf & "ל-1 מסופונים"}, Send(Sub(f) f.RadioItems.Checked = True))
        Dim sent As JArray = Json(DropBoxPath, "productsSA.txt")
        ' The first row's full JSON: columns are renamed (name to pName, cost_price to costPrice,
        ' price to sellPrice, MoreInputItem to serial as a string), quotes are stripped from the
        ' name, and productID counts from 1.
        Assert.Equal("{""barcode"":""7290001"",""makat"":""M-100"",""pName"":""Milk 1L"",""costPrice"":3.5,""sellPrice"":5.9,""unitQty"":1,""unitPrice"":5.9,""productID"":1,""serial"":""0"",""uom"":""unit""}", sent(0).ToString(Newtonsoft.Json.Formatting.None))
        Assert.Equal({"Cheese", "0", "1", "2"}, {sent(1)("pName").ToString(), sent(1)("costPrice").ToString(), sent(1)("serial").ToString(), sent(1)("productID").ToString()})
        ' Nothing is left behind in the program folder; the file exists only in DropBoxPath.
        Assert.False(IO.File.Exists(Path.Combine(Folder, "productsSA.txt")))
        ' Waiting over a second gives the second send's gb names a different 12-digit stamp from
        ' the first's.
        Threading.Thread.Sleep(1100)
        Send(Sub(f) f.RadioItems.Checked = True)
        ' After two sends, gb holds one plain copy and two u-prefixed copies. "#" sorts before
        ' "u".
        Assert.Equal({"#productsSA.txt", "u#productsSA.txt", "u#productsSA.txt"}, Archived())
    End Sub

    <Fact>
    Public Sub LocationsAndEmployeesGoToEachTerminalsFolder()
        ' Two ptList rows make two terminals. The location name holds quotes, and there are two
        ' employees.
        NewDatabase("INSERT INTO ptList (num) VALUES (1), (2)", "INSERT INTO itur (iturnum, iturname) VALUES ('A1', 'Dry ""store""')", "INSERT INTO employees (employeeName) VALUES ('Dana'), ('Yossi')")
        Assert.Equal({"דוגמה: נשלחו 1 שורות" & vbCrLf & "ל-2 מסופונים"}, Send(Sub(f) f.RadioWH.Checked = True))
        For Each terminal As String In {"1", "2"}
            ' Each terminal gets its own numbered folder under DropBoxPath. Unlike item names, the
            ' location name keeps its quotes, escaped as JSON.
            Assert.Equal("[{""num"":""A1"",""name"":""Dry \""store\"""",""ID"":1}]", Json(DropBoxPath, terminal, "locationsSA.txt").ToString(Newtonsoft.Json.Formatting.None))
        Next
        ' Messages accumulate across Send calls, so the list is cleared before the second send to
        ' compare only that send's message.
        dialogs.Messages.Clear()
        Assert.Equal({"דוגמה: נשלחו 2 שורות" & vbCrLf & "ל-2 מסופונים"}, Send(Sub(f) f.RadioButtonEmployees.Checked = True))
        Assert.Equal("[{""name"":""Dana""},{""name"":""Yossi""}]", Json(DropBoxPath, "2", "EmployeesSA.txt").ToString(Newtonsoft.Json.Formatting.None))
    End Sub

    <Fact>
    Public Sub AnEmptyTableSaysThereIsNoData()
        NewDatabase()
        ' With no employee rows only the no-data message appears.
        Assert.Equal({"דוגמה: אין נתונים לשליחה"}, Send(Sub(f) f.RadioButtonEmployees.Checked = True))
        ' The employees file is still written, holding an empty array.
        Assert.Equal("[]", IO.File.ReadAllText(Path.Combine(DropBoxPath, "EmployeesSA.txt")).Trim())
    End Sub

    <Fact>
    Public Sub AFileThatFailsToBuildIsNotSent()
        ' Dropping the employees table makes building the file fail. The single error message
        ' replaces any count message, and no file is left.
        NewDatabase("DROP TABLE employees")
        Dim messages As List(Of String) = Send(Sub(f) f.RadioButtonEmployees.Checked = True)
        Assert.StartsWith("דוגמה: התקלה הבאה אירעה", messages.Single())
        Assert.False(IO.File.Exists(Path.Combine(DropBoxPath, "EmployeesSA.txt")))
    End Sub

    <Fact>
    Public Sub ExtendedCountHidesLocationsAndTheClockFileIsWritten()
        ' The backslash in 'a\b' is expected to vanish from pName in the written file.
        NewDatabase("INSERT INTO clock (barcode, pName) VALUES ('11', 'a\b'), ('12', 'c')")
        ' With StockcountMore on, the locations choice is hidden in the send dialog.
        StockcountMore = True
        Dim shown As Boolean = True
        Dim clock As Long
        dialogs.Answer(Of frmSendToDropBox)(Sub(f)
                                                 shown = f.RadioWH.Visible
                                                 ' makeFileClock is called directly rather than
                                                 ' through OK. It returns the number of rows written
                                                 ' (2) and puts clockSA.txt in the program folder,
                                                 ' not in DropBoxPath.
                                                 clock = f.makeFileClock("clockSA.txt")
                                                 ' Only Close is clicked, so nothing else is sent.
                                                 f.cmdClose.PerformClick()
                                             End Sub).Run(Sub() MainForm.mnuSend.PerformClick())
        Assert.False(shown)
        Assert.Equal(2, clock)
        Assert.Equal("[{""barcode"":""11"",""pName"":""ab"",""productID"":1},{""barcode"":""12"",""pName"":""c"",""productID"":2}]", Json(Folder, "clockSA.txt").ToString(Newtonsoft.Json.Formatting.None))
    End Sub

    Private Shared Function PrepareAdb(ByVal terminal As String) As String
        ' Turns on adb mode, with the terminal path the pushed file is placed under on the device.
        adb = True
        terminalPath = "./storage/emulated/0/"
        Directory.CreateDirectory(Path.Combine(Folder, "adb"))
        ' Makes a symbolic link literally named "adb\" that points at the adb folder. A path
        ' written with a backslash after adb is a single file name on this platform, and the link
        ' lets it resolve to that folder.
        Process.Start(New ProcessStartInfo("ln", "-sfn adb 'adb\'") With {.UseShellExecute = False, .WorkingDirectory = Folder}).WaitForExit()
        Dim stubs As String = Path.Combine(StubsFolder, "bin")
        ' StubsFolder's bin is prepended to PATH only if it is not already first, so repeated
        ' calls do not stack it. The adb command then resolves there.
        If Not Environment.GetEnvironmentVariable("PATH").StartsWith(stubs) Then Environment.SetEnvironmentVariable("PATH", stubs & ":" & Environment.GetEnvironmentVariable("PATH"))
        ' Processes started afterwards receive the terminal folder through the ADB_TERMINAL
        ' variable.
        Environment.SetEnvironmentVariable("ADB_TERMINAL", terminal)
        Return terminal
    End Function

    <Fact>
    Public Sub AdbPushesTheFileToTheTerminal()
        NewDatabase(Items)
        ' A unique temp folder per run, created so that a device folder exists.
        Dim terminal As String = PrepareAdb(Path.Combine(Path.GetTempPath(), "terminal" & Guid.NewGuid().ToString("N")))
        Directory.CreateDirectory(terminal)
        Assert.Equal({"דוגמה: נשלח"}, Send(Sub(f) f.RadioItems.Checked = True))
        ' The pushed file lands under the terminal folder, then terminalPath's storage/emulated/0,
        ' then DCIM/OBTANO/IN, and holds both items.
        Assert.Equal(2, Json(terminal, "storage", "emulated", "0", "DCIM", "OBTANO", "IN", "productsSA.txt").Count)
    End Sub

    <Fact>
    Public Sub AdbWithoutTerminalSaysNoDeviceIsAttached()
        NewDatabase(Items)
        ' This folder is never created, so the push finds no device.
        PrepareAdb(Path.Combine(Path.GetTempPath(), "no-terminal"))
        ' The general failure prefix is followed by a second line about the missing device.
        Assert.Equal({"דוגמה: התקלה הבאה אירעה" & vbCrLf & "לא נמצא מכשיר מחובר"}, Send(Sub(f) f.RadioItems.Checked = True))
    End Sub
End Class
