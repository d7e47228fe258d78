' Dialog that adds one value to one column of a table, refusing a value that is already there. The
' caller sets tblName, filedName and Isnum before showing the form. Isnum controls which
' keystrokes txtVal accepts and whether the value goes into the SQL quoted or unquoted. On OK, a
' SELECT on that column checks for a duplicate. Only when it returns no rows is an INSERT built
' the same way, after which the form closes.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Friend Class frmAddRecOneF
	Inherits System.Windows.Forms.Form
	
	Public tblName As String
	Public filedName As String
	''' <summary>
	''' Defaults to True, so the dialog works in whole-number mode unless the caller turns it off
	''' before showing the form.
	''' </summary>
	Public Isnum As Boolean = True

    Private Sub cmdOk_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOk.Click
        Try

            If txtVal.Text = "" Then
                CMsgBox("נא להכניס ערך")
                Exit Sub
            End If
            Dim SqlC As String

            If Isnum Then
                ' Numeric mode puts the text into the SQL unquoted, so any non-numeric text is
                ' refused. Keystrokes are filtered, but pasted text such as "12a" can still get
                ' through.
                If Not IsNumeric(txtVal.Text) Then
                    CMsgBox("נתון שגוי")
                    Exit Sub
                End If
                SqlC = "SELECT * FROM " & tblName & "  WHERE " & filedName & "=" & txtVal.Text

            Else
                ' Text mode doubles each single quote, so O'Neil becomes 'O''Neil' inside the SQL
                ' literal.
                SqlC = "SELECT * FROM " & tblName & "  WHERE " & filedName & "='" & Replace(txtVal.Text, "'", "''") & "'"

            End If
            Dim dpStck As New OleDbDataAdapter(SqlC, cnString)

            Dim dsStck As New DataSet
            dpStck.Fill(dsStck)

            ' Any matching row means the value exists, so the form stays open with the text
            ' selected for retyping.
            If (dsStck.Tables(0).Rows.Count > 0) Then
                dsStck.Dispose()
                dpStck.Dispose()

                CMsgBox("כבר קיים")
                txtVal.SelectAll()
                txtVal.Focus()

                Exit Sub
            End If

            dsStck.Dispose()
            dpStck.Dispose()


            If Isnum Then
                SqlC = "INSERT INTO " & tblName & " (" & filedName & ") VALUES (" & txtVal.Text & ")"

            Else
                SqlC = "INSERT INTO " & tblName & " (" & filedName & ") VALUES ('" & Replace(txtVal.Text, "'", "''") & "')"

            End If
            ' Errors from the SELECT or the INSERT land in the Catch below, so the form stays open
            ' after a failure.
            ExecuteData(SqlC, "")


            Me.Close()

        Catch ex As Exception
            CMsgBox("התקלה הבאה אירעה" & vbNewLine & ex.Message)

        End Try
    End Sub
    Private Sub frm_KeyDown(ByVal eventSender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As System.Windows.Forms.Keys = e.KeyCode
        Select Case KeyCode
            Case System.Windows.Forms.Keys.Escape
                Me.Close()

        End Select

    End Sub
	
	''' <summary>
	''' In numeric mode, any printable key (code 32 or above) other than 0-9 is discarded, so minus
	''' signs and decimal points cannot be typed. Backspace (8) is below 32 and passes.
	''' </summary>
	Private Sub txtVal_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtVal.KeyPress
		Dim KeyAscii As Integer = Asc(e.KeyChar)
		If KeyAscii = Keys.Back Then
			'--- backspace
		ElseIf KeyAscii = Keys.Return Then 
			e.Handled = True
			' Enter is swallowed and replaced by Tab, which moves focus to the next control
			' instead of confirming.
			SendKeys.Send("{TAB}")
		End If
		'--- מספרים שלמים
		If Isnum And ((KeyAscii < Asc("0") Or KeyAscii > Asc("9")) And KeyAscii >= Keys.Space) Then e.Handled = True
    End Sub
	
	Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub
End Class
