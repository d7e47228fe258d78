<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEditStockCount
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.commOpen = New System.Windows.Forms.OpenFileDialog
        Me.SugGroup = New System.Windows.Forms.GroupBox
        Me.packageQty = New System.Windows.Forms.TextBox
        Me.qty = New System.Windows.Forms.TextBox
        Me.weighable = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.itur = New System.Windows.Forms.TextBox
        Me.EmployeeName = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.subitur = New System.Windows.Forms.TextBox
        Me.Stime = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.SDate = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.pageNum = New System.Windows.Forms.Label
        Me.pt = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.MoreInput = New System.Windows.Forms.TextBox
        Me.lblSubLocation = New System.Windows.Forms.Label
        Me.lblLocation = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.packages = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.pName = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.makat = New System.Windows.Forms.TextBox
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.cmdOk = New System.Windows.Forms.Button
        Me.barcode = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.SugGroup.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label1.Location = New System.Drawing.Point(292, 45)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(565, 26)
        Me.Label1.TabIndex = 160
        Me.Label1.Text = "ספירת מלאי - עדכון רשומה"
        '
        'SugGroup
        '
        Me.SugGroup.Controls.Add(Me.packageQty)
        Me.SugGroup.Controls.Add(Me.qty)
        Me.SugGroup.Controls.Add(Me.weighable)
        Me.SugGroup.Controls.Add(Me.Label12)
        Me.SugGroup.Controls.Add(Me.Label11)
        Me.SugGroup.Controls.Add(Me.Label7)
        Me.SugGroup.Controls.Add(Me.itur)
        Me.SugGroup.Controls.Add(Me.EmployeeName)
        Me.SugGroup.Controls.Add(Me.Label6)
        Me.SugGroup.Controls.Add(Me.GroupBox1)
        Me.SugGroup.Controls.Add(Me.subitur)
        Me.SugGroup.Controls.Add(Me.Stime)
        Me.SugGroup.Controls.Add(Me.Label15)
        Me.SugGroup.Controls.Add(Me.SDate)
        Me.SugGroup.Controls.Add(Me.Label13)
        Me.SugGroup.Controls.Add(Me.pageNum)
        Me.SugGroup.Controls.Add(Me.pt)
        Me.SugGroup.Controls.Add(Me.Label10)
        Me.SugGroup.Controls.Add(Me.Label9)
        Me.SugGroup.Controls.Add(Me.Label8)
        Me.SugGroup.Controls.Add(Me.MoreInput)
        Me.SugGroup.Controls.Add(Me.lblSubLocation)
        Me.SugGroup.Controls.Add(Me.lblLocation)
        Me.SugGroup.Controls.Add(Me.Label5)
        Me.SugGroup.Controls.Add(Me.packages)
        Me.SugGroup.Controls.Add(Me.Label4)
        Me.SugGroup.Controls.Add(Me.pName)
        Me.SugGroup.Controls.Add(Me.Label3)
        Me.SugGroup.Controls.Add(Me.makat)
        Me.SugGroup.Controls.Add(Me.cmdCancel)
        Me.SugGroup.Controls.Add(Me.cmdOk)
        Me.SugGroup.Controls.Add(Me.barcode)
        Me.SugGroup.Controls.Add(Me.Label2)
        Me.SugGroup.Location = New System.Drawing.Point(95, 74)
        Me.SugGroup.Name = "SugGroup"
        Me.SugGroup.Size = New System.Drawing.Size(817, 449)
        Me.SugGroup.TabIndex = 165
        Me.SugGroup.TabStop = False
        '
        'packageQty
        '
        Me.packageQty.Location = New System.Drawing.Point(227, 199)
        Me.packageQty.MaxLength = 8
        Me.packageQty.Name = "packageQty"
        Me.packageQty.Size = New System.Drawing.Size(129, 26)
        Me.packageQty.TabIndex = 3
        '
        'qty
        '
        Me.qty.Location = New System.Drawing.Point(31, 199)
        Me.qty.MaxLength = 8
        Me.qty.Name = "qty"
        Me.qty.Size = New System.Drawing.Size(129, 26)
        Me.qty.TabIndex = 4
        '
        'weighable
        '
        Me.weighable.BackColor = System.Drawing.SystemColors.Control
        Me.weighable.Enabled = False
        Me.weighable.Location = New System.Drawing.Point(465, 231)
        Me.weighable.MaxLength = 20
        Me.weighable.Name = "weighable"
        Me.weighable.Size = New System.Drawing.Size(248, 26)
        Me.weighable.TabIndex = 213
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label12.Location = New System.Drawing.Point(713, 230)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label12.Size = New System.Drawing.Size(87, 27)
        Me.Label12.TabIndex = 212
        Me.Label12.Text = "שקיל"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(140, 197)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label11.Size = New System.Drawing.Size(81, 27)
        Me.Label11.TabIndex = 211
        Me.Label11.Text = "משקל"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(333, 197)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label7.Size = New System.Drawing.Size(126, 27)
        Me.Label7.TabIndex = 209
        Me.Label7.Text = "כמות קרטונים"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'itur
        '
        Me.itur.BackColor = System.Drawing.SystemColors.Control
        Me.itur.Enabled = False
        Me.itur.Location = New System.Drawing.Point(465, 168)
        Me.itur.MaxLength = 20
        Me.itur.Name = "itur"
        Me.itur.Size = New System.Drawing.Size(248, 26)
        Me.itur.TabIndex = 207
        '
        'EmployeeName
        '
        Me.EmployeeName.BackColor = System.Drawing.SystemColors.Control
        Me.EmployeeName.Enabled = False
        Me.EmployeeName.Location = New System.Drawing.Point(31, 264)
        Me.EmployeeName.MaxLength = 20
        Me.EmployeeName.Name = "EmployeeName"
        Me.EmployeeName.Size = New System.Drawing.Size(129, 26)
        Me.EmployeeName.TabIndex = 206
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(164, 263)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label6.Size = New System.Drawing.Size(57, 26)
        Me.Label6.TabIndex = 205
        Me.Label6.Text = "מפעיל"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox1
        '
        Me.GroupBox1.Location = New System.Drawing.Point(2, 73)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(811, 12)
        Me.GroupBox1.TabIndex = 203
        Me.GroupBox1.TabStop = False
        '
        'subitur
        '
        Me.subitur.BackColor = System.Drawing.SystemColors.Control
        Me.subitur.Enabled = False
        Me.subitur.Location = New System.Drawing.Point(31, 167)
        Me.subitur.MaxLength = 20
        Me.subitur.Name = "subitur"
        Me.subitur.Size = New System.Drawing.Size(365, 26)
        Me.subitur.TabIndex = 10
        '
        'Stime
        '
        Me.Stime.BackColor = System.Drawing.Color.Transparent
        Me.Stime.Cursor = System.Windows.Forms.Cursors.Default
        Me.Stime.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Stime.ForeColor = System.Drawing.Color.Black
        Me.Stime.Location = New System.Drawing.Point(28, 46)
        Me.Stime.Name = "Stime"
        Me.Stime.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Stime.Size = New System.Drawing.Size(159, 24)
        Me.Stime.TabIndex = 200
        Me.Stime.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label15.Location = New System.Drawing.Point(28, 22)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label15.Size = New System.Drawing.Size(159, 24)
        Me.Label15.TabIndex = 199
        Me.Label15.Text = "שעה"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SDate
        '
        Me.SDate.BackColor = System.Drawing.Color.Transparent
        Me.SDate.Cursor = System.Windows.Forms.Cursors.Default
        Me.SDate.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.SDate.ForeColor = System.Drawing.Color.Black
        Me.SDate.Location = New System.Drawing.Point(193, 46)
        Me.SDate.Name = "SDate"
        Me.SDate.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.SDate.Size = New System.Drawing.Size(114, 24)
        Me.SDate.TabIndex = 198
        Me.SDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label13.Location = New System.Drawing.Point(193, 22)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label13.Size = New System.Drawing.Size(114, 24)
        Me.Label13.TabIndex = 197
        Me.Label13.Text = "תאריך"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pageNum
        '
        Me.pageNum.BackColor = System.Drawing.Color.Transparent
        Me.pageNum.Cursor = System.Windows.Forms.Cursors.Default
        Me.pageNum.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.pageNum.ForeColor = System.Drawing.Color.Black
        Me.pageNum.Location = New System.Drawing.Point(333, 46)
        Me.pageNum.Name = "pageNum"
        Me.pageNum.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.pageNum.Size = New System.Drawing.Size(380, 24)
        Me.pageNum.TabIndex = 195
        Me.pageNum.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pt
        '
        Me.pt.BackColor = System.Drawing.Color.Transparent
        Me.pt.Cursor = System.Windows.Forms.Cursors.Default
        Me.pt.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.pt.ForeColor = System.Drawing.Color.Black
        Me.pt.Location = New System.Drawing.Point(719, 46)
        Me.pt.Name = "pt"
        Me.pt.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.pt.Size = New System.Drawing.Size(81, 24)
        Me.pt.TabIndex = 194
        Me.pt.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(632, 22)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label10.Size = New System.Drawing.Size(81, 24)
        Me.Label10.TabIndex = 192
        Me.Label10.Text = "דף"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(719, 22)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label9.Size = New System.Drawing.Size(81, 24)
        Me.Label9.TabIndex = 191
        Me.Label9.Text = "מסופון"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(743, 262)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label8.Size = New System.Drawing.Size(57, 26)
        Me.Label8.TabIndex = 190
        Me.Label8.Text = "הערות"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'MoreInput
        '
        Me.MoreInput.Location = New System.Drawing.Point(227, 263)
        Me.MoreInput.MaxLength = 20
        Me.MoreInput.Name = "MoreInput"
        Me.MoreInput.Size = New System.Drawing.Size(486, 26)
        Me.MoreInput.TabIndex = 5
        '
        'lblSubLocation
        '
        Me.lblSubLocation.BackColor = System.Drawing.Color.Transparent
        Me.lblSubLocation.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSubLocation.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblSubLocation.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblSubLocation.Location = New System.Drawing.Point(402, 167)
        Me.lblSubLocation.Name = "lblSubLocation"
        Me.lblSubLocation.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblSubLocation.Size = New System.Drawing.Size(57, 27)
        Me.lblSubLocation.TabIndex = 188
        Me.lblSubLocation.Text = "משטח"
        Me.lblSubLocation.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblLocation
        '
        Me.lblLocation.BackColor = System.Drawing.Color.Transparent
        Me.lblLocation.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLocation.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblLocation.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblLocation.Location = New System.Drawing.Point(713, 167)
        Me.lblLocation.Name = "lblLocation"
        Me.lblLocation.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblLocation.Size = New System.Drawing.Size(87, 27)
        Me.lblLocation.TabIndex = 186
        Me.lblLocation.Text = "איתור"
        Me.lblLocation.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(719, 198)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label5.Size = New System.Drawing.Size(81, 27)
        Me.Label5.TabIndex = 184
        Me.Label5.Text = "מס.אריזה"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'packages
        '
        Me.packages.Location = New System.Drawing.Point(465, 199)
        Me.packages.MaxLength = 8
        Me.packages.Name = "packages"
        Me.packages.Size = New System.Drawing.Size(248, 26)
        Me.packages.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(743, 139)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label4.Size = New System.Drawing.Size(57, 17)
        Me.Label4.TabIndex = 183
        Me.Label4.Text = "תאור"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pName
        '
        Me.pName.BackColor = System.Drawing.SystemColors.Control
        Me.pName.Enabled = False
        Me.pName.Location = New System.Drawing.Point(31, 135)
        Me.pName.MaxLength = 100
        Me.pName.Name = "pName"
        Me.pName.Size = New System.Drawing.Size(682, 26)
        Me.pName.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(365, 107)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label3.Size = New System.Drawing.Size(57, 17)
        Me.Label3.TabIndex = 182
        Me.Label3.Text = "מק""ט"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'makat
        '
        Me.makat.BackColor = System.Drawing.SystemColors.Control
        Me.makat.Enabled = False
        Me.makat.Location = New System.Drawing.Point(31, 103)
        Me.makat.MaxLength = 20
        Me.makat.Name = "makat"
        Me.makat.Size = New System.Drawing.Size(336, 26)
        Me.makat.TabIndex = 0
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.cmdCancel.Image = My.Resources.Resources.cancel
        Me.cmdCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdCancel.Location = New System.Drawing.Point(28, 325)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(95, 31)
        Me.cmdCancel.TabIndex = 10
        Me.cmdCancel.Text = "   ביטול "
        Me.cmdCancel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdCancel.UseVisualStyleBackColor = False
        '
        'cmdOk
        '
        Me.cmdOk.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOk.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.cmdOk.Image = My.Resources.Resources.SaveImg
        Me.cmdOk.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdOk.Location = New System.Drawing.Point(140, 325)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(95, 31)
        Me.cmdOk.TabIndex = 6
        Me.cmdOk.Text = "    שמירה"
        Me.cmdOk.UseVisualStyleBackColor = False
        '
        'barcode
        '
        Me.barcode.AcceptsReturn = True
        Me.barcode.BackColor = System.Drawing.SystemColors.Control
        Me.barcode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.barcode.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.barcode.ForeColor = System.Drawing.Color.Black
        Me.barcode.Location = New System.Drawing.Point(428, 103)
        Me.barcode.MaxLength = 0
        Me.barcode.Name = "barcode"
        Me.barcode.ReadOnly = True
        Me.barcode.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.barcode.Size = New System.Drawing.Size(285, 26)
        Me.barcode.TabIndex = 54
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(747, 107)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label2.Size = New System.Drawing.Size(57, 17)
        Me.Label2.TabIndex = 57
        Me.Label2.Text = "ברקוד"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.edit
        Me.PictureBox1.Location = New System.Drawing.Point(865, 32)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(47, 39)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox1.TabIndex = 1
        Me.PictureBox1.TabStop = False
        '
        'SaveFileDialog1
        '
        '
        'frmEditStockCount
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 19.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(989, 585)
        Me.ControlBox = False
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.SugGroup)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmEditStockCount"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "ספירת מלאי"
        Me.SugGroup.ResumeLayout(False)
        Me.SugGroup.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Public WithEvents commOpen As System.Windows.Forms.OpenFileDialog
    Friend WithEvents cmdOk As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents SugGroup As System.Windows.Forms.GroupBox
    Friend WithEvents barcode As System.Windows.Forms.TextBox
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents packages As System.Windows.Forms.TextBox
    Public WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents pName As System.Windows.Forms.TextBox
    Public WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents makat As System.Windows.Forms.TextBox
    Public WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents MoreInput As System.Windows.Forms.TextBox
    Public WithEvents lblSubLocation As System.Windows.Forms.Label
    Friend WithEvents subitur As System.Windows.Forms.TextBox
    Public WithEvents lblLocation As System.Windows.Forms.Label
    Public WithEvents pageNum As System.Windows.Forms.Label
    Public WithEvents pt As System.Windows.Forms.Label
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents Stime As System.Windows.Forms.Label
    Public WithEvents Label15 As System.Windows.Forms.Label
    Public WithEvents SDate As System.Windows.Forms.Label
    Public WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents EmployeeName As System.Windows.Forms.TextBox
    Public WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents weighable As System.Windows.Forms.TextBox
    Public WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents qty As System.Windows.Forms.TextBox
    Public WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents packageQty As System.Windows.Forms.TextBox
    Friend WithEvents itur As System.Windows.Forms.TextBox
End Class
