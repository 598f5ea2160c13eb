Imports DevComponents.AdvTree
Imports DevComponents.DotNetBar
Imports System.ComponentModel


<LicenseProvider(GetType(Licensing.ActivationLicenseProvider))> _
<DefaultEvent("SelectionChanged")> _
Partial Public Class xl_ColumnPickerCombo
    Private WithEvents listOfExcelColumns As BindingList(Of theExcelColumn)

    Dim mCornerRadius As Integer = 5
    Dim mDrawBorder As Boolean = True
    Public Event SelectionChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)

    Protected Overridable Sub OnSelectionChanged(ByVal eventArgs As System.EventArgs)
        RaiseEvent SelectionChanged(Me, eventArgs)
    End Sub

    Private Sub thortr_BaloonTooptip_ToolTipShowing(ByVal sender As System.Object, ByVal e As System.EventArgs)
        RaiseEvent SelectionChanged(Me, New System.EventArgs)
    End Sub
 
    Public WriteOnly Property ExcelMaxColumns() As Integer
        Set(ByVal value As Integer)
            SetupExcelColumns(value)
        End Set
    End Property
    Public Property a_ColumnSelectedText() As String
        Get
            Return ""
        End Get
        Set(ByVal value As String)

        End Set
    End Property

    Public Property a_ColumnSelectedValue() As Integer
        Get
            Return 0
        End Get
        Set(ByVal value As Integer)
        End Set
    End Property

    Private Sub xl_ColumnPickerCombo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub


    Dim ColText As String = ""
    Dim ColVal As Integer = -1
    Dim mColumnText As String
    Dim mosIsEmpty As Boolean = False
    Private Sub ColumnpickerNew_PopupClose(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cbTree_Column.PopupClose
    End Sub
    Private Sub SetupExcelColumns(ByVal IntColumns As Integer)
    End Sub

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
            Case Else
                Dim iAlpha As Integer
                Dim iRemainder As Integer
                iAlpha = Int((icol - 1) / 26)
                iRemainder = icol - (iAlpha * 26)
                If iAlpha > 0 Then
                    Return Chr(iAlpha + 64) & Chr(iRemainder + 64)
                Else
                    Return Chr(iRemainder + 64)
                End If
        End Select

    End Function

End Class
