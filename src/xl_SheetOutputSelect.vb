' A Windows Forms user control that lets the user pick an output column on a worksheet, optional
' row and column offsets, an entire-row flag and a colour, and keeps those choices in settings
' stored per control name. The designer sets the default properties, which go into backing fields.
' EndInit then builds the settings object, fills it from those defaults when nothing has been
' stored yet, and pushes the stored values into the child controls. Settings_Loading stays True
' until that push ends, so the change handlers ignore the events it raises. After that, every
' handler copies its control's value into the settings and saves at once, so the defaults and Name
' must be set before EndInit.
Imports System.ComponentModel

<System.ComponentModel.LicenseProvider(GetType(Licensing.ActivationLicenseProvider))> _
Partial Public Class xl_SheetOutputSelect
    Inherits System.Windows.Forms.UserControl
    Implements System.ComponentModel.ISupportInitialize
#Region "Private Member Variables"

    ''' <summary>
    '''  These are the settings that are serialized by VS
    ''' </summary>
    ''' <remarks>Serialization location:
    '''  - My project -> sub folder settings Files
    '''  - app.config
    ''' </remarks>
    Private OutputSettings As Settings_xl_SheetOutputSelect

    ''' <summary>
    ''' Starts True so that values set on child controls before and during EndInit are not written
    ''' back to the settings; EndInit clears it as its last step.
    ''' </summary>
    Private Settings_Loading As Boolean = True

#End Region 'Private Member Variables

#Region "Public Editable Properties"


    <Category("A1")> _
    Public Property ColorPickerVisible() As Boolean
        Get
            Return mColorPickerVisible
        End Get
        Set(value As Boolean)
            mColorPickerVisible = value
            ' Hiding the button also disables it, so a hidden picker cannot change the stored
            ' colour.
            ColorPickerButton1.Visible = value
            ColorPickerButton1.Enabled = value
        End Set
    End Property

    <Category("A1")> _
    Public Property ColorPickerColor_Default() As System.Drawing.Color
        Get
            Return mColorPickerColor_Default
        End Get
        Set(value As System.Drawing.Color)
            mColorPickerColor_Default = value
        End Set
    End Property

    <EditorBrowsable(EditorBrowsableState.Always)> _
    <Category("A1")> _
    <Browsable(True)> _
    Public Property ColumnSelectedValue_Default() As Integer
        Get
            Return msColumnSelectedValue_Default
        End Get
        Set(value As Integer)
            ' Stored only; EndInit uses it as a one-based column number, and only when no settings
            ' exist yet for this control's name.
            msColumnSelectedValue_Default = value
        End Set
    End Property

    <Category("A1")> _
    Public Property EntireRowVisible() As Boolean
        Get
            Return chk_EntireRow.Visible
        End Get
        Set(value As Boolean)
            chk_EntireRow.Visible = value
            chk_EntireRow.Enabled = value
        End Set
    End Property

    <EditorBrowsable(EditorBrowsableState.Always)> _
    <Browsable(True)> _
    <Category("A1")> _
    Public Property EntireRow_Default() As Boolean
        Get
            Return mbEntireRow_Default
        End Get
        Set(value As Boolean)
            ' The checkbox shows the default at once, but EndInit later overwrites it with the
            ' stored value; while Settings_Loading is True the CheckedChanged handler does not
            ' save this.
            chk_EntireRow.CheckState = IIf(value, CheckState.Checked, CheckState.Unchecked)
            mbEntireRow_Default = value
        End Set
    End Property

    <Browsable(True)> _
    <EditorBrowsable(EditorBrowsableState.Always)> _
    <Category("A1")> _
    Public Property OffSetChecked_Default() As Boolean
        Get
            Return msOffsetChecked_Default
        End Get
        Set(value As Boolean)
            ' Like the other defaults, it is read only by EndInit when the settings are still
            ' empty.
            msOffsetChecked_Default = value
        End Set
    End Property


    <Category("A1")> _
    <EditorBrowsable(EditorBrowsableState.Always)> _
    <Browsable(True)> _
    Public Property OffSetRowValue_Default() As Integer
        Get
            Return msOffsetRowValue_Default
        End Get
        Set(value As Integer)
            msOffsetRowValue_Default = value
            ' The numeric box takes the default at once; its ValueChanged handler skips saving
            ' because Settings_Loading is still True at design-time initialisation.
            Me.nud_OffsetRow.Value = value
        End Set
    End Property

    <Category("A1")> _
    <Browsable(True)> _
    <EditorBrowsable(EditorBrowsableState.Always)> _
    Public Property OffSetColValue_Default() As Integer
        Get
            Return msOffSetColValue_Default
        End Get
        Set(value As Integer)
            msOffSetColValue_Default = value
            Me.nud_OffsetCol.Value = value
        End Set
    End Property

    <Category("A1")> _
    <EditorBrowsable(EditorBrowsableState.Always)> _
    <Browsable(True)> _
    Public Property LabelString() As String
        Get
            Return lbl_Label.Text
        End Get
        Set(value As String)
            lbl_Label.Text = value
        End Set
    End Property
#End Region 'Public Editable Properties

#Region "  Const and Enums "




#End Region '  Const and Enums 

#Region " LabelNaming "

    ''' <summary>
    ''' Takes a zero-based index: 0 gives "A", 25 gives "Z", 26 gives "A" then "A" = "AA", and 255
    ''' gives 255\26 = 9 -&gt; "I" and 255 Mod 26 = 21 -&gt; "V" = "IV", the last of the 256 columns
    ''' set in New.
    ''' </summary>
    Public Shared Function ColumnNumberToLetter_xl(ByVal index As Integer) As String
        '-------------------------------------------------------------------------------
        ' Returns the column letter for a given column number.
        '-------------------------------------------------------------------------------
        Dim ret As String = Nothing
        ' From 26 upward the first letter comes from the quotient and the second from the
        ' remainder, which covers AA to IV for indexes up to 255.
        If index >= 26 Then
            ret = Chr(64 + (index \ 26))
            ret = ret & Chr(65 + (index Mod 26))
        Else
            ret = Chr(65 + (index Mod 26))
        End If
        Return ret
    End Function

    'Form-level variables
    Private mColorPickerColor_Default As System.Drawing.Color
    Private msColumnSelectedValue_Default As Integer
    Private msColumnSelectedText As String
    Private msOffsetChecked_Default As Boolean
    Private msOffsetRowValue_Default As Integer
    Private msOffSetColValue_Default As Integer
    Private mbEntireRow_Default As Boolean
    Private mColorPickerVisible As Boolean
    Private mbInitializing As Boolean

#End Region 'LabelNaming

#Region " New "

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        ColorPickerButton1.SelectedColorImageRectangle = New Rectangle(0, 3, 12, 12)
        ' the columns of an Excel 2003 sheet, A to IV
        cbTree_Column.ExcelMaxColumns = 256


    End Sub

    ''' <summary>
    ''' Nothing to do here, because Settings_Loading is already True from its field initializer
    ''' until EndInit finishes.
    ''' </summary>
    Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
    End Sub

    ''' <summary>
    ''' Loads what was saved under the control's name, or the designer's defaults when nothing was,
    ''' and shows it; from here on each change is saved.
    ''' </summary>
    Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        Settings_Loading = True
        ' Keying by Me.Name gives each named instance its own stored values, so Name has to be
        ' final before EndInit runs.
        OutputSettings = New Settings_xl_SheetOutputSelect With {.SettingsKey = Me.Name}
        ' A Nothing column text marks settings never saved; the text is derived from the one-based
        ' default, e.g. default 3 -> ColumnNumberToLetter_xl(2) = "C", while 0 or less gives an
        ' empty text.
        If OutputSettings._ColumnSelectedText Is Nothing Then
            OutputSettings.initializeME(mColorPickerColor_Default,
                                       If(msColumnSelectedValue_Default > 0, ColumnNumberToLetter_xl(msColumnSelectedValue_Default - 1), ""),
                                       msColumnSelectedValue_Default, msOffsetChecked_Default, msOffsetRowValue_Default,
                                       msOffSetColValue_Default, mbEntireRow_Default)
        End If
        ' Each assignment below may raise its control's change event; the handlers exit early
        ' because Settings_Loading is still True.
        cbTree_Column.a_ColumnSelectedValue = OutputSettings._ColumnSelectedValue
        chk_Offset.Checked = OutputSettings._OffsetChecked
        nud_OffsetRow.Value = OutputSettings._OffsetRowValue
        nud_OffsetCol.Value = OutputSettings._OffsetColValue
        ColorPickerButton1.SelectedColor = OutputSettings._ColorPicked
        chk_EntireRow.Checked = OutputSettings._EntireRowChecked
        ' From here on every user change is saved straight away by the handlers below.
        Settings_Loading = False
    End Sub

#End Region 'New

#Region " Edit "

    ''' <summary>
    ''' Saves both the column letter text and its number from the column picker so that EndInit can
    ''' restore them together.
    ''' </summary>
    Private Sub Changed_cbTree_SelectedIndex(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbTree_Column.SelectionChanged
        If Settings_Loading Then Exit Sub
        OutputSettings._ColumnSelectedText = cbTree_Column.a_ColumnSelectedText
        OutputSettings._ColumnSelectedValue = cbTree_Column.a_ColumnSelectedValue
        OutputSettings.Save()
    End Sub

    Private Sub chk_Offset_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_Offset.CheckedChanged
        ' Every handler below has the same guard, so values pushed during EndInit are not saved
        ' back.
        If Settings_Loading Then Exit Sub
        OutputSettings._OffsetChecked = chk_Offset.Checked
        OutputSettings.Save()
    End Sub

    Private Sub nud_OffsetRow_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nud_OffsetRow.ValueChanged
        If Settings_Loading Then Exit Sub
        OutputSettings._OffsetRowValue = nud_OffsetRow.Value
        OutputSettings.Save()
    End Sub

    Private Sub nud_OffsetCol_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nud_OffsetCol.ValueChanged
        If Settings_Loading Then Exit Sub
        OutputSettings._OffsetColValue = nud_OffsetCol.Value
        OutputSettings.Save()
    End Sub

    Private Sub ColorPickerButton1_SelectedColorChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ColorPickerButton1.SelectedColorChanged
        If Settings_Loading Then Exit Sub
        OutputSettings._ColorPicked = ColorPickerButton1.SelectedColor
        OutputSettings.Save()
    End Sub

    Private Sub chk_EntireRow_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_EntireRow.CheckedChanged
        If Settings_Loading Then Exit Sub
        OutputSettings._EntireRowChecked = chk_EntireRow.Checked
        OutputSettings.Save()
    End Sub

#End Region 'Edit
End Class
