''' <summary>
''' The values of Conf.DAT. Save sets them in Module1 and writes them with writeConfFile; the
''' database and folder settings take effect at the next start.
''' </summary>
Public Class frmSettings
    Private Sub frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        txtDbPath.Text = dbPath
        txtDbFileName.Text = dbFileName
        txtDropBoxPath.Text = DropBoxPath
        txtTerminalPath.Text = terminalPath
        chkAdb.Checked = adb
        chkServerFiles.Checked = server_files
        chkStockcountMore.Checked = StockcountMore
    End Sub

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        dbPath = txtDbPath.Text
        dbFileName = txtDbFileName.Text
        DropBoxPath = txtDropBoxPath.Text
        terminalPath = txtTerminalPath.Text
        adb = chkAdb.Checked
        server_files = chkServerFiles.Checked
        StockcountMore = chkStockcountMore.Checked
        writeConfFile()
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub
End Class
