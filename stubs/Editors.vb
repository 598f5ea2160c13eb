' Stand-in for DevComponents Editors (not served by any registry here): numeric inputs built on
' Windows Forms' NumericUpDown; Value, MinValue, MaxValue, ValueObject, IncrementSmall and
' ValueChanged really work, the other members only keep their values.
Namespace DevComponents.Editors

    Public Class InputButtonSettings
        Public Property Checked As Boolean
        Public Property Visible As Boolean
        Public Property ImagePosition As DevComponents.DotNetBar.eImagePosition
    End Class

    ''' <summary>A whole-number input; values outside MinValue..MaxValue are clamped.</summary>
    Public Class IntegerInput
        Inherits NumericUpDown
        Public Sub New()
            Minimum = Integer.MinValue
            Maximum = Integer.MaxValue
        End Sub
        Public ReadOnly Property BackgroundStyle As New DevComponents.DotNetBar.ElementStyle
        Public ReadOnly Property ButtonFreeText As New InputButtonSettings
        Public Property ButtonStyle As DevComponents.DotNetBar.eBackgroundStyle
        Public Property DisplayFormat As String
        Public Property ShowUpDown As Boolean
        Public Property AntiAlias As Boolean
        Public Property Alignment As StringAlignment
        Public Property FocusHighlightColor As Color
        Public Property FocusHighlightEnabled As Boolean
        Public Property IsInputReadOnly As Boolean
        Public Shadows Property Value As Integer
            Get
                Return CInt(MyBase.Value)
            End Get
            Set(value As Integer)
                MyBase.Value = Math.Min(Math.Max(value, Minimum), Maximum)
            End Set
        End Property
        Public Property MinValue As Integer
            Get
                Return CInt(Minimum)
            End Get
            Set(value As Integer)
                Minimum = value
            End Set
        End Property
        Public Property MaxValue As Integer
            Get
                Return CInt(Maximum)
            End Get
            Set(value As Integer)
                Maximum = value
            End Set
        End Property
        ''' <summary>
        ''' Setting Nothing stores 0, because Convert.ToInt32 turns Nothing into 0. The getter never
        ''' returns Nothing, so there is no empty state in this stub, unlike the DotNetBar input,
        ''' whose ValueObject can be null.
        ''' </summary>
        Public Property ValueObject As Object
            Get
                Return Value
            End Get
            Set(value As Object)
                Me.Value = Convert.ToInt32(value, Globalization.CultureInfo.CurrentCulture)
            End Set
        End Property
        Public Property IncrementSmall As Integer
            Get
                Return CInt(Increment)
            End Get
            Set(value As Integer)
                Increment = value
            End Set
        End Property
    End Class

    ''' <summary>A number input with fractions; values outside MinValue..MaxValue are clamped.</summary>
    Public Class DoubleInput
        Inherits NumericUpDown
        Public Sub New()
            DecimalPlaces = 1
            Minimum = Decimal.MinValue
            Maximum = Decimal.MaxValue
        End Sub
        Public ReadOnly Property BackgroundStyle As New DevComponents.DotNetBar.ElementStyle
        Public Property ShowUpDown As Boolean
        Public Shadows Property Value As Double
            Get
                Return CDbl(MyBase.Value)
            End Get
            Set(value As Double)
                MyBase.Value = Math.Min(Math.Max(CDec(value), Minimum), Maximum)
            End Set
        End Property
        Public Property MinValue As Double
            Get
                Return CDbl(Minimum)
            End Get
            Set(value As Double)
                Minimum = CDec(value)
            End Set
        End Property
        Public Property MaxValue As Double
            Get
                Return CDbl(Maximum)
            End Get
            Set(value As Double)
                Maximum = CDec(value)
            End Set
        End Property
        Public Property IncrementSmall As Double
            Get
                Return CDbl(Increment)
            End Get
            Set(value As Double)
                Increment = CDec(value)
            End Set
        End Property
    End Class

End Namespace
