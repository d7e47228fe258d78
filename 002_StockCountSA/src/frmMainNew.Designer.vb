<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMainNew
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
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.mnuStockCount = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSend = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReceive = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTables = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEmployees = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTerminals = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLocations = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSettings = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.sbStatusBar = New System.Windows.Forms.StatusStrip()
        Me._sbStatusBar_Panel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.MenuStrip1.SuspendLayout()
        Me.sbStatusBar.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuStockCount, Me.mnuSend, Me.mnuReceive, Me.mnuTables, Me.mnuSettings, Me.mnuExit})
        Me.MenuStrip1.Name = "MenuStrip1"
        '
        'menu items
        '
        Me.mnuStockCount.Name = "mnuStockCount"
        Me.mnuStockCount.Text = "ספירת מלאי"
        Me.mnuSend.Name = "mnuSend"
        Me.mnuSend.Text = "שליחה למסופונים"
        Me.mnuReceive.Name = "mnuReceive"
        Me.mnuReceive.Text = "קבלת דפים מהשרת"
        Me.mnuTables.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuEmployees, Me.mnuTerminals, Me.mnuLocations})
        Me.mnuTables.Name = "mnuTables"
        Me.mnuTables.Text = "טבלאות"
        Me.mnuEmployees.Name = "mnuEmployees"
        Me.mnuEmployees.Text = "עובדים"
        Me.mnuTerminals.Name = "mnuTerminals"
        Me.mnuTerminals.Text = "מסופונים"
        Me.mnuLocations.Name = "mnuLocations"
        Me.mnuLocations.Text = "איתורים"
        Me.mnuSettings.Name = "mnuSettings"
        Me.mnuSettings.Text = "הגדרות"
        Me.mnuExit.Name = "mnuExit"
        Me.mnuExit.Text = "יציאה"
        '
        'TabControl1
        '
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.Size = New System.Drawing.Size(1000, 26)
        Me.TabControl1.Visible = False
        '
        'sbStatusBar
        '
        Me.sbStatusBar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._sbStatusBar_Panel3})
        Me.sbStatusBar.Name = "sbStatusBar"
        Me._sbStatusBar_Panel3.Name = "_sbStatusBar_Panel3"
        '
        'frmMainNew
        '
        Me.ClientSize = New System.Drawing.Size(1000, 700)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.sbStatusBar)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "frmMainNew"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ספירת מלאי"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip1.ResumeLayout(False)
        Me.sbStatusBar.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuStockCount As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSend As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuReceive As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTables As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuEmployees As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTerminals As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuLocations As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSettings As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents sbStatusBar As System.Windows.Forms.StatusStrip
    Friend WithEvents _sbStatusBar_Panel3 As System.Windows.Forms.ToolStripStatusLabel
End Class
