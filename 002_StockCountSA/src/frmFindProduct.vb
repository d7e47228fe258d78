''' <summary>
''' Collects one product search criterion and passes it out through the shared getdet array and y_n
''' flag. On OK, the first non-empty box, checked in the order barcode, name, makat, becomes a SQL
''' condition in getdet(0) and a text label in getdet(1); y_n is then set to "yes" and the form
''' closes. Pressing Enter in a box clears the other two first, so that box's text is used.
''' </summary>
Public Class frmFindProduct
    Private Sub frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        pName.Focus()
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        ' If all three boxes are empty, Exit Sub leaves getdet(0) and y_n untouched and the form
        ' open.
        getdet(1) = ""
        If barcode.Text <> "" Then
            getdet(1) = "ברקוד " & barcode.Text
            ' Doubling quotes keeps input inside the literal, so O'Neil becomes 'O''Neil'.
            getdet(0) = "barcode='" & Replace(barcode.Text, "'", "''") & "'"
        ElseIf pName.Text <> "" Then
            getdet(1) = "חתך שם"
            ' The % on both sides matches the text anywhere in the field.
            getdet(0) = "Name like '%" & Replace(pName.Text, "'", "''") & "%'"
        ElseIf makat.Text <> "" Then
            getdet(1) = "חתך מקט"
            getdet(0) = "makat like '%" & Replace(makat.Text, "'", "''") & "%'"
        Else
            Exit Sub
        End If

        y_n = "yes"
        Me.Close()
    End Sub

    Private Sub Barcode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles barcode.KeyPress
        If Asc(e.KeyChar) = Keys.Return Then
            e.Handled = True
            pName.Text = ""
            makat.Text = ""
            cmdOk_Click(Me, e)
        End If
        ' Blocks printable non-digits; control keys below Space, such as Backspace, still pass.
        If (Asc(e.KeyChar) < Asc("0") Or Asc(e.KeyChar) > Asc("9")) And Asc(e.KeyChar) >= Keys.Space Then
            e.Handled = True
        End If
    End Sub

    Private Sub pName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles pName.KeyPress
        If Asc(e.KeyChar) = Keys.Return Then
            e.Handled = True
            barcode.Text = ""
            makat.Text = ""
            cmdOk_Click(Me, e)
        End If
    End Sub

    Private Sub makat_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles makat.KeyPress
        If Asc(e.KeyChar) = Keys.Return Then
            e.Handled = True
            barcode.Text = ""
            pName.Text = ""
            cmdOk_Click(Me, e)
        End If
    End Sub
End Class
