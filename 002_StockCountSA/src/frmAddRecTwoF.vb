' Dialog that adds a row with two column values, refusing the row when the first value already
' exists in the table. The caller sets tblName, filed1 and filed2 before showing the form. On OK,
' a quoted SELECT on filed1 checks for a duplicate. If there is none, the table is loaded into a
' DataSet, a command builder supplies the INSERT, and the adapter saves the new row. Enter moves
' focus from f1 to f2, then from f2 to the OK button.
Imports System.Data.OleDb
Imports VB = Microsoft.VisualBasic

Public Class frmAddRecTwoF

    Public tblName As String
    Public filed1 As String
    Public filed2 As String
    Public Isnum As Boolean = True


    Private Sub frm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try


        Catch ex As Exception
        End Try
    End Sub

    Private Sub frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        f1.Focus()
    End Sub


    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) 
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        ' Only f1 is required; an empty f2 is stored as an empty string.
        If f1.Text = "" Then
            CMsgBox("חסר נתון")
            f1.Focus()
            Exit Sub
        End If

        '======
        Try

            ' filed1 is always compared as quoted text, with single quotes doubled, whatever Isnum
            ' holds.
            Dim daFind As New OleDbDataAdapter("SELECT * FROM " & tblName & " WHERE " & filed1 & "='" & Replace(f1.Text, "'", "''") & "'", cnString)
            Dim dsFind As New DataSet

            daFind.Fill(dsFind)
            If (dsFind.Tables(0).Rows.Count = 0) Then
                dsFind.Dispose()
                daFind.Dispose()
            Else
                CMsgBox("רשומה כבר קיימת")
                dsFind.Dispose()
                daFind.Dispose()
                f1.SelectAll()
                f1.Focus()

                Exit Sub
            End If
        Catch ex As Exception
            ' Resets the cursor and returns without inserting when the duplicate check fails.
            Me.Cursor = System.Windows.Forms.Cursors.Default

            CMsgBox("התקלה הבאה אירעה" & vbNewLine & ex.Message)

            Exit Sub
        End Try
        '==================================
        Dim cn As New OleDbConnection
        Dim ds As New DataSet

        cn.ConnectionString = cnString
        Try
            cn.Open()

            ' Filling the table gives the DataTable its columns, which NewRow and the command
            ' builder rely on.
            Dim strSQL As String = "SELECT * FROM " & tblName
            Dim da As New OleDbDataAdapter(strSQL, cn)

            da.Fill(ds, tblName)
            ' The builder attaches to da and generates the InsertCommand that da.Update uses, so
            ' it must be created before Update runs.
            Dim cb As New OleDbCommandBuilder(da)

            Dim nr As DataRow = ds.Tables(tblName).NewRow

            nr.Item(filed1) = f1.Text
            nr.Item(filed2) = f2.Text

            ds.Tables(tblName).Rows.Add(nr)
            ' Only the added row is pending, so Update sends a single INSERT. The loaded rows are
            ' unchanged and send nothing.
            da.Update(ds, tblName)
        Catch ex As Exception
            CMsgBox("התקלה הבאה אירעה" & vbNewLine & ex.Message)
            Exit Sub
        Finally
            ' Runs on success and also after the Catch's Exit Sub, so the connection is closed on
            ' both paths.
            cn.Close()
        End Try

        ' The save and close steps are reached only after both Try blocks succeed.
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        MyFlashBox("הנתונים נשמרו", 2000)
        Me.Cursor = System.Windows.Forms.Cursors.Default

        Me.Close()

    End Sub

    ''' <summary>
    ''' Setting Handled stops the Enter key from reaching the text box after focus moves to f2.
    ''' </summary>
    Private Sub f1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles f1.KeyPress
        Dim KeyAscii As Integer = VB.Asc(e.KeyChar)
        If KeyAscii = Keys.Return Then
            f2.Focus()
            e.Handled = True
        End If
    End Sub

    Private Sub f2_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles f2.KeyPress
        Dim KeyAscii As Integer = VB.Asc(e.KeyChar)
        If KeyAscii = Keys.Return Then
            cmdOk.Focus()
            e.Handled = True
        End If
    End Sub

End Class
