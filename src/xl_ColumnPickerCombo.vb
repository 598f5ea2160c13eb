Imports DevComponents.AdvTree
Imports DevComponents.DotNetBar
Imports System.ComponentModel


<LicenseProvider(GetType(Licensing.ActivationLicenseProvider))> _
<DefaultEvent("SelectionChanged")> _
Partial Public Class xl_ColumnPickerCombo
    ''' <summary>
    ''' Stays Nothing until ExcelMaxColumns is set; both a_ColumnSelected setters search this list.
    ''' </summary>
    Private WithEvents listOfExcelColumns As BindingList(Of theExcelColumn)

    Dim mCornerRadius As Integer = 5
    Dim mDrawBorder As Boolean = True
    Public Event SelectionChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)

    ''' <summary>
    ''' Derived classes can override this to react to a choice. The popup-close handler raises the
    ''' event only through here.
    ''' </summary>
    Protected Overridable Sub OnSelectionChanged(ByVal eventArgs As System.EventArgs)
        RaiseEvent SelectionChanged(Me, eventArgs)
    End Sub

    Private Sub thortr_BaloonTooptip_ToolTipShowing(ByVal sender As System.Object, ByVal e As System.EventArgs)
        RaiseEvent SelectionChanged(Me, New System.EventArgs)
    End Sub
 
    ''' <summary>
    ''' Each set rebuilds the list and the tree from scratch. For example, 3 gives A, B and C,
    ''' numbered 1 to 3. ColText and ColVal are not reset here.
    ''' </summary>
    Public WriteOnly Property ExcelMaxColumns() As Integer
        Set(ByVal value As Integer)
            SetupExcelColumns(value)
        End Set
    End Property
    Public Property a_ColumnSelectedText() As String
        Get
            Return ColText
        End Get
        Set(ByVal value As String)
            ' A letter with no match passes Nothing, which clears the choice to "" and -1. Setting
            ' this never raises SelectionChanged.
            SelectColumn(listOfExcelColumns.FirstOrDefault(Function(c) c.ColumnLetter = value))
        End Set
    End Property

    Public Property a_ColumnSelectedValue() As Integer
        Get
            Return ColVal
        End Get
        Set(ByVal value As Integer)
            ' A number with no entry, such as 0 or one above ExcelMaxColumns, clears the choice
            ' without raising SelectionChanged.
            SelectColumn(listOfExcelColumns.FirstOrDefault(Function(c) c.ColumnNumber = value))
        End Set
    End Property

    ''' <summary>
    ''' Shows the column as the choice; Nothing clears the choice.
    ''' </summary>
    Private Sub SelectColumn(ByVal column As theExcelColumn)
        ' Nodes are matched by reference through Tag, so only objects from the current list find a
        ' node.
        cbTree_Column.SelectedNode = cbTree_Column.Nodes.Cast(Of Node)().FirstOrDefault(Function(n) n.Tag Is column)
        ColText = If(column Is Nothing, "", column.ColumnLetter)
        ColVal = If(column Is Nothing, -1, column.ColumnNumber)
    End Sub

    Private Sub xl_ColumnPickerCombo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub


    ''' <summary>
    ''' These cached values are what the getters return; "" and -1 mean no column is chosen.
    ''' </summary>
    Dim ColText As String = ""
    Dim ColVal As Integer = -1
    Dim mColumnText As String
    Dim mosIsEmpty As Boolean = False
    Private Sub ColumnpickerNew_PopupClose(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cbTree_Column.PopupClose
        ' The user chose a column from the list.
        If cbTree_Column.SelectedNode Is Nothing Then Exit Sub
        ' Closing the popup with no node selected leaves the cache alone and raises nothing.
        SelectColumn(CType(cbTree_Column.SelectedNode.Tag, theExcelColumn))
        OnSelectionChanged(System.EventArgs.Empty)
    End Sub
    Private Sub SetupExcelColumns(ByVal IntColumns As Integer)
        ' A count of zero or less skips the loop and leaves both the list and the tree empty.
        listOfExcelColumns = New BindingList(Of theExcelColumn)
        cbTree_Column.Nodes.Clear()
        For i As Integer = 1 To IntColumns
            Dim column As New theExcelColumn(ColumnNumberToLetter_xl(i), i)
            listOfExcelColumns.Add(column)
            cbTree_Column.Nodes.Add(New Node(column.ColumnLetter) With {.Tag = column})
        Next
    End Sub

    ''' <summary>
    ''' Turns a 1-based column number into letters counted base 26 with no zero digit, so 26 is Z
    ''' and 27 is AA.
    ''' </summary>
    Public Shared Function ColumnNumberToLetter_xl(ByVal icol As Integer) As String

        Select Case icol
            Case 1 : Return "A"
            Case 2 : Return "B"
            Case 3 : Return "C"
            Case 4 : Return "D"
            Case 5 : Return "E"
            Case 6 : Return "F"
            Case 7 : Return "G"
            Case 8 : Return "H"
            Case 9 : Return "I"
            Case 10 : Return "J"
            Case 11 : Return "K"
            Case 12 : Return "L"
            Case 13 : Return "M"
            Case 14 : Return "N"
            Case 15 : Return "O"
            Case 16 : Return "P"
            Case 17 : Return "Q"
            Case 18 : Return "R"
            Case 19 : Return "S"
            Case 20 : Return "T"
            Case 21 : Return "U"
            Case 22 : Return "V"
            Case 23 : Return "W"
            Case 24 : Return "X"
            Case 25 : Return "Y"
            Case 26 : Return "Z"
            ' Zero and negative numbers give "".
            Case Is < 1 : Return ""
            Case Else
                Dim iAlpha As Integer
                Dim iRemainder As Integer
                ' For 28, Int(27/26) is 1 and the remainder is 2, giving "A" & "B" = "AB". For 52
                ' the remainder is 26, giving "AZ". For 53, iAlpha is 2 and the remainder is 1,
                ' giving "BA".
                iAlpha = Int((icol - 1) / 26)
                iRemainder = icol - (iAlpha * 26)
                If iAlpha > 0 Then
                    ' The recursion builds the leading letters, and Chr(remainder + 64) maps 1 to
                    ' 26 onto A to Z.
                    Return ColumnNumberToLetter_xl(iAlpha) & Chr(iRemainder + 64)
                Else
                    Return Chr(iRemainder + 64)
                End If
        End Select

    End Function

End Class
