Imports ClosedXML.Excel

''' <summary>
''' Each test opens the stock count list over the three CountRows lines in the main form's MDI area.
''' It then drives the filters, the edit dialog and the export, checking grid rows, captions, the
''' database and the written workbook.
''' </summary>
Public Class StockCountListTests
    Implements IDisposable

    ''' <summary>
    ''' Shared by the dialogs of one test. Messages accumulate across its Run calls.
    ''' </summary>
    Private ReadOnly dialogs As New Dialogs

    Public Sub New()
        ' Every test starts from the same three counted lines and a newly shown main form.
        NewDatabase(CountRows)
        MainForm = New frmMainNew
        MainForm.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        MainForm.Dispose()
    End Sub

    Private Shared Function OpenList() As frmStockCount
        ' Opens the list over the SeeSfira query with its caption. The newest frmStockCount child
        ' is returned.
        SeeStockCountFrm("SELECT * FROM SeeSfira", "ספירת מלאי", False, "")
        Return MainForm.MdiChildren.OfType(Of frmStockCount)().Last()
    End Function

    Private Shared Function Barcodes(ByVal list As frmStockCount) As String()
        Return GridValues(list.DataGridView1, "barcode")
    End Function

    <Fact>
    Public Sub ListShowsEveryCountedLineInATabAndEscapeClosesIt()
        Dim list As frmStockCount = OpenList()
        Assert.Equal({"7290001", "7290002", "7290003"}, Barcodes(list))
        ' The sum here is 24 + 3.5 + 20 = 47.50 over all three lines.
        Assert.Equal("סה""כ משקל 47.50", list.lblSumQty.Text)
        Assert.True(MainForm.TabControl1.Visible)
        Assert.Equal("ספירת מלאי", MainForm.TabControl1.SelectedTab.Text)
        ' Calls the protected OnKeyDown through reflection, as a real Escape keypress reaches the
        ' form.
        GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(list, {New KeyEventArgs(Keys.Escape)})
        Assert.True(list.IsDisposed)
        ' Closing the last list removes its tab and hides the tab strip.
        Assert.Equal(0, MainForm.TabControl1.TabCount)
        Assert.False(MainForm.TabControl1.Visible)
    End Sub

    <Fact>
    Public Sub QuickFilterByBarcodeNameOrCatalogueNumberAndRefreshKeepsIt()
        Dim list As frmStockCount = OpenList()
        ' The quick filter by barcode narrows the grid and puts the barcode in the caption.
        dialogs.Answer(Of frmFindProduct)(Sub(f)
                                               f.barcode.Text = "7290002"
                                               f.cmdOk.PerformClick()
                                           End Sub).Run(Sub() list.cmdFilter.PerformClick())
        Assert.Equal({"7290002"}, Barcodes(list))
        Assert.Equal("ספירת מלאי - ברקוד 7290002", list.l1.Text)
        ' Refresh keeps the filter, and the sum covers only the remaining line, 3.50.
        list.cmdRefresh.PerformClick()
        Assert.Equal({"7290002"}, Barcodes(list))
        Assert.Equal("סה""כ כמות 3.50", list.lblSumQty.Text)

        dialogs.Answer(Of frmFindProduct)(Sub(f)
                                               ' "bread" matches "Bread", so the name filter
                                               ' ignores case.
                                               f.pName.Text = "bread"
                                               f.cmdOk.PerformClick()
                                           End Sub).Run(Sub() list.cmdFilter.PerformClick())
        Assert.Equal({"7290003"}, Barcodes(list))
        Assert.Equal("ספירת מלאי - חתך שם", list.l1.Text)

        dialogs.Answer(Of frmFindProduct)(Sub(f)
                                               ' "M-" matches both M-100 and M-200, so the
                                               ' catalogue filter matches on part of the value.
                                               f.makat.Text = "M-"
                                               f.cmdOk.PerformClick()
                                           End Sub).Run(Sub() list.cmdFilter.PerformClick())
        Assert.Equal({"7290001", "7290002"}, Barcodes(list))
        Assert.Equal("ספירת מלאי - חתך מקט", list.l1.Text)

        ' OK with every field empty changes neither the rows nor the caption. Close then ends the
        ' dialog.
        dialogs.Answer(Of frmFindProduct)(Sub(f)
                                               f.cmdOk.PerformClick()
                                               f.cmdClose.PerformClick()
                                           End Sub).Run(Sub() list.cmdFilter.PerformClick())
        Assert.Equal({"7290001", "7290002"}, Barcodes(list))
        Assert.Equal("ספירת מלאי - חתך מקט", list.l1.Text)
    End Sub

    <Fact>
    Public Sub AdvancedFilterJoinsCriteriaByOrAndByAnd()
        ' With OR, barcode 7290001 or page 3 keeps the first and third lines.
        dialogs.Answer(Of frmFindCountAdvance)(Sub(f)
                                                    f.barcode.Text = "7290001"
                                                    f.cmdAddBarcode.PerformClick()
                                                    f.PageNum.Text = "3"
                                                    f.cmdAddPageNum.PerformClick()
                                                    f.RadioButtonOr.Checked = True
                                                    f.cmdOk.PerformClick()
                                                End Sub).Run(Sub() OpenList().cmdFilterAdvanced.PerformClick())
        ' The advanced filter leaves exactly one list open.
        Dim list As frmStockCount = MainForm.MdiChildren.OfType(Of frmStockCount)().Single()
        Assert.Equal("ספירת מלאי - חתך", list.l1.Text)
        Assert.Equal({"7290001", "7290003"}, Barcodes(list))

        ' Whether each date dialog shows its whole calendar and both buttons, apart, in its client area.
        Dim laidOut As New List(Of Boolean)
        ' For each calendar dialog, records whether the month calendar and both buttons lie inside
        ' the client area and the buttons do not overlap the calendar.
        Dim check = Sub(c As frmCalendar) laidOut.Add(c.ClientRectangle.Contains(c.MonthCalendar1.Bounds) AndAlso
                                                      {c.cmdOk, c.cmdCancel}.All(Function(b) c.ClientRectangle.Contains(b.Bounds) AndAlso Not b.Bounds.IntersectsWith(c.MonthCalendar1.Bounds)))
        ' The dates run from 2 to 10 December, with location B1, sublocation P3, and AND. The 5
        ' December line falls inside the range but fails B1 under AND. Only the line dated 10
        ' December passes, so the end date is included.
        dialogs.Answer(Of frmFindCountAdvance)(Sub(f)
                                                    f.cmdCalenerFrom.PerformClick()
                                                    f.cmdCalenerTo.PerformClick()
                                                    f.cmdAddDate.PerformClick()
                                                    f.txtLocation.Text = "B1"
                                                    f.cmdAddLoc.PerformClick()
                                                    f.SubLocation.Text = "P3"
                                                    f.cmdAddSubLoc.PerformClick()
                                                    f.RadioButtonAnd.Checked = True
                                                    f.cmdOk.PerformClick()
                                                End Sub).Answer(Of frmCalendar)(Sub(c)
                                                                                     check(c)
                                                                                     ' VB date literals are month/day/year, so this is 2
                                                                                     ' December.
                                                                                     c.MonthCalendar1.SetDate(#12/2/2026#)
                                                                                     c.cmdOk.PerformClick()
                                                                                 End Sub).Answer(Of frmCalendar)(Sub(c)
                                                                                                                      check(c)
                                                                                                                      c.MonthCalendar1.SetDate(#12/10/2026#)
                                                                                                                      c.cmdOk.PerformClick()
                                                                                                                  End Sub).Run(Sub() list.cmdFilterAdvanced.PerformClick())
        list = MainForm.MdiChildren.OfType(Of frmStockCount)().Single()
        Assert.Equal({"7290003"}, Barcodes(list))
        Assert.Equal({True, True}, laidOut)
    End Sub

    <Fact>
    Public Sub AdvancedFilterWithoutCriteriaAsksForOne()
        ' OK with no criteria raises a message asking for at least one.
        dialogs.Answer(Of frmFindCountAdvance)(Sub(f)
                                                    f.cmdOk.PerformClick()
                                                    f.cmdClose.PerformClick()
                                                End Sub).Run(Sub() OpenList().cmdFilterAdvanced.PerformClick())
        Assert.Equal({"דוגמה: בחר לפחות חתך אחד"}, dialogs.Messages)
        ' The list opened for this dialog is closed as well, so no MDI child remains.
        Assert.Empty(MainForm.MdiChildren)
    End Sub

    <Fact>
    Public Sub EditingALineSavesItAndRefreshesTheList()
        Dim list As frmStockCount = OpenList()
        Dim shown As String = ""
        dialogs.Answer(Of frmEditStockCount)(Sub(f)
                                                  ' Captures what the edit dialog shows for row 1
                                                  ' (7290002) before anything is changed.
                                                  shown = String.Join(" ", f.barcode.Text, f.pName.Text, f.itur.Text, f.SDate.Text, f.Stime.Text, f.qty.Text, f.weighable.Text)
                                                  f.packages.Text = "3"
                                                  f.qty.Text = "4.25"
                                                  f.packageQty.Text = "2"
                                                  ' The apostrophe checks that the save keeps a quote
                                                  ' in the text intact.
                                                  f.MoreInput.Text = "Dana's note"
                                                  f.cmdOk.PerformClick()
                                              End Sub).Run(Sub() DoubleClick(list.DataGridView1, 1))
        Assert.Equal("7290002 Yellow Cheese A2 05/12/2026 10:00:00 3.500 כן", shown)
        ' The save is confirmed by a flash box, not a message box.
        Assert.Equal({"flash: הנתונים נשמרו"}, dialogs.Messages)
        Dim saved As DataRow = Query("SELECT * FROM sfira WHERE barcode='7290002'").Rows(0)
        Assert.Equal({3.0, 4.25, 2.0}, {CDbl(saved("packages")), CDbl(saved("qty")), CDbl(saved("packageQty"))})
        Assert.Equal("Dana's note", saved("MoreInput"))
        ' The grid is reloaded after the save, so row 1 shows the new quantity.
        Assert.Equal(4.25, CDbl(list.DataGridView1.Rows(1).Cells("Qty").Value))
    End Sub

    <Fact>
    Public Sub EditingRefusesEmptyOrNonNumericFields()
        Dim list As frmStockCount = OpenList()
        ' An empty quantity and a non-numeric one each give their own message. Cancel then leaves
        ' the stored quantity at 24.
        dialogs.Answer(Of frmEditStockCount)(Sub(f)
                                                  f.qty.Text = ""
                                                  f.cmdOk.PerformClick()
                                                  f.qty.Text = "abc"
                                                  f.cmdOk.PerformClick()
                                                  f.cmdCancel.PerformClick()
                                              End Sub).Run(Sub() DoubleClick(list.DataGridView1, 0))
        Assert.Equal({"דוגמה: חסר נתון", "דוגמה: נתון שגוי"}, dialogs.Messages)
        Assert.Equal(24.0, CDbl(Query("SELECT qty FROM sfira WHERE barcode='7290001'").Rows(0)(0)))
    End Sub

    <Fact>
    Public Sub ExportWritesTheListToAWorkbook()
        ' Old exports are removed so that the first export writes data.xlsx and the second must
        ' pick a new name.
        For Each old As String In Directory.GetFiles(Folder, "data*.xlsx")
            IO.File.Delete(old)
        Next
        Dim list As frmStockCount = OpenList()
        list.cmdXLS.PerformClick()
        Using book As New XLWorkbook(Path.Combine(Folder, "data.xlsx"))
            Dim sheet As IXLWorksheet = book.Worksheet(1)
            Assert.Equal("ספירת מלאי", sheet.Cell("A1").GetString())
            Assert.True(sheet.Cell("A1").Style.Font.Bold)
            Assert.Equal("ספירת מלאי", sheet.Cell("A3").GetString())
            ' The header sits on row 5, the three lines on rows 6 to 8, and a totals row with SUM
            ' formulas on row 9.
            Assert.Equal({"איתור", "תאור", "ברקוד", "משקל"}, {sheet.Cell("A5").GetString(), sheet.Cell("D5").GetString(), sheet.Cell("E5").GetString(), sheet.Cell("H5").GetString()})
            Assert.Equal({"A1", "A2", "B1"}, {sheet.Cell("A6").GetString(), sheet.Cell("A7").GetString(), sheet.Cell("A8").GetString()})
            ' H7 is the second line's quantity, 3.5.
            Assert.Equal(3.5, sheet.Cell("H7").GetDouble())
            Assert.Equal("סה""כ שורות 3", sheet.Cell("A9").GetString())
            Assert.Equal("SUM(H6:H8)", sheet.Cell("H9").FormulaA1)
            Assert.Equal("SUM(J6:J8)", sheet.Cell("J9").FormulaA1)
            Assert.Equal(15, sheet.Column("A").Width)
        End Using
        list.cmdXLS.PerformClick()
        ' With data.xlsx already present, the next export adds the date as dd_MM_yy and a _1
        ' suffix.
        Assert.True(IO.File.Exists(Path.Combine(Folder, "data" & Format(Now, "dd_MM_yy") & "_1.xlsx")))
    End Sub

    <Fact>
    Public Sub ExportWithTheFirstColumnFormatsTheColumnsItWrites()
        If IO.File.Exists(Path.Combine(Folder, "first.xlsx")) Then IO.File.Delete(Path.Combine(Folder, "first.xlsx"))
        Dim list As frmStockCount = OpenList()
        ' WriteXls is called directly with the first-column flag set. It is expected to write the
        ' page column O with a header and text format "@".
        WriteXls(list.DataGridView1, list, True, False, 0, "first", Folder)
        Using book As New XLWorkbook(Path.Combine(Folder, "first.xlsx"))
            Assert.Equal({"דף", "@"}, {book.Worksheet(1).Cell("O5").GetString(), book.Worksheet(1).Column("O").Style.NumberFormat.Format})
        End Using
    End Sub

    <Fact>
    Public Sub AFailedQueryIsReportedAndTheGridShownAgain()
        Dim list As frmStockCount = OpenList()
        ' A query on a missing table reports the error once. It also hides the wait panel and
        ' shows the grid again.
        dialogs.Run(Sub() list.DataBind("SELECT * FROM NoSuchTable"))
        Assert.StartsWith("דוגמה: התקלה הבאה אירעה", dialogs.Messages.Single())
        Assert.False(list.PanelWait.Visible)
        Assert.True(list.DataGridView1.Visible)
    End Sub

    <Fact>
    Public Sub ExportOfAnEmptyListSaysThereAreNoRows()
        Dim list As frmStockCount = OpenList()
        ' Barcode 999 matches no line, so the export that follows has nothing to write.
        dialogs.Answer(Of frmFindProduct)(Sub(f)
                                               f.barcode.Text = "999"
                                               f.cmdOk.PerformClick()
                                           End Sub).Run(Sub() list.cmdFilter.PerformClick())
        dialogs.Run(Sub() list.cmdXLS.PerformClick())
        Assert.Equal({"דוגמה: אין שורות ליצוא"}, dialogs.Messages)
    End Sub
End Class
