Imports System.Data.OleDb
''' <summary>
''' Changes one value: txtVal goes into column filedName of the row of tblName whose WHEREFiledName
''' equals orgStr. isNumName and IsnumNUM say whether the new value and the key are numbers. An
''' empty FrmCnString means cnString.
''' </summary>
Friend Class frmEditRec
    Public IsnumNUM As Boolean
    Public isNumName As Boolean = True
    Public tblName As String
    Public filedName As String
    Public WHEREFiledName As String
    Public orgStr As String
    Public FrmCnString As String = ""

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        Try
            If txtVal.Text = "" Then
                CMsgBox("נא להכניס ערך")
                Exit Sub
            End If
            If isNumName And Not IsNumeric(txtVal.Text) Then txtVal.Text = "0"
            If FrmCnString = "" Then FrmCnString = cnString
            Using cn As New OleDbConnection(FrmCnString)
                cn.Open()
                Dim cmd As New OleDbCommand("UPDATE " & tblName & " SET " & filedName & "=? WHERE " & WHEREFiledName & "=?", cn)
                cmd.Parameters.AddWithValue("?", If(isNumName, CObj(CDbl(txtVal.Text)), txtVal.Text))
                cmd.Parameters.AddWithValue("?", If(IsnumNUM And IsNumeric(orgStr), CObj(CDbl(orgStr)), orgStr))
                cmd.ExecuteNonQuery()
            End Using
            Me.Close()
        Catch ex As Exception
            CMsgBox("התקלה הבאה אירעה" & vbNewLine & ex.Message)
        End Try
    End Sub

    Private Sub txtVal_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtVal.KeyPress
        If isNumName And (Asc(e.KeyChar) < Asc("0") Or Asc(e.KeyChar) > Asc("9")) And Asc(e.KeyChar) >= Keys.Space Then e.Handled = True
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub frm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub
End Class
