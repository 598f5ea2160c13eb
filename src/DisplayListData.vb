''' <summary>
''' Pairs a cell address with its content for list display; both stay Nothing until set, with no
''' checks.
''' </summary>
Public Class DisplayListData

#Region " Class members "
    Private sCellAddress As String
    Private sCellData As String

    'Return Cell Address
    Public Property srcCellAddress() As String
        Get
            Return sCellAddress
        End Get
        Set(ByVal Value As String)
            sCellAddress = Value
        End Set
    End Property

    'Return the Cell data
    Public Property srcCellData() As String
        Get
            Return sCellData
        End Get
        Set(ByVal Value As String)
            sCellData = Value
        End Set
    End Property

    'When the task was queued
    Public Property StartTime As DateTime

    'The queued request's RequestThreadID
    Public Property RequestThreadID As Integer
#End Region

End Class
