<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSendToDropBox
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SugGroup = New System.Windows.Forms.GroupBox()
        Me.RadioButtonEmployees = New System.Windows.Forms.RadioButton()
        Me.RadioWH = New System.Windows.Forms.RadioButton()
        Me.RadioItems = New System.Windows.Forms.RadioButton()
        Me.cmdOk = New System.Windows.Forms.Button()
        Me.commOpen = New System.Windows.Forms.OpenFileDialog()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.SugGroup.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label1.Location = New System.Drawing.Point(247, 59)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(321, 26)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "שליחה למסופון"
        '
        'SugGroup
        '
        Me.SugGroup.Controls.Add(Me.RadioButtonEmployees)
        Me.SugGroup.Controls.Add(Me.RadioWH)
        Me.SugGroup.Controls.Add(Me.RadioItems)
        Me.SugGroup.Location = New System.Drawing.Point(121, 98)
        Me.SugGroup.Name = "SugGroup"
        Me.SugGroup.Size = New System.Drawing.Size(443, 206)
        Me.SugGroup.TabIndex = 7
        Me.SugGroup.TabStop = False
        '
        'RadioButtonEmployees
        '
        Me.RadioButtonEmployees.AutoSize = True
        Me.RadioButtonEmployees.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.RadioButtonEmployees.Location = New System.Drawing.Point(317, 133)
        Me.RadioButtonEmployees.Name = "RadioButtonEmployees"
        Me.RadioButtonEmployees.Size = New System.Drawing.Size(97, 28)
        Me.RadioButtonEmployees.TabIndex = 2
        Me.RadioButtonEmployees.Text = "מפעילים"
        Me.RadioButtonEmployees.UseVisualStyleBackColor = True
        '
        'RadioWH
        '
        Me.RadioWH.AutoSize = True
        Me.RadioWH.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.RadioWH.Location = New System.Drawing.Point(321, 87)
        Me.RadioWH.Name = "RadioWH"
        Me.RadioWH.Size = New System.Drawing.Size(93, 28)
        Me.RadioWH.TabIndex = 1
        Me.RadioWH.Text = "מחסנים"
        Me.RadioWH.UseVisualStyleBackColor = True
        '
        'RadioItems
        '
        Me.RadioItems.AutoSize = True
        Me.RadioItems.Checked = True
        Me.RadioItems.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.RadioItems.Location = New System.Drawing.Point(327, 39)
        Me.RadioItems.Name = "RadioItems"
        Me.RadioItems.Size = New System.Drawing.Size(87, 28)
        Me.RadioItems.TabIndex = 0
        Me.RadioItems.TabStop = True
        Me.RadioItems.Text = "פריטים"
        Me.RadioItems.UseVisualStyleBackColor = True
        '
        'cmdOk
        '
        Me.cmdOk.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOk.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.cmdOk.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdOk.Location = New System.Drawing.Point(247, 338)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(196, 47)
        Me.cmdOk.TabIndex = 9
        Me.cmdOk.Text = "שליחת הקובץ למסופון"
        Me.cmdOk.UseVisualStyleBackColor = False
        '
        'cmdClose
        '
        Me.cmdClose.BackColor = System.Drawing.SystemColors.Control
        Me.cmdClose.Image = My.Resources.Resources.XImage
        Me.cmdClose.Location = New System.Drawing.Point(121, 52)
        Me.cmdClose.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(44, 39)
        Me.cmdClose.TabIndex = 10
        Me.cmdClose.Text = vbCrLf
        Me.cmdClose.UseVisualStyleBackColor = False
        '
        'frmSendToDropBox
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 19.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(187, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(684, 458)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.SugGroup)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmdOk)
        Me.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(5)
        Me.Name = "frmSendToDropBox"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "שליחה למסופון"
        Me.SugGroup.ResumeLayout(False)
        Me.SugGroup.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents SugGroup As System.Windows.Forms.GroupBox
    Public WithEvents commOpen As System.Windows.Forms.OpenFileDialog
    Friend WithEvents cmdOk As System.Windows.Forms.Button
    Friend WithEvents RadioWH As System.Windows.Forms.RadioButton
    Friend WithEvents RadioItems As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonEmployees As System.Windows.Forms.RadioButton
End Class
