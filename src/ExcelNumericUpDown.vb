' Wraps an inner numeric editor from DevComponents.Editors in a user control that exposes integer
' properties, with PickedValue as the default two-way binding property. PickedValue, MaxValue,
' MinValue and IncrementBy read and write straight through to the editor, so the editor holds all
' the state. Setting PickedValue widens the editor's range first, and the editor's value changes
' are forwarded as this control's ValueChanged event.
Imports System.ComponentModel
Imports DevComponents.Editors

<DefaultBindingProperty("PickedValue"), _
 ComponentModel.LicenseProviderAttribute(GetType(Licensing.ActivationLicenseProvider))> _
Partial Public Class ExcelNumericUpDown
    Inherits UserControl
    Implements INotifyPropertyChanged

    ' PropertyChanged
    Public Event PropertyChanged(ByVal sender As Object, ByVal e As System.ComponentModel.PropertyChangedEventArgs) Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    <Category("A1"), _
     ComponentModel.Browsable(True), _
     ComponentModel.Bindable(True, ComponentModel.BindingDirection.TwoWay)> _
    Public Property PickedValue As Integer
        Get
            Return Integer.Parse(Me.nud.ValueObject)
        End Get
        Set(value As Integer)
            ' Widens the range instead of clamping: with MaxValue 10, setting 15 first raises
            ' MaxValue to 15 and then stores the value.
            If value > Me.nud.MaxValue Then
                ' adjust max
                Me.nud.MaxValue = value
            ElseIf value < Me.nud.MinValue Then
                ' also adjust min
                Me.nud.MinValue = value
            End If
            ' The value is stored as text formatted with the application culture, and the getter
            ' parses it back to an integer.
            Me.nud.ValueObject = value.ToString(My.Application.Culture)
        End Set
    End Property

    <Category("A1")> _
    Public Property MaxValue() As Integer
        Get
            Return Integer.Parse(Me.nud.MaxValue)
        End Get
        Set(value As Integer)
            Me.nud.MaxValue = value
        End Set
    End Property

    <Category("A1")> _
    Public Property MinValue() As Integer
        Get
            Return Integer.Parse(Me.nud.MinValue)
        End Get
        Set(value As Integer)
            Me.nud.MinValue = value
        End Set
    End Property

    <Category("A1")> _
    Public Property IncrementBy() As Integer
        Get
            Return Double.Parse(Me.nud.IncrementSmall)
        End Get
        Set(value As Integer)
            Me.nud.IncrementSmall = value
        End Set
    End Property

    Public Event ValueChanged(ByVal sender As Object, ByVal e As EventArgs)

    Private Sub nud_ValueChanged(sender As Object, e As EventArgs) Handles nud.ValueChanged
        ' The sender passed on is the inner editor, not this control.
        RaiseEvent ValueChanged(sender, e)
    End Sub

End Class
