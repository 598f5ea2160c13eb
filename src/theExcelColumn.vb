''' <summary>
''' Pairs a column letter with its number, defaulting to empty text and -1 until set.
''' </summary>
<ComponentModel.LicenseProviderAttribute(GetType(Licensing.ActivationLicenseProvider))> _
Public Class theExcelColumn

    Public Property ColumnLetter As String = ""
    Public Property ColumnNumber As Integer = -1

    Sub New()
        ' empty
    End Sub

    Sub New(c As String, i As Integer)
        Me.ColumnLetter = c
        Me.ColumnNumber = i
    End Sub

End Class
