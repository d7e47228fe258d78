Imports System.Data.OleDb
Friend Class frmStockCount
    ''' <summary>
    ''' Decides what a double-click on a data row does: GetRec hands the row back to the caller and
    ''' closes the form, EditRec and SeeRec open the record and then reload the grid, and any other
    ''' value does nothing.
    ''' </summary>
    Public GridAction As CellDoubleClickAction = CellDoubleClickAction.SeeRec
    ''' <summary>
    ''' Holds the query of the last DataBind call and is cleared when a bind fails; while it is
    ''' empty, Frm_Activated does not reload.
    ''' </summary>
    Dim lastSqlStr As String
    ''' <summary>
    ''' Heading text that refresh and filtering put back into l1 before adding any filter suffix.
    ''' </summary>
    Public OrgLblHead As String
    Public lastlblHead As String

    Public tabCtrl As TabControl
    Public tabPag As TabPage
    Public ParentTabPage As TabPage
    Public MdiParentState As Boolean

    ''' <summary>
    ''' Running total filled by sumQtyPrice and shown in lblSumQty.
    ''' </summary>
    Private sumQty As Double = 0

    Public PageNumFilter As String

    ''' <summary>
    ''' Does anything only in MDI mode: it disposes this form's tab page, hides the tab control once
    ''' no tabs remain, and selects the parent page on MainForm.
    ''' </summary>
    Public Sub tabPagDispose()
        If MdiParentState Then
            tabPag.Dispose()
            If tabCtrl.HasChildren = False Then tabCtrl.Visible = False
            MainForm.TabControl1.SelectedTab = ParentTabPage
        End If
    End Sub

#Region "Form Active close load"
    ''' <summary>
    ''' Each activation brings this form's tab forward and, once a query has been bound, reloads
    ''' through cmdRefresh_Click, so changes made elsewhere show on return.
    ''' </summary>
    Private Sub Frm_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        If MdiParentState Then
            tabCtrl.SelectedTab = tabPag
            If tabCtrl.Visible = False Then tabCtrl.Visible = True
        End If
        If lastSqlStr <> "" Then cmdRefresh_Click(Me, e)
    End Sub
    Private Sub Frm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If MdiParentState Then
            ' The form is hidden and its tab page removed, and the close still goes ahead because
            ' Cancel is never set.
            Me.Hide()
            tabPagDispose()
        End If
    End Sub

	Private Sub frm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape : Me.Close()
            Case Else
        End Select
        If e.KeyCode = Keys.Space Then
            e.Handled = True
        End If
	End Sub
	Private Sub Frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If MdiParentState Then Me.MdiParent = MainForm
        ' Switches keyboard input to the Hebrew culture each time the form loads.
        InputLanguage.CurrentInputLanguage = InputLanguage.FromCulture(New Globalization.CultureInfo("he"))
    End Sub
#End Region
#Region "Data Binding"
    ''' <summary>
    ''' Fills a DataSet from the query over OleDb and binds its first table through a new
    ''' BindingSource shared by the grid and the navigator; because the BindingSource is new, any
    ''' earlier filter is dropped, which is why callers save and reapply it.
    ''' </summary>
    Sub DataBind(ByVal str As String)
        Try
            ' The wait panel is shown and the form repainted before the blocking Fill, so it is
            ' visible while the query runs.
            PanelWait.Visible = True
            DataGridView1.Visible = False
            Me.Refresh()

            lastSqlStr = str

            Dim da As New OleDbDataAdapter(str, cnString)
            Dim ds As New DataSet
            da.Fill(ds)
            Dim dt As DataTable = ds.Tables(0)

            Dim bs As New BindingSource
            bs.DataSource = dt
            BindingNavigator1.BindingSource = bs

            ' With auto-generation off, only columns already defined on the grid are shown.
            DataGridView1.AutoGenerateColumns = False
            DataGridView1.DataSource = bs
            PanelWait.Visible = False
            DataGridView1.Visible = True
            sumQtyPrice()
            lblSumQty.Text = "סה""כ משקל " & Format(sumQty, "#,#0.00")
        Catch ex As Exception
            ' Clearing the stored query stops later activations from rerunning a query that
            ' failed.
            lastSqlStr = ""
            PanelWait.Visible = False
            DataGridView1.Visible = True
            Me.Cursor = Cursors.Default
            CMsgBox("התקלה הבאה אירעה" + vbCrLf + ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Adds up the Qty cell of every grid row and skips DBNull; with a filter active, only the
    ''' filtered rows count, e.g. Qty 2.5, null and 4 gives 6.5. Any error, such as a missing Qty
    ''' column, leaves the total at whatever was reached.
    ''' </summary>
    Sub sumQtyPrice()
        Try
            sumQty = 0
            For i As Integer = 0 To DataGridView1.RowCount - 1
                If Not IsDBNull(DataGridView1.Rows.Item(i).Cells("Qty").Value) Then sumQty = sumQty + DataGridView1.Rows.Item(i).Cells("Qty").Value
            Next
        Catch ex As Exception
        End Try
    End Sub
#End Region


    Private Sub cmdClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Handles a double-click on a grid row according to GridAction.
    ''' </summary>
    Public Sub DataGridView_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        Try
            ' A double-click on a column header (row -1) chooses no row.
            If e.RowIndex < 0 Then Exit Sub
            If GridAction = CellDoubleClickAction.GetRec Then
                ' The ID and barcode are placed in getdet slots 0 and 1 for the caller to read
                ' after DialogResult Yes.
                getdet(0) = DataGridView1.CurrentRow.Cells("ID").Value
                getdet(1) = DataGridView1.CurrentRow.Cells("barcode").Value
                Me.DialogResult = Windows.Forms.DialogResult.Yes
                Me.Close()
            ElseIf GridAction = CellDoubleClickAction.EditRec Or GridAction = CellDoubleClickAction.SeeRec Then
                ' The ID goes through text to Long, and the grid is reloaded after SeeCount
                ' returns.
                SeeCount(CLng(DataGridView1.CurrentRow.Cells("ID").Value.ToString), "")
                cmdRefresh_Click(Me, e)
            Else

            End If
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            CMsgBox("התקלה הבאה אירעה" + vbCrLf + ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Reruns the last query while keeping the BindingSource filter, the sort column and direction,
    ''' and the current row position.
    ''' </summary>
    Private Sub cmdRefresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdRefresh.Click
        Try
            ' An empty grid has no current row or sort to keep, so only the filter is restored.
            If DataGridView1.Rows.Count = 0 Then
                Dim tmpBs As String = BindingNavigator1.BindingSource.Filter
                DataBind(lastSqlStr)
                If tmpBs <> "" Then
                    BindingNavigator1.BindingSource.Filter = tmpBs
                End If
                l1.Text = OrgLblHead
            Else
                Dim crrRowIndex As Long = DataGridView1.CurrentRow.Index
                Dim Column As DataGridViewColumn = DataGridView1.SortedColumn
                Dim SortOrder As System.ComponentModel.ListSortDirection
                Dim columnIndex As Integer
                ' An unsorted grid falls back to column 1, ascending.
                If Column Is Nothing Then
                    columnIndex = 1
                    SortOrder = System.ComponentModel.ListSortDirection.Ascending
                Else
                    columnIndex = DataGridView1.SortedColumn.Index
                    SortOrder = DataGridView1.SortOrder
                End If

                ' The filter is read before DataBind replaces the BindingSource that holds it.
                Dim tmpBs As String = BindingNavigator1.BindingSource.Filter
                DataBind(lastSqlStr)
                If tmpBs <> "" Then
                    BindingNavigator1.BindingSource.Filter = tmpBs
                End If
                l1.Text = OrgLblHead
                If SortOrder = Windows.Forms.SortOrder.Descending Then
                    DataGridView1.Sort(DataGridView1.Columns(columnIndex), System.ComponentModel.ListSortDirection.Descending)
                Else
                    DataGridView1.Sort(DataGridView1.Columns(columnIndex), System.ComponentModel.ListSortDirection.Ascending)
                End If
                ' If the cursor was on row 7 and the reload returns 5 rows, the check fails and
                ' the current cell stays where binding put it.
                If crrRowIndex < DataGridView1.Rows.Count Then DataGridView1.CurrentCell = DataGridView1.Rows(crrRowIndex).Cells(1)
            End If
            sumQtyPrice()
            lblSumQty.Text = "סה""כ כמות " & Format(sumQty, "#,#0.00")
        Catch ex As Exception
            ' Errors here only reset the cursor and show no message.
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' y_n is cleared before the dialog, so only a "yes" set during it applies; getdet(0) then
    ''' becomes the BindingSource filter expression and getdet(1) the heading suffix, with a fixed
    ''' suffix when it is empty.
    ''' </summary>
    Public Sub cmdFilter_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdFilter.Click
        Try
            Dim myfrm As New frmFindProduct
            y_n = "" : myfrm.ShowDialog()
            myfrm.Dispose()
            If y_n = "yes" Then
                BindingNavigator1.BindingSource.Filter = getdet(0)
                If getdet(1) = "" Then l1.Text = OrgLblHead & " - חתך" Else l1.Text = OrgLblHead & " - " & getdet(1)
                ' Totals are recomputed because the filter changes which rows are visible.
                sumQtyPrice()
                lblSumQty.Text = "סה""כ כמות " & Format(sumQty, "#,#0.00")
            End If
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            CMsgBox("התקלה הבאה אירעה" + vbCrLf + ex.Message)
        End Try
    End Sub

    Private Sub cmdXLS_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdXLS.Click
        ' The form is disabled for the length of the export so it takes no input.
        Me.Enabled = False
        WriteXls(DataGridView1, Me, False, False, 0, "data", My.Application.Info.DirectoryPath, "H", "J")
        Me.Enabled = True
    End Sub

    Private Sub cmdFilterAdvanced_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFilterAdvanced.Click
        Try
            ' This form closes first; on "yes", a new stock count form opens with getdet(0)
            ' appended as the WHERE clause of the SeeSfira query.
            Me.Close()
            Dim myfrm As New frmFindCountAdvance
            y_n = "" : myfrm.ShowDialog()
            myfrm.Dispose()
            If y_n = "yes" Then
                SeeStockCountFrm("SELECT * FROM SeeSfira WHERE " & getdet(0), "ספירת מלאי - חתך", False, "")
            End If

        Catch ex As Exception
            CMsgBox("התקלה הבאה אירעה" + vbCrLf + ex.Message)
        End Try
    End Sub

End Class
