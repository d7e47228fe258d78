' Lists one column of a database table in a grid and lets the user add a value, edit one, or pick
' one. The constructor stores the table, column, sort column and length limit, and subrefresh must
' run before the grid shows anything. The add and edit handlers call subrefresh again after their
' dialogs close. GridAction decides what a double-click does: EditRec opens an editor on the cell,
' while GetRec puts the value in the shared getdet(0) and y_n and closes with DialogResult.Yes.
Imports System.Data.OleDb
Imports Newtonsoft.Json
Friend Class frmGridOneF
    Inherits System.Windows.Forms.Form
    Public tblName As String
    Public filedName As String
    Public maxLen As Integer
    Public SortfiledName As String
    ''' <summary>
    ''' An empty string makes subrefresh build the default query; a caller may set it first to load
    ''' different rows.
    ''' </summary>
    Public sql As String = ""
    Public Isnum As Boolean = True
    Public GridAction As Share_Module.CellDoubleClickAction
    ''' <summary>
    ''' len becomes the input limit in the add dialog; head is both the heading label and the window
    ''' caption.
    ''' </summary>
    Sub New(ByVal len As Integer, ByVal tbl As String, ByVal filed As String, ByVal head As String, ByVal sortf As String)
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        maxLen = len
        tblName = tbl
        filedName = filed
        SortfiledName = sortf
        lblHead.Text = head
        Me.Text = lblHead.Text
    End Sub
    Private Sub cmdUp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdUp.Click
        Me.Close()
    End Sub
    Private Sub frm_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As System.Windows.Forms.Keys = eventArgs.KeyCode
        If KeyCode = System.Windows.Forms.Keys.Escape Then
            Me.Close()
        End If
    End Sub
    Sub subrefresh()
        Try
            If sql = "" Then
                ' The default is stored back into sql, so later refreshes reuse it even if tblName
                ' or SortfiledName change.
                sql = "SELECT * FROM " + tblName + " ORDER BY " + SortfiledName
            End If
            Dim da As New OleDbDataAdapter(sql, cnString)
            Dim ds As New DataSet

            da.Fill(ds)
            Dim dt As DataTable = ds.Tables(0)
            Dim bs As New BindingSource()
            bs.DataSource = dt
            BindingNavigator1.BindingSource = bs
            ' With generation off, only the designer column COL1 appears, bound to filedName,
            ' whatever else SELECT * returns.
            DataGridView1.AutoGenerateColumns = False
            DataGridView1.DataSource = bs
            DataGridView1.Columns("COL1").DataPropertyName = filedName
        Catch ex As Exception
            ' A failed load leaves the grid with its previous binding.
            CMsgBox("התקלה הבאה אירעה" & vbCrLf & ex.Message)
        End Try
    End Sub
    Private Sub frm_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        e.Handled = True
    End Sub
    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        Try
            Dim addrec = New frmAddRecOneF
            addrec.Isnum = Isnum
            addrec.tblName = tblName
            addrec.filedName = filedName
            addrec.txtVal.MaxLength = maxLen
            addrec.ShowDialog()
            addrec.Dispose()
            ' Reloads after the dialog closes, so a newly added value appears.
            subrefresh()
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            CMsgBox("התקלה הבאה אירעה" & vbCrLf & ex.Message)
        End Try
    End Sub
    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        Try
            ' A double-click on a column header (row -1) chooses no row.
            If e.RowIndex < 0 Then Exit Sub
            If GridAction = Share_Module.CellDoubleClickAction.EditRec Then
                Dim edt = New frmEditRec
                edt.IsnumNUM = Isnum
                edt.isNumName = Isnum
                edt.tblName = tblName
                edt.filedName = filedName
                edt.WHEREFiledName = filedName
                ' CurrentRow is the clicked row, since a double-click selects it first; the editor
                ' gets the old value both as orgStr and as its starting text.
                edt.orgStr = CStr(DataGridView1.CurrentRow.Cells("COL1").Value)
                edt.txtVal.Text = CStr(DataGridView1.CurrentRow.Cells("COL1").Value)
                edt.ShowDialog()
                edt.Dispose()
                subrefresh()
            ElseIf GridAction = Share_Module.CellDoubleClickAction.GetRec Then
                ' Results go through the shared y_n and getdet(0).
                y_n = "yes"
                getdet(0) = CStr(DataGridView1.CurrentRow.Cells("COL1").Value)
                Me.DialogResult = System.Windows.Forms.DialogResult.Yes
                Me.Close()
            ElseIf GridAction = Share_Module.CellDoubleClickAction.Other Then
            End If
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            CMsgBox("התקלה הבאה אירעה" & vbCrLf & ex.Message)
        End Try
    End Sub
End Class
