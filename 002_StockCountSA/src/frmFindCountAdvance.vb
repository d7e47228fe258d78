''' <summary>
''' Builds a search filter for stock-count records from criteria the user adds one at a time. Each
''' add handler appends a readable caption to ListBox1 and a matching SQL condition fragment to
''' ListBox2, so the two lists stay index-aligned, with getdet(1) and getdet(2) as scratch slots for
''' that pair. Pressing Enter in an input box runs the same handler as its add button. On OK the
''' fragments are joined with AND or OR into getdet(0) and y_n is set to "yes" before closing, while
''' Close leaves both untouched.
''' </summary>
Public Class frmFindCountAdvance


    Private Sub frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        barcode.Focus()
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        Dim st As String
        ' ListBox1 and ListBox2 always receive items together, so checking the caption list's
        ' count also guarantees that ListBox2.Items(0) exists below.
        If ListBox1.Items.Count = 0 Then
            CMsgBox("בחר לפחות חתך אחד")
        Else
            ' Every fragment is wrapped in parentheses before joining, so the date range's inner
            ' AND keeps its grouping under OR; for example barcode='12' and PageNum=4 with OR
            ' selected give (barcode='12') OR (PageNum=4).
            st = " and "
            If RadioButtonOr.Checked Then
                st = " OR "
            End If
            getdet(0) = "(" & ListBox2.Items(0).ToString & ")"
            If ListBox2.Items.Count > 1 Then
                For i As Integer = 1 To ListBox2.Items.Count - 1
                    getdet(0) = getdet(0) & st & "(" & ListBox2.Items(i).ToString & ")"
                Next
            End If
            ' y_n is set only on this path, so leaving the form any other way keeps its earlier
            ' value.
            y_n = "yes"
            Me.Close()
        End If
    End Sub
    Private Sub cmdAddBarcode_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAddBarcode.Click
        ' Empty input adds nothing, and single quotes are doubled so the text stays inside the SQL
        ' string literal; barcode is an exact match, unlike name and makat, which match
        ' substrings.
        If barcode.Text = "" Then Exit Sub
        getdet(1) = "לברקוד " & barcode.Text
        getdet(2) = "barcode='" & Replace(barcode.Text, "'", "''") & "'"
        ListBox1.Items.Add(getdet(1))
        ListBox2.Items.Add(getdet(2))
        barcode.Text = ""
    End Sub
    Private Sub barcode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles barcode.KeyPress
        ' Return is character 13, so Enter runs the same add logic as clicking the button.
        If Asc(e.KeyChar) = Keys.Return Then Call cmdAddBarcode_Click(Me, e)
    End Sub

    Private Sub cmdAddName_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAddName.Click
        If MakatName.Text = "" Then Exit Sub
        getdet(1) = "תאור " & MakatName.Text
        ' The name search matches anywhere in the text: input ab becomes Name like '%ab%'.
        getdet(2) = "Name like '%" & Replace(MakatName.Text, "'", "''") & "%'"
        ListBox1.Items.Add(getdet(1))
        ListBox2.Items.Add(getdet(2))
        MakatName.Text = ""
    End Sub
    Private Sub MakatName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MakatName.KeyPress
        If Asc(e.KeyChar) = Keys.Return Then Call cmdAddName_Click(Me, e)
    End Sub

    Private Sub cmdAddMakat_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAddMakat.Click
        If makat.Text = "" Then Exit Sub
        getdet(1) = "מק""ט " & makat.Text
        getdet(2) = "makat like '%" & Replace(makat.Text, "'", "''") & "%'"
        ListBox1.Items.Add(getdet(1))
        ListBox2.Items.Add(getdet(2))
        makat.Text = ""
    End Sub
    Private Sub makat_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles makat.KeyPress
        If Asc(e.KeyChar) = Keys.Return Then Call cmdAddMakat_Click(Me, e)
    End Sub


    Private Sub cmdAddPageNum_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAddPageNum.Click
        If PageNum.Text = "" Then Exit Sub
        ' Like "*[!0-9]*" matches any text containing a non-digit, so only all-digit input reaches
        ' the unquoted PageNum= comparison.
        If PageNum.Text Like "*[!0-9]*" Then Exit Sub
        getdet(1) = "דף " & PageNum.Text
        getdet(2) = "PageNum=" & PageNum.Text
        ListBox1.Items.Add(getdet(1))
        ListBox2.Items.Add(getdet(2))
        PageNum.Text = ""
    End Sub

    Private Sub PageNum_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PageNum.KeyPress
        If Asc(e.KeyChar) = Keys.Return Then
            Call cmdAddPageNum_Click(Me, e)
        End If
        ' Blocks typed non-digit characters but lets control characters below Space, such as
        ' Backspace and Enter, through.
        If (Asc(e.KeyChar) < Asc("0") Or Asc(e.KeyChar) > Asc("9")) And Asc(e.KeyChar) >= Keys.Space Then e.Handled = True
    End Sub

    Private Sub cmdAddLoc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAddLoc.Click
        If txtLocation.Text = "" Then Exit Sub
        getdet(1) = "איתור " & txtLocation.Text
        ' itur and subItur are compared exactly, with quotes doubled as in the other text
        ' criteria.
        getdet(2) = "itur='" & Replace(txtLocation.Text, "'", "''") & "'"
        ListBox1.Items.Add(getdet(1))
        ListBox2.Items.Add(getdet(2))
        txtLocation.Text = ""
    End Sub
    Private Sub txtLocation_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLocation.KeyPress
        If Asc(e.KeyChar) = Keys.Return Then Call cmdAddLoc_Click(Me, e)
    End Sub
    Private Sub cmdAddSub_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAddSubLoc.Click
        If SubLocation.Text = "" Then Exit Sub
        getdet(1) = "משטח " & SubLocation.Text
        getdet(2) = "subItur='" & Replace(SubLocation.Text, "'", "''") & "'"
        ListBox1.Items.Add(getdet(1))
        ListBox2.Items.Add(getdet(2))
        SubLocation.Text = ""
    End Sub
    Private Sub SubLocation_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles SubLocation.KeyPress
        If Asc(e.KeyChar) = Keys.Return Then Call cmdAddSub_Click(Me, e)
    End Sub


    Private Sub cmdAddDate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAddDate.Click
        ' Either bound alone is enough: a missing start falls back to 1990-01-01 and a missing end
        ' to today, and the range spans whole days from 00:00:00 to 23:59:59.
        If DateFrom.Text = "" And DateTo.Text = "" Then Exit Sub
        If DateFrom.Text = "" Then DateFrom.Text = "1990-01-01"
        If DateTo.Text = "" Then DateTo.Text = Format(Today, "yyyy-MM-dd")
        getdet(2) = " (Sdate>='" & DateFrom.Text & " 00:00:00' AND Sdate<='" & DateTo.Text & " 23:59:59')"
        getdet(1) = "לפי תאריך ספירה " & DateFrom.Text & "-" & DateTo.Text
        ListBox1.Items.Add(getdet(1))
        ListBox2.Items.Add(getdet(2))
        ' Both boxes are cleared so the next range starts blank instead of reusing these bounds.
        DateFrom.Text = ""
        DateTo.Text = ""
    End Sub

    Private Sub cmdCalenerFrom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCalenerFrom.Click
        Dim d As Date = Today
        ' d starts at today, and the box changes only when GetDate returns True, with the picked
        ' date written in the yyyy-MM-dd form the date-range condition uses.
        If frmCalendar.GetDate(d) Then DateFrom.Text = Format(d, "yyyy-MM-dd")
    End Sub
    Private Sub cmdCalenerTo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCalenerTo.Click
        Dim d As Date = Today
        If frmCalendar.GetDate(d) Then DateTo.Text = Format(d, "yyyy-MM-dd")
    End Sub
End Class
