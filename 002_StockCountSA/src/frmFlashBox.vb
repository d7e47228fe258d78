''' <summary>
''' A short message that closes itself: the caller sets Label2 (and lblCounter), the interval and
''' enables Timer1 before ShowDialog (MyFlashBox, MyFlashBox1).
''' </summary>
Public Class frmFlashBox
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False
        Me.Close()
    End Sub
End Class
