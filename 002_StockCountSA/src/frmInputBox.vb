''' <summary>
''' Asks for one value. OK gives the typed text back in y_n with DialogResult Yes; cancel leaves y_n
''' as the caller set it. With TextNum only digits can be typed.
''' </summary>
Public Class frmInputBox
    Public TextNum As Boolean = False

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        y_n = Text1.Text
        Me.DialogResult = Windows.Forms.DialogResult.Yes
        Me.Close()
    End Sub

    Private Sub Text1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Text1.KeyPress
        If TextNum And (Asc(e.KeyChar) < Asc("0") Or Asc(e.KeyChar) > Asc("9")) And Asc(e.KeyChar) >= Keys.Space Then e.Handled = True
    End Sub
End Class
