Imports AddinExpress.MSO
Imports Excel = Microsoft.Office.Interop.Excel

''' <summary>
''' The host: fills an in-memory workbook from the CSV file on the command line, registers and
''' creates the add-in by its ProgId, shows the sheet and the add-in's command bars, and connects the
''' add-in once its window is up.
''' </summary>
Public Module Program

    ''' <summary>
    ''' Steps run in a fixed order. The sheet is filled first, the add-in is registered and then
    ''' created, and OnConnection waits until the window is shown. OnDisconnection runs only after
    ''' Application.Run returns, which happens when the window closes.
    ''' </summary>
    Public Sub Main(args As String())
        Application.EnableVisualStyles()
        Dim app As New Excel.Application
        app.Workbooks.Add()
        Dim sheet = CType(app.ActiveSheet, Excel.Worksheet)
        If args.Length > 0 Then
            Dim row = 1
            ' Each line of the file becomes one row, and each comma-separated field goes in the
            ' next column. For example, "a,,c" puts "a" in A and "c" in C and leaves B empty,
            ' because col still advances past an empty field.
            For Each line In IO.File.ReadAllLines(args(0))
                Dim col = 1
                For Each field In line.Split(","c)
                    If field <> "" Then sheet.Cells(row, col).Value = field
                    col += 1
                Next
                row += 1
            Next
        End If
        lorriTo.mideriaExcelApp1class1.AddinRegister(GetType(lorriTo.mideriaExcelApp1class1))
        Dim addin = ADXAddinModule.CreateAddin("IP Tools for Excel")
        Dim window As New HostForm(app, addin)
        ' Connecting inside Shown means the host form already exists when the add-in starts.
        ' Selecting A1 afterwards gives Excel a known selection for the grid to mirror.
        AddHandler window.Shown, Sub()
                                     addin.OnConnection(app)
                                     sheet.Range("A1").Select()
                                 End Sub
        Application.Run(window)
        addin.OnDisconnection()
    End Sub

End Module

''' <summary>
''' The sheet in a grid whose selection is Excel's Selection, and the command bars above it.
''' </summary>
Public Class HostForm
    Inherits Form

    Private ReadOnly app As Excel._Application
    ''' <summary>
    ''' The grid is fixed at 30 rows and 8 columns, so only A1:H30 of any sheet is ever shown or
    ''' selectable.
    ''' </summary>
    Private ReadOnly grid As New DataGridView With {.Dock = DockStyle.Fill, .AllowUserToAddRows = False, .ReadOnly = True,
        .RowCount = 30, .ColumnCount = 8, .SelectionMode = DataGridViewSelectionMode.CellSelect, .ShowCellToolTips = True}
    ''' <summary>
    ''' The grid follows Excel by polling ShowSheet every 300 ms.
    ''' </summary>
    Private ReadOnly refresh As New Timer With {.Interval = 300}
    Private shownSheet As Excel.Worksheet
    ''' <summary>
    ''' With shownSheet Nothing and the version at -1, the first tick always redraws.
    ''' </summary>
    Private shownVersion As Integer = -1

    Public Sub New(app As Excel._Application, addin As ADXAddinModule)
        Me.app = app
        Text = "Example host"
        Size = New Size(1260, 560)
        StartPosition = FormStartPosition.Manual
        Location = Point.Empty
        For c = 0 To grid.ColumnCount - 1
            ' Header letters come from ChrW(65 + c), so column 2 gets "C". This holds only up to
            ' 26 columns.
            grid.Columns(c).HeaderText = ChrW(65 + c)
            grid.Columns(c).Width = If(c = 0, 140, 260)
            grid.Columns(c).SortMode = DataGridViewColumnSortMode.NotSortable
        Next
        For r = 0 To grid.RowCount - 1
            grid.Rows(r).HeaderCell.Value = (r + 1).ToString()
        Next
        grid.RowHeadersWidth = 50
        Controls.Add(grid)
        ' Each command bar becomes one ToolStrip, labelled with its name and followed by its
        ' controls.
        For Each bar In addin.CommandBars()
            Dim strip As New ToolStrip With {.Text = bar.CommandBarName}
            strip.Items.Add(New ToolStripLabel(bar.CommandBarName & ":"))
            For Each control In bar.Controls
                strip.Items.Add(ToItem(control))
            Next
            Controls.Add(strip)
        Next
        AddHandler grid.SelectionChanged, AddressOf SelectInSheet
        AddHandler refresh.Tick, AddressOf ShowSheet
        refresh.Start()
    End Sub

    ''' <summary>
    ''' Popups recurse into drop-down buttons holding their children. Every other control is cast to
    ''' ADXCommandBarButton, which throws for any other control type. A click on the strip item
    ''' calls the button's PerformClick.
    ''' </summary>
    Private Function ToItem(control As ADXCommandBarControl) As ToolStripItem
        Dim popup = TryCast(control, ADXCommandBarPopup)
        If popup IsNot Nothing Then
            Dim dropDown As New ToolStripDropDownButton(popup.Caption)
            For Each child In popup.Controls
                dropDown.DropDownItems.Add(ToItem(child))
            Next
            Return dropDown
        End If
        Dim button = CType(control, ADXCommandBarButton)
        Dim item As New ToolStripButton(button.Caption)
        AddHandler item.Click, Sub() button.PerformClick()
        Return item
    End Function

    ''' <summary>The grid's selected block becomes Excel's selection.</summary>
    Private Sub SelectInSheet(sender As Object, e As EventArgs)
        ' Before the first ShowSheet tick shownSheet is Nothing, so selection changes are ignored.
        If grid.SelectedCells.Count = 0 OrElse shownSheet Is Nothing Then Return
        Dim cells = grid.SelectedCells.Cast(Of DataGridViewCell)()
        ' Excel gets the bounding rectangle of the selected cells, shifted to 1-based indexes. For
        ' example, grid cells (row 0, col 0) and (row 2, col 1) select A1:B3, including any
        ' unselected cells between them.
        shownSheet.Range(shownSheet.Cells(cells.Min(Function(c) c.RowIndex) + 1, cells.Min(Function(c) c.ColumnIndex) + 1),
                         shownSheet.Cells(cells.Max(Function(c) c.RowIndex) + 1, cells.Max(Function(c) c.ColumnIndex) + 1)).Select()
    End Sub

    ''' <summary>Redraws the active sheet when it or its cells changed.</summary>
    Private Sub ShowSheet(sender As Object, e As EventArgs)
        Dim sheet = CType(app.ActiveSheet, Excel.Worksheet)
        ' Nothing is redrawn while both the sheet and its Version are unchanged.
        If sheet Is shownSheet AndAlso sheet.Version = shownVersion Then Return
        ' The grid takes Excel's selection only when the active sheet changes, so a redraw does
        ' not undo a selection the user is making.
        Dim selectAgain = sheet IsNot shownSheet
        shownSheet = sheet
        shownVersion = sheet.Version
        Text = "Example host - " & sheet.Name
        For r = 0 To grid.RowCount - 1
            For c = 0 To grid.ColumnCount - 1
                Dim cell = sheet.Cells(r + 1, c + 1)
                Dim view = grid.Rows(r).Cells(c)
                view.Value = cell.Text
                ' A ColorIndex of xlNone or xlAutomatic maps to Color.Empty, which leaves the
                ' grid's default colour. Otherwise ColorTranslator.FromOle converts Excel's OLE
                ' colour value.
                view.Style.BackColor = If(CInt(cell.Interior.ColorIndex) = Excel.xlNone, Color.Empty, ColorTranslator.FromOle(CInt(cell.Interior.Color)))
                view.Style.ForeColor = If(CInt(cell.Font.ColorIndex) = Excel.xlAutomatic, Color.Empty, ColorTranslator.FromOle(CInt(cell.Font.Color)))
                view.ToolTipText = If(cell.Comment Is Nothing, "", cell.Comment.Text())
            Next
        Next
        If selectAgain AndAlso app.Selection IsNot Nothing Then
            Dim selected = CType(app.Selection, Excel.Range)
            ' ClearSelection and each Selected = True raise SelectionChanged, so SelectInSheet
            ' writes the selection back to Excel.
            grid.ClearSelection()
            For Each cell As Excel.Range In selected.Cells
                ' Cells beyond row 30 or column H are skipped, and Excel's 1-based Row and Column
                ' become 0-based grid indexes.
                If cell.Row <= grid.RowCount AndAlso cell.Column <= grid.ColumnCount Then grid.Rows(cell.Row - 1).Cells(cell.Column - 1).Selected = True
            Next
        End If
    End Sub

End Class
