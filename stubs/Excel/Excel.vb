' Stand-in for Excel through its interop assembly (Microsoft.Office.Interop.Excel), for machines
' without Excel. It has the types and members that StockCountSA's WriteXls calls: the workbook's
' cells, fonts, column formats and widths are kept in memory and SaveAs writes them to a real .xlsx
' with ClosedXML. Drawn lines can be selected but are not written; nothing is shown on screen.
Imports System.Collections.Generic
Imports System.Linq
Imports ClosedXML.Excel

Namespace Microsoft.Office.Interop.Excel

    Public Enum Constants
        xlRight = -4152
    End Enum

    Public Class Application
        Public Property Visible As Boolean
        ''' <summary>What was selected last: a range or a drawn line.</summary>
        Public Property Selection As Object
        Public ReadOnly Property Workbooks As New Workbooks(Me)
    End Class

    Public Class ApplicationClass
        Inherits Application
    End Class

    Public Class Workbooks
        Private ReadOnly app As Application

        Friend Sub New(ByVal app As Application)
            Me.app = app
        End Sub

        Public Function Add() As Workbook
            Return New Workbook(app)
        End Function
    End Class

    Public Class Workbook
        Public ReadOnly Property Sheets As Sheets

        Friend Sub New(ByVal app As Application)
            Sheets = New Sheets(app)
        End Sub

        Public Sub SaveAs(ByVal Filename As Object)
            Using book As New XLWorkbook()
                Sheets(1).WriteTo(book.Worksheets.Add("Sheet1"))
                book.SaveAs(CStr(Filename).Replace("\"c, "/"c))
            End Using
        End Sub
    End Class

    Public Class Sheets
        Private ReadOnly first As Worksheet

        Friend Sub New(ByVal app As Application)
            first = New Worksheet(app)
        End Sub

        Default Public ReadOnly Property Item(ByVal index As Object) As Worksheet
            Get
                Return first
            End Get
        End Property
    End Class

    Public Class Worksheet
        Friend ReadOnly App As Application
        Friend ReadOnly CellValues As New Dictionary(Of Tuple(Of Integer, Integer), Range)
        Friend ReadOnly ColumnRanges As New Dictionary(Of Integer, Range)
        Public ReadOnly Property Shapes As New Shapes(Me)

        Friend Sub New(ByVal app As Application)
            Me.App = app
        End Sub

        ''' <summary>All cells; Cells(row, column) is one of them, the column as a number or letters.</summary>
        Public ReadOnly Property Cells As Range
            Get
                Return New Range(Me, 0, 0)
            End Get
        End Property

        ''' <summary>All columns; Columns(n) is column n.</summary>
        Public ReadOnly Property Columns As Range
            Get
                Return New Range(Me, -1, 0)
            End Get
        End Property

        ''' <summary>The cell at an A1 address such as "A12".</summary>
        Public ReadOnly Property Range(ByVal Cell1 As Object) As Range
            Get
                Dim letters As String = New String(CStr(Cell1).TakeWhile(AddressOf Char.IsLetter).ToArray())
                Return Cell(CInt(CStr(Cell1).Substring(letters.Length)), XLHelper.GetColumnNumberFromLetter(letters))
            End Get
        End Property

        Friend Function Cell(ByVal row As Integer, ByVal column As Integer) As Range
            Dim key = Tuple.Create(row, column)
            If Not CellValues.ContainsKey(key) Then CellValues(key) = New Range(Me, row, column)
            Return CellValues(key)
        End Function

        Friend Function Column(ByVal number As Integer) As Range
            If Not ColumnRanges.ContainsKey(number) Then ColumnRanges(number) = New Range(Me, -1, number)
            Return ColumnRanges(number)
        End Function

        Friend Sub WriteTo(ByVal sheet As IXLWorksheet)
            For Each c As Range In ColumnRanges.Values
                If c.ColumnWidth IsNot Nothing Then sheet.Column(c.ColumnNumber).Width = CDbl(c.ColumnWidth)
                c.Format(sheet.Column(c.ColumnNumber).Style)
            Next
            For Each c As Range In CellValues.Values
                Dim target As IXLCell = sheet.Cell(c.RowNumber, c.ColumnNumber)
                c.Format(target.Style)
                If TypeOf c.Value Is String AndAlso CStr(c.Value).StartsWith("=") Then
                    target.FormulaA1 = CStr(c.Value).Substring(1)
                ElseIf c.Value IsNot Nothing AndAlso Not IsDBNull(c.Value) Then
                    target.Value = c.Value
                End If
            Next
        End Sub
    End Class

    ''' <summary>A cell (row and column above 0), a column (row -1) or all cells (both 0).</summary>
    Public Class Range
        Private ReadOnly sheet As Worksheet
        Friend ReadOnly RowNumber As Integer
        Friend ReadOnly ColumnNumber As Integer
        Public Property Value As Object
        Public ReadOnly Property Font As New Font
        Public Property NumberFormat As Object
        Public Property ColumnWidth As Object
        Public Property HorizontalAlignment As Object

        Friend Sub New(ByVal sheet As Worksheet, ByVal row As Integer, ByVal column As Integer)
            Me.sheet = sheet
            RowNumber = row
            ColumnNumber = column
        End Sub

        ''' <summary>Cells(row, column) or Columns(column); setting it sets that cell's value.</summary>
        Default Public Property Item(ByVal RowIndex As Object, Optional ByVal ColumnIndex As Object = Nothing) As Object
            Get
                If RowNumber = -1 Then Return sheet.Column(CInt(RowIndex))
                Return sheet.Cell(CInt(RowIndex), ColumnNumberOf(ColumnIndex))
            End Get
            Set(ByVal value As Object)
                sheet.Cell(CInt(RowIndex), ColumnNumberOf(ColumnIndex)).Value = value
            End Set
        End Property

        ''' <summary>Distance in points from the sheet's left edge, from the widths of the columns before it.</summary>
        Public ReadOnly Property Left As Double
            Get
                Dim points As Double = 0
                For c As Integer = 1 To ColumnNumber - 1
                    Dim width As Object = sheet.Column(c).ColumnWidth
                    points += If(width Is Nothing, 8.43, CDbl(width)) * 7.5
                Next
                Return points
            End Get
        End Property

        ''' <summary>Distance in points from the sheet's top edge, at Excel's standard row height.</summary>
        Public ReadOnly Property Top As Double
            Get
                Return (RowNumber - 1) * 15
            End Get
        End Property

        Public Sub [Select]()
            sheet.App.Selection = Me
        End Sub

        Private Shared Function ColumnNumberOf(ByVal column As Object) As Integer
            If IsNumeric(column) Then Return CInt(column)
            Return XLHelper.GetColumnNumberFromLetter(CStr(column))
        End Function

        Friend Sub Format(ByVal style As IXLStyle)
            If Font.Bold Then style.Font.Bold = True
            If Font.Size IsNot Nothing Then style.Font.FontSize = CDbl(Font.Size)
            If NumberFormat IsNot Nothing Then style.NumberFormat.Format = CStr(NumberFormat)
            If HorizontalAlignment IsNot Nothing AndAlso CInt(HorizontalAlignment) = Constants.xlRight Then style.Alignment.Horizontal = XLAlignmentHorizontalValues.Right
        End Sub
    End Class

    Public Class Font
        Public Property Bold As Boolean
        Public Property Size As Object
    End Class

    Public Class Shapes
        Private ReadOnly sheet As Worksheet

        Friend Sub New(ByVal sheet As Worksheet)
            Me.sheet = sheet
        End Sub

        Public Function AddLine(ByVal BeginX As Single, ByVal BeginY As Single, ByVal EndX As Single, ByVal EndY As Single) As Shape
            Return New Shape(sheet.App)
        End Function
    End Class

    ''' <summary>A drawn line. Selected, it is also its own ShapeRange.</summary>
    Public Class Shape
        Private ReadOnly app As Application
        Public ReadOnly Property Line As New LineFormat

        Friend Sub New(ByVal app As Application)
            Me.app = app
        End Sub

        Public ReadOnly Property ShapeRange As Shape
            Get
                Return Me
            End Get
        End Property

        Public Sub [Select]()
            app.Selection = Me
        End Sub
    End Class

    Public Class LineFormat
        Public Property Weight As Single
    End Class

End Namespace
