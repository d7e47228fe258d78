Public Class LookupTableTests
    Implements IDisposable

    Private ReadOnly dialogs As New Dialogs

    Public Sub New()
        NewDatabase("INSERT INTO employees (employeeName) VALUES ('Yossi')", "INSERT INTO itur (iturnum, iturname) VALUES ('A1', 'Dry store'), ('B1', 'Freezer north')")
        MainForm = New frmMainNew
        MainForm.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        MainForm.Dispose()
    End Sub

    Private Shared Function Column(ByVal sql As String) As String()
        Return Query(sql).Rows.Cast(Of DataRow)().Select(Function(r) r(0).ToString()).ToArray()
    End Function

    Private Function AddOneF(ByVal value As String) As Dialogs
        Return dialogs.Answer(Of frmAddRecOneF)(Sub(a)
                                                     a.txtVal.Text = value
                                                     a.cmdOk.PerformClick()
                                                     If a.Visible Then a.cmdCancel.PerformClick()
                                                 End Sub)
    End Function

    Private Function EditTo(ByVal value As String) As Dialogs
        Return dialogs.Answer(Of frmEditRec)(Sub(e)
                                                  e.txtVal.Text = value
                                                  e.cmdOk.PerformClick()
                                                  If e.Visible Then e.cmdCancel.PerformClick()
                                              End Sub)
    End Function

    <Fact>
    Public Sub EmployeesAreAddedAndEditedAndDuplicatesOrEmptyNamesRefused()
        Dim rows() As String = Nothing
        dialogs.Answer(Of frmGridOneF)(Sub(g)
                                            g.cmdAdd.PerformClick()
                                            g.cmdAdd.PerformClick()
                                            g.cmdAdd.PerformClick()
                                            DoubleClick(g.DataGridView1, 1)
                                            rows = GridValues(g.DataGridView1, "COL1")
                                            g.cmdUp.PerformClick()
                                        End Sub)
        AddOneF("Dana's")
        AddOneF("Dana's")
        AddOneF("")
        EditTo("Yossef")
        dialogs.Run(Sub() MainForm.mnuEmployees.PerformClick())
        Assert.Equal({"דוגמה: כבר קיים", "דוגמה: נא להכניס ערך"}, dialogs.Messages)
        Assert.Equal({"Dana's", "Yossef"}, rows)
        Assert.Equal({"Dana's", "Yossef"}, Column("SELECT employeeName FROM employees ORDER BY employeeName"))
    End Sub

    <Fact>
    Public Sub TerminalsAreNumbers()
        Dim rows() As String = Nothing
        dialogs.Answer(Of frmGridOneF)(Sub(g)
                                            g.cmdAdd.PerformClick()
                                            g.cmdAdd.PerformClick()
                                            DoubleClick(g.DataGridView1, 0)
                                            rows = GridValues(g.DataGridView1, "COL1")
                                            g.cmdUp.PerformClick()
                                        End Sub)
        AddOneF("7")
        AddOneF("7")
        EditTo("12")
        dialogs.Run(Sub() MainForm.mnuTerminals.PerformClick())
        Assert.Equal({"דוגמה: כבר קיים"}, dialogs.Messages)
        Assert.Equal({"12"}, rows)
        Assert.Equal("Int64", Query("SELECT num FROM ptList").Columns(0).DataType.Name)
        Assert.Equal({"12"}, Column("SELECT num FROM ptList"))
    End Sub

    <Fact>
    Public Sub ALocationTheDatabaseRefusesIsReported()
        Execute(Path.Combine(Folder, "data.mdb"), "CREATE TRIGGER itur_name BEFORE INSERT ON itur WHEN NEW.iturname = '' BEGIN SELECT RAISE(ABORT, 'iturname is required'); END")
        Dim stillOpen As Boolean
        Dim unhandled As Exception = Nothing
        dialogs.Answer(Of frmGridTwoF)(Sub(g)
                                            g.cmdAdd.PerformClick()
                                            g.cmdUp.PerformClick()
                                        End Sub)
        dialogs.Answer(Of frmAddRecTwoF)(Sub(a)
                                              a.f1.Text = "C1"
                                              Try
                                                  a.cmdOk.PerformClick()
                                              Catch ex As Exception
                                                  unhandled = ex
                                              End Try
                                              stillOpen = a.Visible
                                              a.cmdCancel.PerformClick()
                                          End Sub)
        dialogs.Run(Sub() MainForm.mnuLocations.PerformClick())
        Assert.Null(unhandled)
        Assert.Contains("iturname is required", dialogs.Messages.Single())
        Assert.True(stillOpen)
        Assert.Equal({"A1", "B1"}, Column("SELECT iturnum FROM itur ORDER BY iturnum"))
    End Sub

    <Fact>
    Public Sub LocationsAreAddedEditedAndFiltered()
        Dim rows() As String = Nothing
        Dim filtered() As String = Nothing
        dialogs.Answer(Of frmGridTwoF)(Sub(g)
                                            g.cmdAdd.PerformClick()
                                            g.cmdAdd.PerformClick()
                                            g.cmdAdd.PerformClick()
                                            DoubleClick(g.DataGridView1, 0)
                                            DoubleClick(g.DataGridView1, 1)
                                            rows = GridValues(g.DataGridView1, "COL2")
                                            g.cmdFilter.PerformClick()
                                            filtered = GridValues(g.DataGridView1, "COL1")
                                            g.cmdUp.PerformClick()
                                        End Sub)
        For Each code As String In {"202", "202", ""}
            dialogs.Answer(Of frmAddRecTwoF)(Sub(a)
                                                  a.f1.Text = code
                                                  a.f2.Text = "Cold's room"
                                                  a.cmdOk.PerformClick()
                                                  If a.Visible Then a.cmdCancel.PerformClick()
                                              End Sub)
        Next
        EditTo("Deep freeze")
        EditTo("Freezer south")
        dialogs.Answer(Of frmInputBox)(Sub(b)
                                            b.Text1.Text = "freezer"
                                            b.cmdOk.PerformClick()
                                        End Sub)
        dialogs.Run(Sub() MainForm.mnuLocations.PerformClick())
        Assert.Equal({"flash: הנתונים נשמרו", "דוגמה: רשומה כבר קיימת", "דוגמה: חסר נתון"}, dialogs.Messages)
        Assert.Equal({"Deep freeze", "Freezer south", "Freezer north"}, rows)
        Assert.Equal({"A1", "B1"}, filtered)
        Assert.Equal({"202:Deep freeze", "A1:Freezer south", "B1:Freezer north"}, Column("SELECT iturnum || ':' || iturname FROM itur ORDER BY iturnum"))
    End Sub
End Class
