' Shows one stock-count record chosen by ID and saves changes to its free-text input, package
' count, package quantity and total quantity. A caller sets the public ID and then calls databind,
' which reads the row from SeeSfira and fills the form's controls. cmdOk_Click checks the three
' numeric boxes, builds an UPDATE on sfira for the same ID, and closes the form once the save
' succeeds. The key handlers make Enter act like Tab, and they filter keystrokes in the numeric
' boxes.
Imports System.Data.OleDb

Public Class frmEditStockCount
    ''' <summary>
    ''' Record key: databind uses it in its query and then reloads it from the row, and cmdOk_Click
    ''' uses it in the UPDATE's WHERE clause.
    ''' </summary>
    Public ID As Long
    Public LocationStr As String
    Public productID As Long

    Private Sub frm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try

        Catch ex As Exception
        End Try

    End Sub

    Public Sub databind()

        Try

            Dim sSQL As String
            sSQL = "SELECT * FROM SeeSfira WHERE id=" & ID

            Dim adpt As New OleDbDataAdapter(sSQL, cnString)
            Dim myds As New DataSet
            adpt.Fill(myds)

            ' If no row matches, a message is shown and the controls keep whatever they held
            ' before.
            If myds.Tables(0).Rows.Count = 0 Then
                CMsgBox("תקלה באיתור רשומה")
                myds.Dispose()
                adpt.Dispose()
                Exit Sub
            End If

            With myds.Tables(0)
                pt.Text = .Rows(0).Item("pt").ToString
                pageNum.Text = .Rows(0).Item("PageNum").ToString
                SDate.Text = Format(.Rows(0).Item("SDate"), "dd/MM/yyyy")
                Stime.Text = Format(.Rows(0).Item("Stime"), "HH:mm:ss")
                ID = CLng(.Rows(0).Item("ID").ToString)
                barcode.Text = .Rows(0).Item("barcode").ToString
                makat.Text = .Rows(0).Item("makat").ToString
                pName.Text = .Rows(0).Item("name").ToString
                EmployeeName.Text = .Rows(0).Item("EmployeeName").ToString

                itur.Text = .Rows(0).Item("itur").ToString
                subitur.Text = .Rows(0).Item("subitur").ToString
                MoreInput.Text = .Rows(0).Item("MoreInput").ToString
                ' Package counts are shown as whole numbers and Qty with three decimals, e.g.
                ' 12.3456 appears as "12.346".
                packages.Text = Format(.Rows(0).Item("packages"), "0")
                packageQty.Text = Format(.Rows(0).Item("packageQty"), "0")
                qty.Text = Format(.Rows(0).Item("Qty"), "0.000")

                ' A weighable value of 1 selects the first label; any other value selects the
                ' second.
                If .Rows(0).Item("weighable") = 1 Then
                    weighable.Text = "כן"
                Else
                    weighable.Text = "לא"
                End If

            End With

            myds.Dispose()
            adpt.Dispose()

        Catch ex As Exception
            CMsgBox("התקלה הבאה אירעה" & vbNewLine & ex.Message)
        End Try

    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click

        Try
            ' The boxes are checked in the order qty, packageQty, packages, and the first empty
            ' one gets focus.
            If qty.Text = "" Then
                CMsgBox("חסר נתון")
                qty.Focus()
                Exit Sub
            ElseIf packageQty.Text = "" Then
                CMsgBox("חסר נתון")
                packageQty.Focus()
                Exit Sub
            ElseIf packages.Text = "" Then
                CMsgBox("חסר נתון")
                packages.Focus()
                Exit Sub

            End If

            If Not (IsNumeric(packages.Text) AndAlso IsNumeric(qty.Text) AndAlso IsNumeric(packageQty.Text)) Then
                CMsgBox("נתון שגוי")
                Exit Sub
            End If

            Dim sSql As String = ""
            ' Single quotes are doubled so the text stays inside its SQL string literal.
            sSql = "UPDATE sfira SET MoreInput='" & Replace(MoreInput.Text, "'", "''") & "'"
            ' CDbl parses with the current culture and ToString writes invariant text, so the SQL
            ' always uses a point, e.g. "3,5" under a comma culture is sent as 3.5.
            sSql += " , packages=" & CDbl(packages.Text).ToString(System.Globalization.CultureInfo.InvariantCulture)
            sSql += " , qty=" & CDbl(qty.Text).ToString(System.Globalization.CultureInfo.InvariantCulture)
            sSql += " , packageQty=" & CDbl(packageQty.Text).ToString(System.Globalization.CultureInfo.InvariantCulture)
            ' The save targets sfira while databind reads SeeSfira; both are matched on ID.
            sSql += " WHERE ID=" & ID

            ' The form closes only when ExecuteData returns True; otherwise it stays open with the
            ' edits.
            If (ExecuteData(sSql, "")) Then
                MyFlashBox("הנתונים נשמרו", 2000)
                Me.Close()
            End If

        Catch ex As Exception
            CMsgBox("התקלה הבאה אירעה" & vbNewLine & ex.Message)
        End Try

    End Sub

    Private Sub text_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles pName.KeyPress, makat.KeyPress, MoreInput.KeyPress, subitur.KeyPress
        ' Enter is marked handled so the box never receives it, and focus moves on as with Tab.
        If Asc(e.KeyChar) = Keys.Return Then
            e.Handled = True
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub numdouble_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles qty.KeyPress, packages.KeyPress, packageQty.KeyPress
        ' Backspace passes through unchanged.
        If Asc(e.KeyChar) = Keys.Back Then
        ElseIf Asc(e.KeyChar) = Keys.Return Then
            SendKeys.Send("{TAB}")
        ElseIf e.KeyChar = "." Then
            ' Any selection is wiped first, so the point starts a fresh value.
            If sender.SelectionLength > 0 Then
                sender.Text = ""
            End If
            If sender.Text = "" Then
                ' On an empty box, "0." is inserted and the caret goes to the end, so typing "."
                ' gives "0.".
                sender.Text = "0."
                e.Handled = True
                sender.SelectionStart = Len(sender.Text) + 1
            End If
            ' This rejects a second point, and it also rejects the key when "0." was just
            ' inserted.
            If InStr(sender.Text, ".") > 0 Then
                e.Handled = True
            End If
        ElseIf Not (IsNumeric(e.KeyChar)) Then
            e.Handled = True
            sender.Focus()
        Else
            If sender.SelectionLength > 0 Then
                sender.Text = ""
            End If

            ' mylocation is the 1-based position of the point, or 0 if there is none; for "12.34"
            ' it is 3, and Mid returns "34".
            Dim mylocation As Integer = InStr(sender.Text, ".")
            If mylocation > 0 Then
                ' Two decimals are the limit only for a digit typed after the point.
                If Len(Mid(sender.Text, mylocation + 1)) >= 2 And sender.SelectionStart >= mylocation Then e.Handled = True
            Else
                ' Without a point, at most six digits are allowed, e.g. "123456" refuses a seventh
                ' digit.
                If Len(sender.Text) >= 6 Then e.Handled = True
            End If

        End If
    End Sub

    Private Sub pName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles pName.GotFocus, packages.GotFocus, MoreInput.GotFocus, makat.GotFocus, subitur.GotFocus
        ' Selecting everything on focus makes the first keystroke replace the old value.
        sender.SelectAll()
    End Sub


    Private Sub frmEditStockCount_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Editing starts in the packages box.
        packages.Focus()
    End Sub
End Class
