' Shows two columns of one table in a grid, loaded through OLE DB, and lets the user add, edit,
' pick or filter rows. The caller sets the public fields after construction and then calls
' subrefresh. That method builds a default query from tblName and SortfiledName when sql is empty
' and binds the result to the grid through a BindingSource shared with the navigator. Adding and
' editing open child dialogs and reload the grid afterwards. Picking a row and the special add
' path instead close with DialogResult.Yes and report through the shared y_n and getdet values,
' while cmdUp and Escape clear y_n and return No.
Imports System.Data.OleDb
Friend Class frmGridTwoF
	Inherits System.Windows.Forms.Form
	
	Public tblName As String
    Public filedNum As String
	Public filedName As String
	Public maxLen As Integer
	Public SortfiledName As String
    Public sql As String = ""
    ''' <summary>
    ''' When True the one-field add dialog is used, so only the name column is entered; otherwise
    ''' the two-field dialog asks for the key too.
    ''' </summary>
    Public AutoNum As Boolean = True
    ''' <summary>
    ''' The value -1 means unset, in which case the key box of the two-field add dialog gets a limit
    ''' of 10 characters.
    ''' </summary>
    Public maxlenF1 As Integer = -1
    Public Isnum As Boolean = True
    ''' <summary>
    ''' EditRec opens an edit dialog on double-click, GetRec returns the row to the caller, and
    ''' Other does nothing.
    ''' </summary>
    Public GridAction As CellDoubleClickAction
    Public FrmCnString As String = "" 'עשוי להיות ריק
    ''' <summary>
    ''' Takes precedence over AutoNum and lets the caller perform the add after the form closes with
    ''' y_n set to "add".
    ''' </summary>
    Public SpecialAdd As Boolean = False


	Public Sub New(ByVal len As Integer, ByVal tbl As String, ByVal filed0 As String, ByVal filedA As String, ByVal head As String, ByVal sortf As String)
		MyBase.New()
		InitializeComponent()
		maxLen = len
		tblName = tbl
		filedName = filedA
        filedNum = filed0
		SortfiledName = sortf
		Label1.Text = head
        Me.Text = Label1.Text
    End Sub

    Private Sub cmdUp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdUp.Click
        y_n = ""
        Me.DialogResult = Windows.Forms.DialogResult.No
        Me.Close()
    End Sub
	
	Private Sub frm_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
		Select Case eventArgs.KeyCode
			Case System.Windows.Forms.Keys.Escape
                y_n = ""
                Me.DialogResult = Windows.Forms.DialogResult.No
                Me.Close()
		End Select
		
	End Sub

    Public Sub subrefresh()

        ' Nothing is loaded while ReportRun is set.
        If ReportRun Then Exit Sub

        Try
            ' The fallback is stored, so later refreshes and the edit dialog use the same
            ' connection string.
            If FrmCnString = "" Then FrmCnString = cnString
            ' The query is built once and then kept; assigning sql before the first refresh
            ' replaces it, ordering included.
            If sql = "" Then
                sql = "SELECT * FROM " & tblName & " ORDER BY " & SortfiledName
            End If
            Dim adp As New OleDbDataAdapter(sql, FrmCnString)
            Dim ds As New System.Data.DataSet
            adp.Fill(ds)

            Dim tbl As DataTable = ds.Tables(0)

            ' A new BindingSource is made on each refresh, so a filter set by cmdFilter is dropped
            ' when the grid reloads.
            Dim bindingSource1 As New BindingSource()
            bindingSource1.DataSource = tbl
            BindingNavigator1.BindingSource = bindingSource1
            ' Only the designer columns COL1 and COL2 are shown, bound by name to the key and name
            ' fields; any other query columns stay hidden.
            DataGridView1.AutoGenerateColumns = False
            DataGridView1.Columns.Item("COL1").DataPropertyName = filedNum
            DataGridView1.Columns.Item("COL2").DataPropertyName = filedName
            DataGridView1.DataSource = bindingSource1
        Catch ex As System.Exception
            CMsgBox("התקלה הבאה אירעה" & vbCrLf & ex.Message)
        End Try
    End Sub

	Private Sub frm_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        e.Handled = True
    End Sub

    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        Try
            If SpecialAdd Then
                y_n = "add"
                DialogResult = Windows.Forms.DialogResult.Yes
                Me.Close()
            ElseIf AutoNum Then
                Dim addrec As New frmAddRecOneF
                addrec.tblName = tblName
                addrec.txtVal.MaxLength = maxLen
                addrec.filedName = filedName
                addrec.ShowDialog()
                addrec.Dispose()
                ' The grid reloads after the dialog closes, whether or not a row was added.
                Call subrefresh()
            Else
                Dim addrec As New frmAddRecTwoF
                addrec.Isnum = Isnum
                addrec.tblName = tblName
                addrec.filed1 = filedNum
                addrec.filed2 = filedName
                ' The add dialog reuses the grid's column headers as its field labels.
                addrec.l1.Text = DataGridView1.Columns.Item("COL1").HeaderText
                addrec.l2.Text = DataGridView1.Columns.Item("COL2").HeaderText

                addrec.f2.MaxLength = maxLen
                If maxlenF1 = -1 Then
                    addrec.f1.MaxLength = 10
                Else
                    addrec.f1.MaxLength = maxlenF1
                End If
                addrec.ShowDialog()
                addrec.Dispose()
                Call subrefresh()
            End If
        Catch ex As System.Exception
            Me.Cursor = Cursors.Default
            CMsgBox("התקלה הבאה אירעה" & vbCrLf & ex.Message)
        End Try

    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        Try
            ' A double-click on a column header (row -1) chooses no row.
            If e.RowIndex < 0 Then Exit Sub
            If GridAction = CellDoubleClickAction.EditRec Then
                Dim edt As New frmEditRec
                edt.FrmCnString = FrmCnString
                edt.isNumName = Isnum
                edt.tblName = tblName
                edt.txtVal.MaxLength = maxLen
                edt.filedName = filedName
                ' After a refresh COL1 is bound to filedNum, so the key field for the update comes
                ' from there, and orgStr holds the row's original key.
                edt.WHEREFiledName = DataGridView1.Columns.Item("COL1").DataPropertyName
                ' CurrentRow has already moved to the double-clicked row; a null cell makes CStr
                ' throw, and that error is shown by the handler below.
                edt.orgStr = CStr(DataGridView1.CurrentRow.Cells("COL1").Value)
                edt.txtVal.Text = CStr(DataGridView1.CurrentRow.Cells("COL2").Value)
                edt.ShowDialog()
                edt.Dispose()
                subrefresh()
            ElseIf GridAction = CellDoubleClickAction.GetRec Then
                y_n = "get"
                ' Index 0 holds the key and index 1 the name, and the caller reads both after
                ' receiving Yes.
                getdet(0) = CStr(DataGridView1.CurrentRow.Cells("COL1").Value)
                getdet(1) = CStr(DataGridView1.CurrentRow.Cells("COL2").Value)
                DialogResult = Windows.Forms.DialogResult.Yes
                Me.Close()
            ElseIf GridAction = CellDoubleClickAction.Other Then

            End If
        Catch ex As System.Exception
            Me.Cursor = Cursors.Default
            CMsgBox("התקלה הבאה אירעה" & vbCrLf & ex.Message)
        End Try


    End Sub

    Private Sub cmdFilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFilter.Click
        Try
            y_n = ""

            Dim frminputbox As New frmInputBox
            frminputbox.Label1.Text = vbCrLf & "תאור מכיל"
            frminputbox.TextNum = False
            frminputbox.Text1.MaxLength = 50
            If frminputbox.ShowDialog() = Windows.Forms.DialogResult.Yes Then
                Dim expression As String
                ' Doubling single quotes keeps the typed text inside the literal, so for a field
                ' Desc and the input O'Neil the filter becomes Desc like '%O''Neil%'.
                expression = filedName & " like '%" & Replace(y_n, "'", "''") & "%'"
                ' The filter runs in memory on the bound table and does not query the database
                ' again.
                BindingNavigator1.BindingSource.Filter = expression
            End If
            frminputbox.Dispose()

        Catch ex As System.Exception
            Me.Cursor = Cursors.Default
            CMsgBox("התקלה הבאה אירעה" & vbCrLf & ex.Message)
        End Try
    End Sub
End Class
