Public Class GetSerialPortNamesTests
    Private ReadOnly Caption As String = ChrW(1497) + ChrW(1506) + ChrW(1508)
    Private Const OtherDevice As String = "ACPI\PNP0501" & vbTab & "Communications Port" & vbTab & "Communications Port (COM1)"
    Private Const Cradle As String = "FTDIBUS\VID_0403" & vbTab & "USB Serial Port" & vbTab & "USB Serial Port (COM7)"

    <Fact>
    Public Sub WithoutArgumentShowsTheCradleNameAndWritesNothing()
        Dim run = RunProgram("", {OtherDevice, Cradle})
        Assert.Equal({Caption & vbTab & "USB Serial Port (COM7)"}, run.Messages)
        Assert.Null(ManagerValue(run.Folder, "AutoSeek\COM7", "COMMPORT_NAME"))
        Assert.Null(ManagerValue(run.Folder, "Settings", "SELECTCOMMPORT_NAME"))
    End Sub

    <Fact>
    Public Sub FastestSpeedSavesTheManagerSettingsForThePort()
        Dim run = RunProgram("57600", {OtherDevice, Cradle})
        Assert.Equal({Caption & vbTab & "נשמר|COM7 - 57600"}, run.Messages)
        Assert.Equal("0", ManagerValue(run.Folder, "AutoSeek", "AUTODETECTBAUDRATE"))
        Assert.Equal("1", ManagerValue(run.Folder, "AutoSeek", "AUTODETECTPORTABLE"))
        Assert.Equal("0", ManagerValue(run.Folder, "AutoSeek", "FASTESTSPEED_ENABLE"))
        Assert.Equal("COM7", ManagerValue(run.Folder, "AutoSeek\COM7", "COMMPORT_NAME"))
        Assert.Equal("Multi-Point", ManagerValue(run.Folder, "AutoSeek\COM7", "COMMPORT_PROTOCOL"))
        Assert.Equal("57600", ManagerValue(run.Folder, "AutoSeek\COM7", "FASTESTSPEED"))
        Assert.Equal("1", ManagerValue(run.Folder, "AutoSeek\COM7", "FASTESTSPEED_ENABLE"))
        Assert.Equal("57600", ManagerValue(run.Folder, "AutoSeek\COM7", "PORTABLE_BAUD"))
        Assert.Equal("HT630", ManagerValue(run.Folder, "Portables", "NAME"))
        Assert.Equal("220", ManagerValue(run.Folder, "Portables", "PORTABLECOLUMNWIDTH3_A::\"))
        Assert.Equal("COM7", ManagerValue(run.Folder, "Settings", "SELECTCOMMPORT_NAME"))
        Assert.Equal("1", ManagerValue(run.Folder, "Settings\COM7", "LOGDISABLE"))
    End Sub

    <Fact>
    Public Sub OtherSpeedsLeaveTheFastestSpeedFlagOff()
        Dim run = RunProgram("19200", {Cradle})
        Assert.Equal({Caption & vbTab & "נשמר|COM7 - 19200"}, run.Messages)
        Assert.Equal("19200", ManagerValue(run.Folder, "AutoSeek\COM7", "FASTESTSPEED"))
        Assert.Equal("0", ManagerValue(run.Folder, "AutoSeek\COM7", "FASTESTSPEED_ENABLE"))
    End Sub

    <Fact>
    Public Sub SpeedIsReadWhenTheProgramFolderHasASpace()
        Dim run = RunProgram("57600", {Cradle}, installFolder:="Program Files")
        Assert.Equal({Caption & vbTab & "נשמר|COM7 - 57600"}, run.Messages)
        Assert.Equal("57600", ManagerValue(run.Folder, "AutoSeek\COM7", "FASTESTSPEED"))
    End Sub

    <Fact>
    Public Sub NonNumericArgumentOnlyShowsTheName()
        Dim run = RunProgram("fast", {Cradle})
        Assert.Equal({Caption & vbTab & "USB Serial Port (COM7)"}, run.Messages)
        Assert.Null(ManagerValue(run.Folder, "AutoSeek\COM7", "FASTESTSPEED"))
    End Sub

    ''' <summary>The box stays open longer than a manager that ends on its own would live.</summary>
    <Fact>
    Public Sub WithoutCradleSaysNoUsbSerialPortWasFound()
        Dim run = RunProgram("57600", {OtherDevice}, 5000)
        Assert.Equal({Caption & vbTab & ChrW(1500) + ChrW(1488) + ChrW(32) + ChrW(1504) + ChrW(1502) + ChrW(1510) + ChrW(1488) + "|USB Serial Port"}, run.Messages)
        Assert.Null(ManagerValue(run.Folder, "Settings", "SELECTCOMMPORT_NAME"))
    End Sub
End Class
