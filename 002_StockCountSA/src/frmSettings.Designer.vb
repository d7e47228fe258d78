<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSettings
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.lblDbPath = New System.Windows.Forms.Label()
        Me.txtDbPath = New System.Windows.Forms.TextBox()
        Me.lblDbFileName = New System.Windows.Forms.Label()
        Me.txtDbFileName = New System.Windows.Forms.TextBox()
        Me.lblDropBoxPath = New System.Windows.Forms.Label()
        Me.txtDropBoxPath = New System.Windows.Forms.TextBox()
        Me.lblTerminalPath = New System.Windows.Forms.Label()
        Me.txtTerminalPath = New System.Windows.Forms.TextBox()
        Me.chkAdb = New System.Windows.Forms.CheckBox()
        Me.chkServerFiles = New System.Windows.Forms.CheckBox()
        Me.chkStockcountMore = New System.Windows.Forms.CheckBox()
        Me.cmdOk = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblDbPath, txtDbPath
        '
        Me.lblDbPath.Location = New System.Drawing.Point(300, 15)
        Me.lblDbPath.Name = "lblDbPath"
        Me.lblDbPath.Size = New System.Drawing.Size(200, 24)
        Me.lblDbPath.Text = "תיקיית מסד הנתונים"
        Me.txtDbPath.Location = New System.Drawing.Point(12, 12)
        Me.txtDbPath.Name = "txtDbPath"
        Me.txtDbPath.Size = New System.Drawing.Size(280, 26)
        Me.txtDbPath.TabIndex = 0
        '
        'lblDbFileName, txtDbFileName
        '
        Me.lblDbFileName.Location = New System.Drawing.Point(300, 51)
        Me.lblDbFileName.Name = "lblDbFileName"
        Me.lblDbFileName.Size = New System.Drawing.Size(200, 24)
        Me.lblDbFileName.Text = "קובץ מסד הנתונים"
        Me.txtDbFileName.Location = New System.Drawing.Point(12, 48)
        Me.txtDbFileName.Name = "txtDbFileName"
        Me.txtDbFileName.Size = New System.Drawing.Size(280, 26)
        Me.txtDbFileName.TabIndex = 1
        '
        'lblDropBoxPath, txtDropBoxPath
        '
        Me.lblDropBoxPath.Location = New System.Drawing.Point(300, 87)
        Me.lblDropBoxPath.Name = "lblDropBoxPath"
        Me.lblDropBoxPath.Size = New System.Drawing.Size(200, 24)
        Me.lblDropBoxPath.Text = "תיקיית DropBox"
        Me.txtDropBoxPath.Location = New System.Drawing.Point(12, 84)
        Me.txtDropBoxPath.Name = "txtDropBoxPath"
        Me.txtDropBoxPath.Size = New System.Drawing.Size(280, 26)
        Me.txtDropBoxPath.TabIndex = 2
        '
        'lblTerminalPath, txtTerminalPath
        '
        Me.lblTerminalPath.Location = New System.Drawing.Point(300, 123)
        Me.lblTerminalPath.Name = "lblTerminalPath"
        Me.lblTerminalPath.Size = New System.Drawing.Size(200, 24)
        Me.lblTerminalPath.Text = "תיקייה במסופון"
        Me.txtTerminalPath.Location = New System.Drawing.Point(12, 120)
        Me.txtTerminalPath.Name = "txtTerminalPath"
        Me.txtTerminalPath.Size = New System.Drawing.Size(280, 26)
        Me.txtTerminalPath.TabIndex = 3
        '
        'chkAdb
        '
        Me.chkAdb.Location = New System.Drawing.Point(12, 156)
        Me.chkAdb.Name = "chkAdb"
        Me.chkAdb.Size = New System.Drawing.Size(488, 26)
        Me.chkAdb.TabIndex = 4
        Me.chkAdb.Text = "שליחה דרך adb"
        '
        'chkServerFiles
        '
        Me.chkServerFiles.Location = New System.Drawing.Point(12, 188)
        Me.chkServerFiles.Name = "chkServerFiles"
        Me.chkServerFiles.Size = New System.Drawing.Size(488, 26)
        Me.chkServerFiles.TabIndex = 5
        Me.chkServerFiles.Text = "קבלת דפים מהשרת"
        '
        'chkStockcountMore
        '
        Me.chkStockcountMore.Location = New System.Drawing.Point(12, 220)
        Me.chkStockcountMore.Name = "chkStockcountMore"
        Me.chkStockcountMore.Size = New System.Drawing.Size(488, 26)
        Me.chkStockcountMore.TabIndex = 6
        Me.chkStockcountMore.Text = "ספירה מורחבת"
        '
        'cmdOk
        '
        Me.cmdOk.Location = New System.Drawing.Point(358, 260)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(142, 32)
        Me.cmdOk.TabIndex = 7
        Me.cmdOk.Text = "שמירה"
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(12, 260)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(142, 32)
        Me.cmdCancel.TabIndex = 8
        Me.cmdCancel.Text = "ביטול"
        '
        'frmSettings
        '
        Me.AcceptButton = Me.cmdOk
        Me.ClientSize = New System.Drawing.Size(512, 304)
        Me.Controls.Add(Me.lblDbPath)
        Me.Controls.Add(Me.txtDbPath)
        Me.Controls.Add(Me.lblDbFileName)
        Me.Controls.Add(Me.txtDbFileName)
        Me.Controls.Add(Me.lblDropBoxPath)
        Me.Controls.Add(Me.txtDropBoxPath)
        Me.Controls.Add(Me.lblTerminalPath)
        Me.Controls.Add(Me.txtTerminalPath)
        Me.Controls.Add(Me.chkAdb)
        Me.Controls.Add(Me.chkServerFiles)
        Me.Controls.Add(Me.chkStockcountMore)
        Me.Controls.Add(Me.cmdOk)
        Me.Controls.Add(Me.cmdCancel)
        Me.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmSettings"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "הגדרות"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents lblDbPath As System.Windows.Forms.Label
    Friend WithEvents txtDbPath As System.Windows.Forms.TextBox
    Friend WithEvents lblDbFileName As System.Windows.Forms.Label
    Friend WithEvents txtDbFileName As System.Windows.Forms.TextBox
    Friend WithEvents lblDropBoxPath As System.Windows.Forms.Label
    Friend WithEvents txtDropBoxPath As System.Windows.Forms.TextBox
    Friend WithEvents lblTerminalPath As System.Windows.Forms.Label
    Friend WithEvents txtTerminalPath As System.Windows.Forms.TextBox
    Friend WithEvents chkAdb As System.Windows.Forms.CheckBox
    Friend WithEvents chkServerFiles As System.Windows.Forms.CheckBox
    Friend WithEvents chkStockcountMore As System.Windows.Forms.CheckBox
    Friend WithEvents cmdOk As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
End Class
