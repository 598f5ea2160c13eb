Option Strict On
Option Explicit On

Imports DevComponents.DotNetBar
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel

''' <summary>
''' Lets the user pick sort levels in a grid and then sorts the rows of the active sheet's used
''' range by them, treating valid IP addresses as numbers. Load fixes the used range in myBaseRng,
''' builds the helper objects, wires the grid handlers and adds one level row per column. Adding a
''' row or changing the header count makes create_IP run over the grid again. The Sort button reads
''' the checked levels, copies the data rows into memory, orders them with a stable multi-level
''' comparison and writes them back into the same cells.
''' </summary>
<System.ComponentModel.LicenseProvider(GetType(Global.Licensing.ActivationLicenseProvider))> _
Public Class frmIPsort
    Inherits DevComponents.DotNetBar.Office2007RibbonForm

    Public Const C_NewLine2lf As String = Chr(10) & Chr(10)
    Public Const C_NewLine1lf As String = Chr(10)
    ''' <summary>
    ''' Built in Load. create_IP, the IP check and the IP-to-integer conversion all go through this
    ''' object, so the handlers that use it must not fire before Load sets it.
    ''' </summary>
    Private m_IP_FUNCTIONS As class_MIDERIA_IP_FUNCTIONS
    Friend _generalUse As class_MIDERIA_GeneralUse

    Public list_ColsAvailable As Collections.ArrayList
    ''' <summary>
    ''' Goes up by one for each RowsRemoved event.
    ''' </summary>
    Private m_GridRowDeleted As Integer
    Private Const C_GridHeight As Integer = 339
    Private myBaseRng As Microsoft.Office.Interop.Excel.Range
    Private m_OrderColumn As System.Windows.Forms.DataGridViewComboBoxColumn
    Private m_IsInitialized As Boolean
    Private m_Worksheet As Microsoft.Office.Interop.Excel.Worksheet
    ''' <summary>
    ''' Set by SortUsedRange to the used range minus its header rows, and used there for both the
    ''' read and the write-back.
    ''' </summary>
    Private m_SortRange As Microsoft.Office.Interop.Excel.Range

    <System.Runtime.InteropServices.DllImport("user32.dll", EntryPoint:="SendMessage", CharSet:=System.Runtime.InteropServices.CharSet.Auto, SetLastError:=True)> _
    Private Shared Function SendMessage(ByVal hWnd As IntPtr, ByVal msg As UInteger, ByVal wParam As IntPtr, ByVal lParam As IntPtr) As IntPtr
    End Function


    Private Sub frmIPsort_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        'Set now so we don't disable on workbook change
        myBaseRng = CType(ExcelApp.ActiveWorkbook.ActiveSheet, Microsoft.Office.Interop.Excel.Worksheet).UsedRange
        ' The handlers that call create_IP use this object, so they must only run after Load.
        Me.m_IP_FUNCTIONS = New class_MIDERIA_IP_FUNCTIONS(ExcelApp)
        ' The Handles-free handlers on the next two lines are attached only after the helper
        ' objects exist.
        Me._generalUse = New class_MIDERIA_GeneralUse
        Me.dg_Order.Items.AddRange("Ascending", "Descending")
        Me.GroupPanel1.Visible = True
        AddHandler Me.chk_HeaderRow_cnt.ValueChanged, AddressOf chk_HeaderRow_cnt_ValueChanged
        AddHandler Me.dg_1.RowsAdded, AddressOf dg_1_RowsAdded
        ' One sort level for each column of the used range.
        For i As Integer = 1 To myBaseRng.Columns.Count
            ' Each call adds one grid row, which raises RowsAdded and so runs create_IP once per
            ' column.
            btn_AddLevel_Click(btn_AddLevel, e)
        Next
    End Sub

    ''' <summary>
    ''' The running add-in's Excel application.
    ''' </summary>
    Private ReadOnly Property ExcelApp() As Microsoft.Office.Interop.Excel._Application
        Get
            ' Comes from mideriaExcelApp1class1.CurrentInstance, so every read gets that
            ' instance's current application.
            Return mideriaExcelApp1class1.CurrentInstance.ExcelApp
        End Get
    End Property

    Private Sub chk_HeaderRow_cnt_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim tmp As String = ""
        ' Each change to the header count rebuilds the grid's IP data through create_IP, passing a
        ' new empty string each time.
        Me.m_IP_FUNCTIONS.create_IP(dg_1, tmp)
    End Sub

    Private Sub dg_1_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg_1.CellContentClick

    End Sub

    Private Sub dg_1_CellValidating(ByVal sender As Object, _
                                     ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs)
        Dim newInteger As Integer

        ' TryParse rejects blank or non-numeric text; "-1" parses but fails the sign test, so both
        ' paths show the message.
        If Not Integer.TryParse(e.FormattedValue.ToString(), newInteger) OrElse newInteger < 0 Then
            MessageBox.Show("Enter an integer between 0 to 31, example 1")
            ' Cancel keeps the cell in edit mode until it holds an integer of zero or more.
            e.Cancel = True
        End If
    End Sub

    Private Sub dg_1_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dg_1.DataError
        ' Handling this event replaces the grid's default data error dialog with this message.
        MessageBox.Show("dg_1_data_Error")
    End Sub
    Private Function dg_1_isStartRowSelected() As Boolean

        ' Returns True whatever the grid holds.
        Return True

    End Function

    Private Sub dg_1_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles dg_1.EditingControlShowing

    End Sub
    Private Sub cbo_Level_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub dg_1_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs)
        'On add, set the ip
        Dim tmp As String = ""

        Me.m_IP_FUNCTIONS.create_IP(dg_1, tmp)
    End Sub
    Private Sub dg_1_RowsRemoved(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsRemovedEventArgs) Handles dg_1.RowsRemoved
        ' One event can cover several rows (e.RowCount), yet the count still rises by only one.
        Me.m_GridRowDeleted = 1 + Me.m_GridRowDeleted

    End Sub
    Private Sub dg_1_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dg_1.SelectionChanged

    End Sub

    ''' <summary>
    ''' Converts a 1-based column number to its Excel column letters, e.g. 28 gives AB and 52 gives
    ''' AZ. Zero or a negative number returns an empty string.
    ''' </summary>
    Public Shared Function ExcelColNum_ToLetter(ByVal colNum As Integer) As String
        Dim letters As String = ""
        Dim remainder As Integer
        Do While colNum > 0
            ' Subtracting 1 first maps 1 to A and 26 to Z, because column letters have no zero
            ' digit. For 27 the remainder is 0, giving A, and 1 is left over for a second A.
            remainder = (colNum - 1) Mod 26
            ' Prepending builds the result right to left, so for 28 the first pass gives "B" and
            ' the second makes it "AB".
            letters = Chr(65 + remainder) & letters
            ' Removing the remainder before dividing leaves the higher places, e.g. for 28 it is
            ' (28 - 1) \ 26 = 1.
            colNum = (colNum - remainder) \ 26
        Loop
        Return letters
    End Function

    Private Sub btn_AddLevel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Rows.Add raises RowsAdded before the next two lines run, so create_IP sees the new row
        ' before its values are set.
        Dim index As Integer = dg_1.Rows.Add()
        ' A new level starts unchecked, so SortUsedRange ignores it until the user ticks it.
        dg_1.Rows(index).Cells(dg_chk_IP.Index).Value = False
        dg_1.Rows(index).Cells(dg_Order.Index).Value = "Ascending"
    End Sub
    Private Sub Tool_btn_Click(ByVal sender As DevComponents.DotNetBar.ButtonX, ByVal e As EventArgs)

    End Sub

    Private Sub Tool_btn_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Sort.Click, btn_DeleteLevel.Click, btn_AddLevel.Click, btn_Cancel.Click
        ' One handler serves four buttons by checking which one sent the event. Any sender not
        ' tested here, which is btn_Cancel, closes the form.
        If sender Is btn_AddLevel Then
            btn_AddLevel_Click(sender, e)
        ElseIf sender Is btn_DeleteLevel Then
            ' CurrentRow is Nothing when the grid has no rows, so Delete then does nothing.
            If dg_1.CurrentRow IsNot Nothing Then dg_1.Rows.Remove(dg_1.CurrentRow)
        ElseIf sender Is btn_Sort Then
            SortUsedRange()
        Else
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Sorts the used range's rows below the header rows by the checked levels, in their order:
    ''' IP addresses by their numeric value, other text as text (case sensitive when asked).
    ''' </summary>
    Private Sub SortUsedRange()
        ' Commits any open cell edit, so the checkbox and order values read below match what the
        ' grid shows.
        dg_1.EndEdit()
        Dim headerRows As Integer = chk_HeaderRow_cnt.Value
        Dim rowCount As Integer = myBaseRng.Rows.Count - headerRows
        Dim columnCount As Integer = myBaseRng.Columns.Count
        ' With fewer than two data rows there is nothing to reorder, and the sheet is left
        ' untouched.
        If rowCount < 2 Then Return
        ' The cell position is relative to myBaseRng. For a used range A1:D10 with one header row,
        ' rowCount is 9 and the sort range is A2:D10.
        Me.m_SortRange = myBaseRng.Item(headerRows + 1, 1).Resize(rowCount, columnCount)
        Dim levels As New List(Of KeyValuePair(Of Integer, Boolean))
        For Each level As System.Windows.Forms.DataGridViewRow In dg_1.Rows
            If CBool(level.Cells(dg_chk_IP.Index).Value) Then
                ' The row's Tag is read as a sheet column number and turned into a 0-based index
                ' into a row's values. With the range starting at column 3 and Tag 5, the key is
                ' 2. The Boolean is True for Descending.
                levels.Add(New KeyValuePair(Of Integer, Boolean)(CInt(level.Tag) - myBaseRng.Column, CStr(level.Cells(dg_Order.Index).Value) = "Descending"))
            End If
        Next
        If levels.Count = 0 Then Return
        Dim rows As New List(Of Object())
        ' Each row's values are copied into one array, so whole rows move together and the sheet
        ' is written only after sorting.
        For r As Integer = 1 To rowCount
            Dim values(columnCount - 1) As Object
            For c As Integer = 1 To columnCount
                values(c - 1) = m_SortRange.Item(r, c).Value
            Next
            rows.Add(values)
        Next
        Dim textComparison As StringComparison = If(chk_CaseSensitive.Checked, StringComparison.Ordinal, StringComparison.OrdinalIgnoreCase)
        Dim compare As Comparison(Of Object()) =
            Function(a As Object(), b As Object()) As Integer
                For Each level As KeyValuePair(Of Integer, Boolean) In levels
                    ' An empty cell gives Nothing, which Convert.ToString turns into an empty
                    ' string, so it compares as text.
                    Dim textA As String = Convert.ToString(a(level.Key)), textB As String = Convert.ToString(b(level.Key))
                    Dim result As Integer
                    ' A numeric compare is used only when both cells are valid addresses. A mixed
                    ' pair falls back to text order.
                    If m_IP_FUNCTIONS.checkIPisGoodAddress(textA) AndAlso m_IP_FUNCTIONS.checkIPisGoodAddress(textB) Then
                        result = m_IP_FUNCTIONS.convertIPtoInteger(textA).CompareTo(m_IP_FUNCTIONS.convertIPtoInteger(textB))
                    Else
                        result = String.Compare(textA, textB, textComparison)
                    End If
                    ' The first level that tells the rows apart decides. Descending flips the
                    ' sign, so 1 becomes -1.
                    If result <> 0 Then Return If(level.Value, -result, result)
                Next
                Return 0
            End Function
        ' OrderBy is stable, so rows that tie on every level keep their original order.
        Dim sorted As List(Of Object()) = rows.OrderBy(Function(row) row, Comparer(Of Object()).Create(compare)).ToList()
        For r As Integer = 1 To rowCount
            For c As Integer = 1 To columnCount
                ' Writes the sorted arrays back cell by cell into the same positions they were
                ' read from.
                m_SortRange.Item(r, c).Value = sorted(r - 1)(c - 1)
            Next
        Next
    End Sub

    ''' <summary>
    ''' Pairs a column's display text with its number, both set by the constructor and returned by
    ''' the two read-only properties.
    ''' </summary>
    Protected Structure cbo_Column
        Public DisplayText As String
        Public ID As Integer

        Public ReadOnly Property getDisplayText() As String
            Get
                Return DisplayText
            End Get
        End Property

        Public ReadOnly Property GetID() As Integer
            Get
                Return ID
            End Get
        End Property

        Public Sub New(ByVal text As String, ByVal columnId As Integer)
            DisplayText = text
            ID = columnId
        End Sub
    End Structure

End Class
