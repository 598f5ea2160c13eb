' Stand-in for Microsoft Excel and its interop assembly (there is no Excel here): an in-memory
' Excel with only what the add-in and the example host call. Cells keep a value, a comment, a
' shading and a font colour; a range can be selected, which raises SheetSelectionChange.
Imports System.Text.RegularExpressions

Namespace Microsoft.Office.Interop.Excel

    Public Class _Application
        Private mSelection As Range
        Public ReadOnly Property Workbooks As New Workbooks(Me)
        Public Event SheetSelectionChange(Sh As Object, Target As Range)

        Public ReadOnly Property ActiveWorkbook As Workbook
            Get
                Return Workbooks.Active
            End Get
        End Property
        Public ReadOnly Property ActiveSheet As Object
            Get
                Return If(ActiveWorkbook Is Nothing, Nothing, ActiveWorkbook.ActiveSheet)
            End Get
        End Property
        Public ReadOnly Property Worksheets As Sheets
            Get
                Return ActiveWorkbook.Worksheets
            End Get
        End Property
        Public ReadOnly Property Selection As Object
            Get
                Return mSelection
            End Get
        End Property
        Public ReadOnly Property ActiveCell As Range
            Get
                Return If(mSelection Is Nothing, Nothing, mSelection.Item(1, 1))
            End Get
        End Property
        ''' <summary>
        ''' Real Excel fails when Select is called on a range of a sheet that is not active. This
        ''' stub activates the range's sheet first, so selecting on any sheet succeeds.
        ''' </summary>
        Friend Sub SelectRange(target As Range)
            target.Worksheet.Activate()
            mSelection = target
            RaiseEvent SheetSelectionChange(target.Worksheet, target)
        End Sub
    End Class

    Public Class Application
        Inherits _Application
    End Class

    Public Class Workbooks
        Implements IEnumerable
        Private ReadOnly app As _Application
        Private ReadOnly items As New List(Of Workbook)
        Friend Property Active As Workbook
        Friend Sub New(app As _Application)
            Me.app = app
        End Sub
        Public Function Add() As Workbook
            Dim wb As New Workbook(app, "Book" & (items.Count + 1))
            items.Add(wb)
            Active = wb
            Return wb
        End Function
        Public ReadOnly Property Count As Integer
            Get
                Return items.Count
            End Get
        End Property
        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return items.GetEnumerator()
        End Function
    End Class

    Public Class Workbook
        Public ReadOnly Property Application As _Application
        Public Property Name As String
        Public ReadOnly Property Worksheets As Sheets
        Friend Property ActiveSheetValue As Worksheet
        Friend Sub New(app As _Application, name As String)
            Application = app
            Me.Name = name
            Worksheets = New Sheets(Me)
            Worksheets.Add()
        End Sub
        Public ReadOnly Property ActiveSheet As Object
            Get
                Return ActiveSheetValue
            End Get
        End Property
        Public ReadOnly Property Sheets As Sheets
            Get
                Return Worksheets
            End Get
        End Property
    End Class

    Public Class Sheets
        Implements IEnumerable
        Private ReadOnly book As Workbook
        Private ReadOnly items As New List(Of Worksheet)
        Friend Sub New(book As Workbook)
            Me.book = book
        End Sub
        ''' <summary>A sheet by its 1-based position or by its name.</summary>
        Default Public ReadOnly Property Item(index As Object) As Object
            Get
                If TypeOf index Is String Then
                    ' A name that no sheet has makes First throw InvalidOperationException. A
                    ' position out of range throws ArgumentOutOfRangeException below. Excel raises
                    ' a COM error in both cases.
                    Return items.First(Function(s) String.Equals(s.Name, CStr(index), StringComparison.OrdinalIgnoreCase))
                End If
                Return items(CInt(index) - 1)
            End Get
        End Property
        Public ReadOnly Property Count As Integer
            Get
                Return items.Count
            End Get
        End Property
        ''' <summary>Adds a new sheet at the end and makes it the active one.</summary>
        Public Function Add() As Object
            ' Excel's Sheets.Add with no arguments inserts the new sheet before the active one.
            ' This stub always appends it and accepts no Before, After, Count or Type.
            Dim n = items.Count + 1
            Do While items.Any(Function(s) s.Name = "Sheet" & n)
                n += 1
            Loop
            Dim sheet As New Worksheet(book, "Sheet" & n)
            items.Add(sheet)
            sheet.Activate()
            Return sheet
        End Function
        Friend Function IndexOf(sheet As Worksheet) As Integer
            Return items.IndexOf(sheet) + 1
        End Function
        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return items.GetEnumerator()
        End Function
    End Class

    ''' <summary>What one cell holds.</summary>
    Public Class CellData
        Public Value As Object
        Public Comment As String
        Public InteriorColor As Object
        Public FontColor As Object
    End Class

    Public Class Worksheet
        Private ReadOnly cellsByPosition As New Dictionary(Of Long, CellData)
        Private mVersion As Integer
        Public Property Name As String
        Public ReadOnly Property Parent As Workbook

        Friend Sub New(book As Workbook, name As String)
            Parent = book
            Me.Name = name
        End Sub

        Public ReadOnly Property Application As _Application
            Get
                Return Parent.Application
            End Get
        End Property
        Public ReadOnly Property Index As Integer
            Get
                Return Parent.Worksheets.IndexOf(Me)
            End Get
        End Property
        ''' <summary>Counts the changes to the sheet's cells, so a viewer knows when to redraw.</summary>
        Public ReadOnly Property Version As Integer
            Get
                Return mVersion
            End Get
        End Property

        Public Sub Activate()
            Parent.ActiveSheetValue = Me
        End Sub

        Public ReadOnly Property Cells As Global.Microsoft.Office.Interop.Excel.Range
            Get
                Return New Global.Microsoft.Office.Interop.Excel.Range(Me, 1, 1, 1048576, 16384)
            End Get
        End Property

        ''' <summary>The range at an address such as "A1", "$B$2" or "A1:C3", or between two cells.</summary>
        Public ReadOnly Property Range(Cell1 As Object, Optional Cell2 As Object = Nothing) As Global.Microsoft.Office.Interop.Excel.Range
            Get
                Dim first = If(TypeOf Cell1 Is Global.Microsoft.Office.Interop.Excel.Range, CType(Cell1, Global.Microsoft.Office.Interop.Excel.Range), ParseAddress(CStr(Cell1)))
                If Cell2 Is Nothing Then Return first
                Dim last = If(TypeOf Cell2 Is Global.Microsoft.Office.Interop.Excel.Range, CType(Cell2, Global.Microsoft.Office.Interop.Excel.Range), ParseAddress(CStr(Cell2)))
                Return New Global.Microsoft.Office.Interop.Excel.Range(Me, first.Row, first.Column, last.Row + last.Rows.Count - 1, last.Column + last.Columns.Count - 1)
            End Get
        End Property

        ''' <summary>From the first to the last row and column that hold something; A1 on an empty sheet.</summary>
        Public ReadOnly Property UsedRange As Global.Microsoft.Office.Interop.Excel.Range
            Get
                SyncLock cellsByPosition
                    ' Only cells with a non-empty value count here, whereas Excel's UsedRange also
                    ' takes in cells that hold only formatting or a comment. Keys are row * 100000
                    ' + column, so key 300004 is row 3, column 4.
                    Dim used = cellsByPosition.Where(Function(p) p.Value.Value IsNot Nothing AndAlso p.Value.Value.ToString() <> "").Select(Function(p) p.Key).ToList()
                    If used.Count = 0 Then Return New Global.Microsoft.Office.Interop.Excel.Range(Me, 1, 1, 1, 1)
                    Return New Global.Microsoft.Office.Interop.Excel.Range(Me, CInt(used.Min(Function(k) k \ 100000)), CInt(used.Min(Function(k) k Mod 100000)),
                                     CInt(used.Max(Function(k) k \ 100000)), CInt(used.Max(Function(k) k Mod 100000)))
                End SyncLock
            End Get
        End Property

        Private Function ParseAddress(address As String) As Global.Microsoft.Office.Interop.Excel.Range
            ' Whole-column, whole-row and named references are not parsed. Anything other than
            ' letters then digits, optionally twice joined by a colon, throws ArgumentException
            ' where Excel raises a COM error.
            Dim m = Regex.Match(address.Replace("$", "").ToUpperInvariant(), "^([A-Z]+)(\d+)(?::([A-Z]+)(\d+))?$")
            If Not m.Success Then Throw New ArgumentException("Not a cell address: " & address)
            Dim r1 = CInt(m.Groups(2).Value), c1 = ColumnNumber(m.Groups(1).Value)
            If Not m.Groups(3).Success Then Return New Global.Microsoft.Office.Interop.Excel.Range(Me, r1, c1, r1, c1)
            Return New Global.Microsoft.Office.Interop.Excel.Range(Me, r1, c1, CInt(m.Groups(4).Value), ColumnNumber(m.Groups(3).Value))
        End Function

        Private Shared Function ColumnNumber(letters As String) As Integer
            Dim n = 0
            For Each ch In letters
                n = n * 26 + (AscW(ch) - 64)
            Next
            Return n
        End Function

        ''' <summary>Reads or changes one cell under the sheet's lock; a change counts in Version.</summary>
        Friend Function WithCell(Of T)(row As Integer, col As Integer, change As Boolean, f As Func(Of CellData, T)) As T
            SyncLock cellsByPosition
                Dim key = CLng(row) * 100000 + col
                Dim data As CellData = Nothing
                If Not cellsByPosition.TryGetValue(key, data) Then
                    data = New CellData()
                    If change Then cellsByPosition(key) = data
                End If
                If change Then mVersion += 1
                Return f(data)
            End SyncLock
        End Function
    End Class

    Public Class Range
        Implements IEnumerable
        Public ReadOnly Property Worksheet As Worksheet
        Public ReadOnly Property Row As Integer
        Public ReadOnly Property Column As Integer
        Private ReadOnly lastRow As Integer
        Private ReadOnly lastCol As Integer

        Friend Sub New(sheet As Worksheet, row As Integer, col As Integer, lastRow As Integer, lastCol As Integer)
            Worksheet = sheet
            Me.Row = Math.Min(row, lastRow)
            Column = Math.Min(col, lastCol)
            Me.lastRow = Math.Max(row, lastRow)
            Me.lastCol = Math.Max(col, lastCol)
        End Sub

        Public ReadOnly Property Application As _Application
            Get
                Return Worksheet.Application
            End Get
        End Property
        Public ReadOnly Property Rows As RangeCount
            Get
                Return New RangeCount(lastRow - Row + 1)
            End Get
        End Property
        Public ReadOnly Property Columns As RangeCount
            Get
                Return New RangeCount(lastCol - Column + 1)
            End Get
        End Property
        Public ReadOnly Property Count As Integer
            Get
                Return Rows.Count * Columns.Count
            End Get
        End Property
        Public ReadOnly Property Cells As Range
            Get
                Return Me
            End Get
        End Property
        Public ReadOnly Property EntireRow As Range
            Get
                Return New Range(Worksheet, Row, 1, lastRow, 16384)
            End Get
        End Property

        ''' <summary>The cell at a 1-based row and column inside this range.</summary>
        Default Public ReadOnly Property Item(RowIndex As Object, Optional ColumnIndex As Object = Nothing) As Range
            Get
                ' With one index, Excel counts cells across the range row by row, so Item(2) of
                ' A1:C3 is B1. This stub takes the index as a row and gives A2.
                Dim r = Row + CInt(RowIndex) - 1
                Dim c = Column + If(ColumnIndex Is Nothing, 0, CInt(ColumnIndex) - 1)
                Return New Range(Worksheet, r, c, r, c)
            End Get
        End Property

        Public Function Offset(Optional RowOffset As Object = 0, Optional ColumnOffset As Object = 0) As Range
            Return New Range(Worksheet, Row + CInt(RowOffset), Column + CInt(ColumnOffset), lastRow + CInt(RowOffset), lastCol + CInt(ColumnOffset))
        End Function

        ''' <summary>The range of the given size that starts at this range's first cell.</summary>
        Public ReadOnly Property Resize(Optional RowSize As Object = Nothing, Optional ColumnSize As Object = Nothing) As Range
            Get
                Return New Range(Worksheet, Row, Column, Row + If(RowSize Is Nothing, Rows.Count, CInt(RowSize)) - 1,
                                 Column + If(ColumnSize Is Nothing, Columns.Count, CInt(ColumnSize)) - 1)
            End Get
        End Property

        Public ReadOnly Property Address(Optional RowAbsolute As Object = True, Optional ColumnAbsolute As Object = True) As String
            Get
                Dim one = Function(r As Integer, c As Integer) If(CBool(ColumnAbsolute), "$", "") & ColumnLetters(c) & If(CBool(RowAbsolute), "$", "") & r
                If Count = 1 Then Return one(Row, Column)
                Return one(Row, Column) & ":" & one(lastRow, lastCol)
            End Get
        End Property

        Private Shared Function ColumnLetters(col As Integer) As String
            Dim s = ""
            Do While col > 0
                s = ChrW(65 + (col - 1) Mod 26) & s
                col = (col - 1) \ 26
            Loop
            Return s
        End Function

        ''' <summary>The first cell's value; setting it sets every cell of the range.</summary>
        Public Property Value As Object
            Get
                ' For a multi-cell range, Excel returns a two-dimensional array of values, but
                ' this stub returns only the first cell's value.
                Return Worksheet.WithCell(Row, Column, False, Function(d) d.Value)
            End Get
            Set(v As Object)
                ForEachCell(Sub(d) d.Value = v)
            End Set
        End Property
        Public Property Value2 As Object
            Get
                Return Value
            End Get
            Set(v As Object)
                Value = v
            End Set
        End Property
        Public ReadOnly Property Text As Object
            Get
                Dim v = Value
                Return If(v Is Nothing, "", Convert.ToString(v, Globalization.CultureInfo.CurrentCulture))
            End Get
        End Property

        Public ReadOnly Property Interior As CellColor
            Get
                Return New CellColor(Me, False)
            End Get
        End Property
        Public ReadOnly Property Font As CellColor
            Get
                Return New CellColor(Me, True)
            End Get
        End Property
        Public ReadOnly Property Comment As Comment
            Get
                Dim t = Worksheet.WithCell(Row, Column, False, Function(d) d.Comment)
                Return If(t Is Nothing, Nothing, New Comment(t))
            End Get
        End Property
        Public Function AddComment(Optional Text As Object = Nothing) As Comment
            ' Excel raises an error when AddComment is called on a cell that already has a
            ' comment; this stub overwrites the text.
            ForEachCell(Sub(d) d.Comment = If(Text Is Nothing, "", CStr(Text)))
            Return Comment
        End Function
        Public Sub ClearComments()
            ForEachCell(Sub(d) d.Comment = Nothing)
        End Sub

        ''' <summary>Makes this range the application's selection.</summary>
        Public Function [Select]() As Object
            Application.SelectRange(Me)
            Return True
        End Function

        Friend Sub ForEachCell(change As Action(Of CellData))
            For r = Row To lastRow
                For c = Column To lastCol
                    Worksheet.WithCell(r, c, True, Function(d)
                                                       change(d)
                                                       Return True
                                                   End Function)
                Next
            Next
        End Sub

        Friend Function Read(Of T)(f As Func(Of CellData, T)) As T
            Return Worksheet.WithCell(Row, Column, False, f)
        End Function

        ''' <summary>The cells one by one, row by row.</summary>
        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Dim all As New List(Of Range)
            For r = Row To lastRow
                For c = Column To lastCol
                    all.Add(New Range(Worksheet, r, c, r, c))
                Next
            Next
            Return all.GetEnumerator()
        End Function
    End Class

    Public Class RangeCount
        Public ReadOnly Property Count As Integer
        Friend Sub New(n As Integer)
            Count = n
        End Sub
    End Class

    Public Class Comment
        Private ReadOnly value As String
        Friend Sub New(text As String)
            value = text
        End Sub
        Public Function Text(Optional Text_ As Object = Nothing) As String
            ' The argument is ignored, so this never sets the text, unlike Excel, where passing
            ' Text replaces the comment's text.
            Return value
        End Function
    End Class

    Public Module Constants
        Public Const xlNone As Integer = -4142
        Public Const xlAutomatic As Integer = -4105
    End Module

    ''' <summary>
    ''' A cell's shading (Interior) or font colour (Font): an OLE colour, or none (xlNone for the
    ''' shading, xlAutomatic for the font).
    ''' </summary>
    Public Class CellColor
        Private ReadOnly rng As Range
        Private ReadOnly isFont As Boolean
        Friend Sub New(rng As Range, isFont As Boolean)
            Me.rng = rng
            Me.isFont = isFont
        End Sub
        Private ReadOnly Property NoColor As Integer
            Get
                Return If(isFont, xlAutomatic, xlNone)
            End Get
        End Property
        Private Function Stored(d As CellData) As Object
            Return If(isFont, d.FontColor, d.InteriorColor)
        End Function
        Private Sub Store(d As CellData, v As Object)
            If isFont Then d.FontColor = v Else d.InteriorColor = v
        End Sub
        Public Property Color As Object
            Get
                Return rng.Read(Function(d) If(Stored(d), CObj(If(isFont, 0, 16777215))))
            End Get
            Set(v As Object)
                rng.ForEachCell(Sub(d) Store(d, v))
            End Set
        End Property
        Public Property ColorIndex As Object
            Get
                ' Any stored colour reads back as index 1 here, whereas Excel gives the palette
                ' index for that colour.
                Return rng.Read(Function(d) If(Stored(d) Is Nothing, CObj(NoColor), CObj(1)))
            End Get
            Set(v As Object)
                ' Only xlNone for shading or xlAutomatic for the font is acted on. Any other index
                ' is ignored, where Excel would apply that palette colour.
                If CInt(v) = NoColor Then rng.ForEachCell(Sub(d) Store(d, Nothing))
            End Set
        End Property
    End Class

End Namespace
