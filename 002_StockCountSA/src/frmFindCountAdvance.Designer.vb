<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFindCountAdvance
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFindCountAdvance))
        Me.barcode = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.SugGroup = New System.Windows.Forms.GroupBox
        Me.cmdRandomStockCountPages = New System.Windows.Forms.Button
        Me.ListBox1 = New System.Windows.Forms.ListBox
        Me.cmdAddDate = New System.Windows.Forms.Button
        Me.cmdAddSubLoc = New System.Windows.Forms.Button
        Me.cmdAddLoc = New System.Windows.Forms.Button
        Me.cmdAddPageNum = New System.Windows.Forms.Button
        Me.cmdAddMakat = New System.Windows.Forms.Button
        Me.cmdAddName = New System.Windows.Forms.Button
        Me.cmdAddBarcode = New System.Windows.Forms.Button
        Me.SubLocation = New System.Windows.Forms.TextBox
        Me.bySubLocation = New System.Windows.Forms.Label
        Me.cmdCalenerTo = New System.Windows.Forms.Button
        Me.DateTo = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtLocation = New System.Windows.Forms.TextBox
        Me.byLocation = New System.Windows.Forms.Label
        Me.PageNum = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.cmdCalenerFrom = New System.Windows.Forms.Button
        Me.DateFrom = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.makat = New System.Windows.Forms.TextBox
        Me.MakatName = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.lbltz = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.ListBox2 = New System.Windows.Forms.ListBox
        Me.cmdOk = New System.Windows.Forms.Button
        Me.commOpen = New System.Windows.Forms.OpenFileDialog
        Me.cmdClose = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.RadioButtonOr = New System.Windows.Forms.RadioButton
        Me.RadioButtonAnd = New System.Windows.Forms.RadioButton
        Me.SugGroup.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'barcode
        '
        Me.barcode.Location = New System.Drawing.Point(442, 25)
        Me.barcode.MaxLength = 30
        Me.barcode.Name = "barcode"
        Me.barcode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.barcode.Size = New System.Drawing.Size(138, 26)
        Me.barcode.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label1.Location = New System.Drawing.Point(158, 16)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(607, 26)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "נתוני ספירה - חיפוש מתקדם"
        '
        'SugGroup
        '
        Me.SugGroup.Controls.Add(Me.cmdRandomStockCountPages)
        Me.SugGroup.Controls.Add(Me.ListBox1)
        Me.SugGroup.Controls.Add(Me.cmdAddDate)
        Me.SugGroup.Controls.Add(Me.cmdAddSubLoc)
        Me.SugGroup.Controls.Add(Me.cmdAddLoc)
        Me.SugGroup.Controls.Add(Me.cmdAddPageNum)
        Me.SugGroup.Controls.Add(Me.cmdAddMakat)
        Me.SugGroup.Controls.Add(Me.cmdAddName)
        Me.SugGroup.Controls.Add(Me.cmdAddBarcode)
        Me.SugGroup.Controls.Add(Me.SubLocation)
        Me.SugGroup.Controls.Add(Me.bySubLocation)
        Me.SugGroup.Controls.Add(Me.cmdCalenerTo)
        Me.SugGroup.Controls.Add(Me.DateTo)
        Me.SugGroup.Controls.Add(Me.Label7)
        Me.SugGroup.Controls.Add(Me.txtLocation)
        Me.SugGroup.Controls.Add(Me.byLocation)
        Me.SugGroup.Controls.Add(Me.PageNum)
        Me.SugGroup.Controls.Add(Me.Label4)
        Me.SugGroup.Controls.Add(Me.cmdCalenerFrom)
        Me.SugGroup.Controls.Add(Me.DateFrom)
        Me.SugGroup.Controls.Add(Me.Label8)
        Me.SugGroup.Controls.Add(Me.makat)
        Me.SugGroup.Controls.Add(Me.barcode)
        Me.SugGroup.Controls.Add(Me.MakatName)
        Me.SugGroup.Controls.Add(Me.Label3)
        Me.SugGroup.Controls.Add(Me.lbltz)
        Me.SugGroup.Controls.Add(Me.Label6)
        Me.SugGroup.Controls.Add(Me.ListBox2)
        Me.SugGroup.Location = New System.Drawing.Point(13, 45)
        Me.SugGroup.Name = "SugGroup"
        Me.SugGroup.Size = New System.Drawing.Size(762, 461)
        Me.SugGroup.TabIndex = 7
        Me.SugGroup.TabStop = False
        '
        'cmdRandomStockCountPages
        '
        Me.cmdRandomStockCountPages.BackColor = System.Drawing.SystemColors.Control
        Me.cmdRandomStockCountPages.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.cmdRandomStockCountPages.Location = New System.Drawing.Point(341, 120)
        Me.cmdRandomStockCountPages.Name = "cmdRandomStockCountPages"
        Me.cmdRandomStockCountPages.Size = New System.Drawing.Size(96, 26)
        Me.cmdRandomStockCountPages.TabIndex = 219
        Me.cmdRandomStockCountPages.Text = "רשימה"
        Me.cmdRandomStockCountPages.UseVisualStyleBackColor = False
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.ItemHeight = 19
        Me.ListBox1.Location = New System.Drawing.Point(18, 293)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(730, 156)
        Me.ListBox1.TabIndex = 216
        '
        'cmdAddDate
        '
        Me.cmdAddDate.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAddDate.Image = Global.StockCountSA.My.Resources.Resources.plus
        Me.cmdAddDate.Location = New System.Drawing.Point(712, 215)
        Me.cmdAddDate.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdAddDate.Name = "cmdAddDate"
        Me.cmdAddDate.Size = New System.Drawing.Size(35, 26)
        Me.cmdAddDate.TabIndex = 214
        Me.cmdAddDate.Text = vbCrLf
        Me.cmdAddDate.UseVisualStyleBackColor = False
        '
        'cmdAddSubLoc
        '
        Me.cmdAddSubLoc.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAddSubLoc.Image = Global.StockCountSA.My.Resources.Resources.plus
        Me.cmdAddSubLoc.Location = New System.Drawing.Point(713, 184)
        Me.cmdAddSubLoc.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdAddSubLoc.Name = "cmdAddSubLoc"
        Me.cmdAddSubLoc.Size = New System.Drawing.Size(35, 26)
        Me.cmdAddSubLoc.TabIndex = 213
        Me.cmdAddSubLoc.Text = vbCrLf
        Me.cmdAddSubLoc.UseVisualStyleBackColor = False
        '
        'cmdAddLoc
        '
        Me.cmdAddLoc.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAddLoc.Image = Global.StockCountSA.My.Resources.Resources.plus
        Me.cmdAddLoc.Location = New System.Drawing.Point(713, 154)
        Me.cmdAddLoc.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdAddLoc.Name = "cmdAddLoc"
        Me.cmdAddLoc.Size = New System.Drawing.Size(35, 26)
        Me.cmdAddLoc.TabIndex = 212
        Me.cmdAddLoc.Text = vbCrLf
        Me.cmdAddLoc.UseVisualStyleBackColor = False
        '
        'cmdAddPageNum
        '
        Me.cmdAddPageNum.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAddPageNum.Image = Global.StockCountSA.My.Resources.Resources.plus
        Me.cmdAddPageNum.Location = New System.Drawing.Point(712, 123)
        Me.cmdAddPageNum.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdAddPageNum.Name = "cmdAddPageNum"
        Me.cmdAddPageNum.Size = New System.Drawing.Size(35, 26)
        Me.cmdAddPageNum.TabIndex = 211
        Me.cmdAddPageNum.Text = vbCrLf
        Me.cmdAddPageNum.UseVisualStyleBackColor = False
        '
        'cmdAddMakat
        '
        Me.cmdAddMakat.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAddMakat.Image = Global.StockCountSA.My.Resources.Resources.plus
        Me.cmdAddMakat.Location = New System.Drawing.Point(712, 89)
        Me.cmdAddMakat.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdAddMakat.Name = "cmdAddMakat"
        Me.cmdAddMakat.Size = New System.Drawing.Size(35, 26)
        Me.cmdAddMakat.TabIndex = 210
        Me.cmdAddMakat.Text = vbCrLf
        Me.cmdAddMakat.UseVisualStyleBackColor = False
        '
        'cmdAddName
        '
        Me.cmdAddName.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAddName.Image = Global.StockCountSA.My.Resources.Resources.plus
        Me.cmdAddName.Location = New System.Drawing.Point(712, 57)
        Me.cmdAddName.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdAddName.Name = "cmdAddName"
        Me.cmdAddName.Size = New System.Drawing.Size(35, 26)
        Me.cmdAddName.TabIndex = 209
        Me.cmdAddName.Text = vbCrLf
        Me.cmdAddName.UseVisualStyleBackColor = False
        '
        'cmdAddBarcode
        '
        Me.cmdAddBarcode.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAddBarcode.Image = Global.StockCountSA.My.Resources.Resources.plus
        Me.cmdAddBarcode.Location = New System.Drawing.Point(713, 25)
        Me.cmdAddBarcode.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdAddBarcode.Name = "cmdAddBarcode"
        Me.cmdAddBarcode.Size = New System.Drawing.Size(35, 26)
        Me.cmdAddBarcode.TabIndex = 208
        Me.cmdAddBarcode.Text = vbCrLf
        Me.cmdAddBarcode.UseVisualStyleBackColor = False
        '
        'SubLocation
        '
        Me.SubLocation.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.SubLocation.Location = New System.Drawing.Point(442, 187)
        Me.SubLocation.MaxLength = 30
        Me.SubLocation.Name = "SubLocation"
        Me.SubLocation.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.SubLocation.Size = New System.Drawing.Size(138, 26)
        Me.SubLocation.TabIndex = 206
        '
        'bySubLocation
        '
        Me.bySubLocation.Location = New System.Drawing.Point(593, 187)
        Me.bySubLocation.Name = "bySubLocation"
        Me.bySubLocation.Size = New System.Drawing.Size(112, 23)
        Me.bySubLocation.TabIndex = 207
        Me.bySubLocation.Text = "משטח שווה"
        Me.bySubLocation.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdCalenerTo
        '
        Me.cmdCalenerTo.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCalenerTo.Image = CType(resources.GetObject("cmdCalenerTo.Image"), System.Drawing.Image)
        Me.cmdCalenerTo.Location = New System.Drawing.Point(171, 220)
        Me.cmdCalenerTo.Name = "cmdCalenerTo"
        Me.cmdCalenerTo.Size = New System.Drawing.Size(30, 25)
        Me.cmdCalenerTo.TabIndex = 7
        Me.cmdCalenerTo.UseVisualStyleBackColor = False
        '
        'DateTo
        '
        Me.DateTo.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.DateTo.Enabled = False
        Me.DateTo.Location = New System.Drawing.Point(207, 219)
        Me.DateTo.MaxLength = 10
        Me.DateTo.Name = "DateTo"
        Me.DateTo.Size = New System.Drawing.Size(141, 26)
        Me.DateTo.TabIndex = 77
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(354, 219)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(38, 23)
        Me.Label7.TabIndex = 75
        Me.Label7.Text = "עד-"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtLocation
        '
        Me.txtLocation.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.txtLocation.Location = New System.Drawing.Point(442, 155)
        Me.txtLocation.MaxLength = 30
        Me.txtLocation.Name = "txtLocation"
        Me.txtLocation.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtLocation.Size = New System.Drawing.Size(138, 26)
        Me.txtLocation.TabIndex = 5
        '
        'byLocation
        '
        Me.byLocation.Location = New System.Drawing.Point(593, 155)
        Me.byLocation.Name = "byLocation"
        Me.byLocation.Size = New System.Drawing.Size(112, 23)
        Me.byLocation.TabIndex = 74
        Me.byLocation.Text = "איתור שווה"
        Me.byLocation.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PageNum
        '
        Me.PageNum.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.PageNum.Location = New System.Drawing.Point(442, 122)
        Me.PageNum.MaxLength = 30
        Me.PageNum.Name = "PageNum"
        Me.PageNum.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.PageNum.Size = New System.Drawing.Size(138, 26)
        Me.PageNum.TabIndex = 4
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(586, 123)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(119, 23)
        Me.Label4.TabIndex = 72
        Me.Label4.Text = "דף ספירה שווה"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdCalenerFrom
        '
        Me.cmdCalenerFrom.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCalenerFrom.Image = CType(resources.GetObject("cmdCalenerFrom.Image"), System.Drawing.Image)
        Me.cmdCalenerFrom.Location = New System.Drawing.Point(403, 219)
        Me.cmdCalenerFrom.Name = "cmdCalenerFrom"
        Me.cmdCalenerFrom.Size = New System.Drawing.Size(30, 25)
        Me.cmdCalenerFrom.TabIndex = 6
        Me.cmdCalenerFrom.UseVisualStyleBackColor = False
        '
        'DateFrom
        '
        Me.DateFrom.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.DateFrom.Enabled = False
        Me.DateFrom.Location = New System.Drawing.Point(439, 218)
        Me.DateFrom.MaxLength = 10
        Me.DateFrom.Name = "DateFrom"
        Me.DateFrom.Size = New System.Drawing.Size(141, 26)
        Me.DateFrom.TabIndex = 70
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(559, 218)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(146, 23)
        Me.Label8.TabIndex = 69
        Me.Label8.Text = "תאריך ספירה  מ-"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'makat
        '
        Me.makat.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.makat.Location = New System.Drawing.Point(442, 90)
        Me.makat.MaxLength = 20
        Me.makat.Name = "makat"
        Me.makat.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.makat.Size = New System.Drawing.Size(138, 26)
        Me.makat.TabIndex = 3
        '
        'MakatName
        '
        Me.MakatName.Location = New System.Drawing.Point(277, 58)
        Me.MakatName.MaxLength = 50
        Me.MakatName.Name = "MakatName"
        Me.MakatName.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.MakatName.Size = New System.Drawing.Size(303, 26)
        Me.MakatName.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(593, 28)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(112, 23)
        Me.Label3.TabIndex = 21
        Me.Label3.Text = "ברקוד שווה"
        '
        'lbltz
        '
        Me.lbltz.Location = New System.Drawing.Point(593, 91)
        Me.lbltz.Name = "lbltz"
        Me.lbltz.Size = New System.Drawing.Size(112, 23)
        Me.lbltz.TabIndex = 26
        Me.lbltz.Text = "מק""ט מכיל"
        Me.lbltz.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(593, 59)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(112, 23)
        Me.Label6.TabIndex = 27
        Me.Label6.Text = "תאור מוצר מכיל"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ListBox2
        '
        Me.ListBox2.FormattingEnabled = True
        Me.ListBox2.ItemHeight = 19
        Me.ListBox2.Location = New System.Drawing.Point(17, 293)
        Me.ListBox2.Name = "ListBox2"
        Me.ListBox2.Size = New System.Drawing.Size(732, 156)
        Me.ListBox2.TabIndex = 217
        Me.ListBox2.Visible = False
        '
        'cmdOk
        '
        Me.cmdOk.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOk.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.cmdOk.Image = CType(resources.GetObject("cmdOk.Image"), System.Drawing.Image)
        Me.cmdOk.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdOk.Location = New System.Drawing.Point(64, 9)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(87, 39)
        Me.cmdOk.TabIndex = 9
        Me.cmdOk.Text = "  חיפוש  "
        Me.cmdOk.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdOk.UseVisualStyleBackColor = False
        '
        'cmdClose
        '
        Me.cmdClose.BackColor = System.Drawing.SystemColors.Control
        Me.cmdClose.Image = CType(resources.GetObject("cmdClose.Image"), System.Drawing.Image)
        Me.cmdClose.Location = New System.Drawing.Point(13, 9)
        Me.cmdClose.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(44, 39)
        Me.cmdClose.TabIndex = 10
        Me.cmdClose.Text = vbCrLf
        Me.cmdClose.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RadioButtonOr)
        Me.GroupBox1.Controls.Add(Me.RadioButtonAnd)
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 2.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(163, 7)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(124, 38)
        Me.GroupBox1.TabIndex = 11
        Me.GroupBox1.TabStop = False
        '
        'RadioButtonOr
        '
        Me.RadioButtonOr.AutoSize = True
        Me.RadioButtonOr.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.RadioButtonOr.Location = New System.Drawing.Point(13, 9)
        Me.RadioButtonOr.Name = "RadioButtonOr"
        Me.RadioButtonOr.Size = New System.Drawing.Size(40, 23)
        Me.RadioButtonOr.TabIndex = 1
        Me.RadioButtonOr.Text = "או"
        Me.RadioButtonOr.UseVisualStyleBackColor = True
        '
        'RadioButtonAnd
        '
        Me.RadioButtonAnd.AutoSize = True
        Me.RadioButtonAnd.Checked = True
        Me.RadioButtonAnd.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.RadioButtonAnd.Location = New System.Drawing.Point(67, 9)
        Me.RadioButtonAnd.Name = "RadioButtonAnd"
        Me.RadioButtonAnd.Size = New System.Drawing.Size(48, 23)
        Me.RadioButtonAnd.TabIndex = 0
        Me.RadioButtonAnd.TabStop = True
        Me.RadioButtonAnd.Text = "וגם"
        Me.RadioButtonAnd.UseVisualStyleBackColor = True
        '
        'frmFindCountAdvance
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 19.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(187, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(778, 518)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.cmdOk)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.SugGroup)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(5)
        Me.Name = "frmFindCountAdvance"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "חיפוש מתקדם"
        Me.SugGroup.ResumeLayout(False)
        Me.SugGroup.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents barcode As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents SugGroup As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents MakatName As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lbltz As System.Windows.Forms.Label
    Public WithEvents commOpen As System.Windows.Forms.OpenFileDialog
    Friend WithEvents makat As System.Windows.Forms.TextBox
    Friend WithEvents cmdOk As System.Windows.Forms.Button
    Friend WithEvents cmdCalenerFrom As System.Windows.Forms.Button
    Friend WithEvents DateFrom As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cmdCalenerTo As System.Windows.Forms.Button
    Friend WithEvents DateTo As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtLocation As System.Windows.Forms.TextBox
    Friend WithEvents byLocation As System.Windows.Forms.Label
    Friend WithEvents PageNum As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents SubLocation As System.Windows.Forms.TextBox
    Friend WithEvents bySubLocation As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButtonOr As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonAnd As System.Windows.Forms.RadioButton
    Friend WithEvents cmdAddDate As System.Windows.Forms.Button
    Friend WithEvents cmdAddSubLoc As System.Windows.Forms.Button
    Friend WithEvents cmdAddLoc As System.Windows.Forms.Button
    Friend WithEvents cmdAddPageNum As System.Windows.Forms.Button
    Friend WithEvents cmdAddMakat As System.Windows.Forms.Button
    Friend WithEvents cmdAddName As System.Windows.Forms.Button
    Friend WithEvents cmdAddBarcode As System.Windows.Forms.Button
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox2 As System.Windows.Forms.ListBox
    Friend WithEvents cmdRandomStockCountPages As System.Windows.Forms.Button
End Class
