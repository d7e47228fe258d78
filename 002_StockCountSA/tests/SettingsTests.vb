''' <summary>
''' Opens the settings dialog from the main form's menu and fills every field before OK. It then
''' checks both the seven lines written to Conf.DAT and that the module-wide adb and dbFileName
''' already hold the new values.
''' </summary>
Public Class SettingsTests
    <Fact>
    Public Sub SettingsAreSavedToConfDat()
        NewDatabase()
        MainForm = New frmMainNew
        MainForm.Show()
        Dim dialogs As New Dialogs
        dialogs.Answer(Of frmSettings)(Sub(s)
                                            s.txtDbFileName.Text = "stock.mdb"
                                            s.txtDropBoxPath.Text = "/srv/dropbox"
                                            s.txtTerminalPath.Text = "./sdcard/"
                                            s.chkAdb.Checked = True
                                            s.chkStockcountMore.Checked = True
                                            s.cmdOk.PerformClick()
                                        End Sub).Run(Sub() MainForm.mnuSettings.PerformClick())
        MainForm.Dispose()
        ' Conf.DAT lines are written in this order: program folder, database file, DropBox path,
        ' three yes/no flags and terminal path. The flag not set in the dialog is written as no.
        Assert.Equal({Folder, "stock.mdb", "/srv/dropbox", "yes", "no", "yes", "./sdcard/"}, IO.File.ReadAllLines(Path.Combine(Folder, "Conf.DAT")))
        Assert.True(adb)
        Assert.Equal("stock.mdb", dbFileName)
    End Sub
End Class
