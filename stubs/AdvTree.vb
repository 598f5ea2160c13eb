' Stand-in for DevComponents AdvTree (not served by any registry here): the node and column types
' that the column picker declares, with the members it uses.
Namespace DevComponents.AdvTree

    ''' <summary>A tree node; its Text is what a list shows.</summary>
    Public Class Node
        Public Sub New()
        End Sub
        Public Sub New(text As String)
            Me.Text = text
        End Sub
        Public Property Text As String = ""
        Public Property Name As String
        Public Property Tag As Object
        Public Property Expanded As Boolean
        Public ReadOnly Property Nodes As New List(Of Node)
        Public Overrides Function ToString() As String
            Return Text
        End Function
    End Class

    Public Class ColumnHeader
        Public Property Text As String
        Public Property Visible As Boolean = True
    End Class

    Public Class NodeConnector
    End Class

    Public Class AdvTree
        Inherits TreeView
    End Class

End Namespace
