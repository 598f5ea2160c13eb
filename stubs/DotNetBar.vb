' Stand-in for DevComponents DotNetBar (not served by any registry here). Each control is a thin
' subclass of the nearest Windows Forms control; style-only members are plain settable properties,
' and members that the add-in reads (Checked, Value, SelectedColor, events) really work.
Imports System.ComponentModel

Namespace DevComponents.DotNetBar

    Public Enum eCornerType
        [Default]
        Square
        Rounded
        Diagonal
    End Enum
    Public Enum eStyleBorderType
        None
        Solid
    End Enum
    Public Enum eBorderType
        None
        SingleLine
    End Enum
    Public Enum eStyleTextAlignment
        Near
        Center
        Far
    End Enum
    Public Enum eColorSchemePart
        None
        PanelBackground
        PanelBackground2
        PanelBorder
        PanelText
    End Enum
    Public Enum eDotNetBarStyle
        Office2007
    End Enum
    Public Enum eButtonColor
        Flat
        Office2007WithBackground
    End Enum
    Public Enum eButtonStyle
        [Default]
        ImageAndText
    End Enum
    Public Enum eButtonTextAlignment
        Center
        Left
    End Enum
    Public Enum eBorderSide
        None
        Left
    End Enum
    Public Enum eGradientType
        Linear
    End Enum
    Public Enum eGroupPanelCanvasColor
        Office2007
    End Enum
    Public Enum eTooltipColor
        Office2003
    End Enum
    Public Enum eImagePosition
        Far
    End Enum
    Public Enum eBackgroundStyle
        [Default]
    End Enum

    ''' <summary>Style settings of a control; kept, not drawn.</summary>
    Public Class ElementStyle
        Public Property [Class] As String = ""
        Public Property CornerType As eCornerType
        Public Property CornerDiameter As Integer
        Public Property TextAlignment As eStyleTextAlignment
        Public Property TextLineAlignment As eStyleTextAlignment
        Public Property Alignment As StringAlignment
        Public Property Border As eBorderType
        Public Property BorderBottom As eStyleBorderType
        Public Property BorderLeft As eStyleBorderType
        Public Property BorderRight As eStyleBorderType
        Public Property BorderTop As eStyleBorderType
        Public Property BorderBottomWidth As Integer
        Public Property BorderLeftWidth As Integer
        Public Property BorderRightWidth As Integer
        Public Property BorderTopWidth As Integer
        Public Property BorderBottomColor As Color
        Public Property BorderLeftColor As Color
        Public Property BorderRightColor As Color
        Public Property BorderTopColor As Color
        Public Property BorderColorSchemePart As eColorSchemePart
        Public Property BackColor As Color
        Public Property BackColorSchemePart As eColorSchemePart
        Public Property BackColor2SchemePart As eColorSchemePart
        Public Property BackColorGradientAngle As Integer
        Public Property BackColorGradientType As eGradientType
        Public Property TextColorSchemePart As eColorSchemePart
        Public Property ForeColor As Color
        Public Property GradientFromColor As Color
        Public Property GradientToColor As Color
        Public Property PaddingBottom As Integer
        Public Property PaddingLeft As Integer
        Public Property PaddingRight As Integer
        Public Property PaddingTop As Integer
        Public Property WordWrap As Boolean
    End Class

    Public Class ItemStyleColor
        Public Property Color As Color
    End Class

    ''' <summary>Style settings of a PanelEx; kept, not drawn.</summary>
    Public Class ItemStyle
        Public Property Alignment As StringAlignment
        Public ReadOnly Property BackColor As New ItemStyleColor
        Public ReadOnly Property BackColor1 As New ItemStyleColor
        Public ReadOnly Property BackColor2 As New ItemStyleColor
        Public ReadOnly Property BorderColor As New ItemStyleColor
        Public Property Border As eBorderType
        Public Property BorderThickness As Integer
        Public Property CornerDiameter As Integer
        Public Property CornerType As eCornerType
        Public Property GradientAngle As Integer
        Public Property MarginBottom As Integer
        Public Property MarginLeft As Integer
        Public Property MarginRight As Integer
        Public Property MarginTop As Integer
    End Class

    ''' <summary>The ribbon's image lists; kept, not drawn.</summary>
    Public Class RibbonImages
        Public Property ImageStream As ImageListStreamer
    End Class

    Public Class ColorScheme
        Public Property ItemDesignTimeBorder As Color
    End Class

    ''' <summary>Base of the DotNetBar items: a menu item, so a strip can show it and it can be clicked.</summary>
    Public Class BaseItem
        Inherits ToolStripMenuItem
        Public Property Tooltip As String
            Get
                Return ToolTipText
            End Get
            Set(value As String)
                ToolTipText = value
            End Set
        End Property
        Public Property CanCustomize As Boolean
    End Class

    Public Class ButtonItem
        Inherits BaseItem
    End Class

    Public Class LabelItem
        Inherits BaseItem
    End Class

    Public Class CheckBoxItem
        Inherits BaseItem
        Public Sub New()
            CheckOnClick = True
        End Sub
    End Class

    Public Class TextBoxItem
        Inherits BaseItem
    End Class

    Public Class Office2007StartButton
        Inherits BaseItem
        Public Property ImagePaddingHorizontal As Integer
        Public Property ImagePaddingVertical As Integer
        Public Property ImageSize As Size
        Public Property ShowSubItems As Boolean
        Public Property AutoExpandOnClick As Boolean
    End Class

    Public Class RibbonTabItem
        Inherits BaseItem
        Public Property Panel As RibbonPanel
    End Class

    Public Class SuperTabItem
        Inherits BaseItem
        Public Property AttachedControl As Control
    End Class

    ''' <summary>The ribbon: a panel whose items are shown in a menu strip along its top.</summary>
    Public Class RibbonControl
        Inherits Panel
        ''' <summary>
        ''' Items, Tabs and QuickToolbarItems all return this one strip's collection, so an item
        ''' added through any of them shows up in all three. DotNetBar keeps the quick access
        ''' toolbar items apart from the ribbon's tab items.
        ''' </summary>
        Private ReadOnly strip As New MenuStrip With {.Dock = DockStyle.Top}
        Public Sub New()
            Controls.Add(strip)
        End Sub
        Public ReadOnly Property Items As ToolStripItemCollection
            Get
                Return strip.Items
            End Get
        End Property
        Public ReadOnly Property Tabs As ToolStripItemCollection
            Get
                Return strip.Items
            End Get
        End Property
        Public ReadOnly Property QuickToolbarItems As ToolStripItemCollection
            Get
                Return strip.Items
            End Get
        End Property
        Public ReadOnly Property RibbonStrip As MenuStrip
            Get
                Return strip
            End Get
        End Property
        Public ReadOnly Property BottomLeftItemLinks As New List(Of String)
        Public ReadOnly Property BackgroundStyle As New ElementStyle
        Public ReadOnly Property ImagesDisabledLarge As New RibbonImages
        Public ReadOnly Property ImagesDisabledSmall As New RibbonImages
        Public ReadOnly Property ImagesLarge As New RibbonImages
        Public ReadOnly Property ImagesMedium As New RibbonImages
        Public ReadOnly Property ImagesSmall As New RibbonImages
        Public Property EnableCustomization As Boolean
        Public Property KeyTipsFont As Font
        Public Property RibbonStripFont As Font
        Public Property TabGroupHeight As Integer
        Public Property CanCollapse As Boolean
        Public Property CaptionVisible As Boolean
        Public Property RibbonDoubleClickEnabled As Boolean
        Public Property Office2007StartButton As Office2007StartButton
        Public Property SelectedRibbonTabItem As RibbonTabItem
    End Class

    Public Class RibbonPanel
        Inherits Panel
        Public ReadOnly Property Style As New ElementStyle
        Public ReadOnly Property StyleMouseDown As New ElementStyle
        Public ReadOnly Property StyleMouseOver As New ElementStyle
        Public Property CanCustomize As Boolean
        Public Property AutoOverflowEnabled As Boolean
        Public Property ClickThrough As Boolean
    End Class

    Public Class PanelEx
        Inherits Panel
        Public ReadOnly Property Style As New ItemStyle
        Public ReadOnly Property StyleMouseDown As New ItemStyle
        Public ReadOnly Property StyleMouseOver As New ItemStyle
        Public Property CanvasColor As Color
        Public Property ColorSchemeStyle As eDotNetBarStyle
    End Class

    Public Class Office2007RibbonForm
        Inherits Form
        Public Property EnableGlass As Boolean
        Public Property Style As eDotNetBarStyle
    End Class

    ''' <summary>A label; its markup text is shown as it is.</summary>
    Public Class LabelX
        Inherits Label
        Public ReadOnly Property BackgroundStyle As New ElementStyle
        Public Property TextAlignment As StringAlignment
        Public Property TextLineAlignment As StringAlignment
        Public Property BorderSide As eBorderSide
        Public Property BorderTopWidth As Integer
        Public Property BorderThickness As Padding
    End Class

    Public Class ButtonX
        Inherits Button
        Public Property ColorTable As eButtonColor
        Public Property Style As eDotNetBarStyle
        Public Property ButtonStyle As eButtonStyle
        Public Property TextAlignment As eButtonTextAlignment
        Public Property FocusCuesEnabled As Boolean
    End Class

    Public Class ColorPreviewEventArgs
        Inherits EventArgs
        Public Property Color As Color
    End Class

    ''' <summary>A button that opens a colour dialog and keeps the chosen colour.</summary>
    Public Class ColorPickerButton
        Inherits Button
        Private mSelectedColor As Color
        Public Event SelectedColorChanged As EventHandler
        Public Property SelectedColorImageRectangle As Rectangle
        Public Property SelectedColor As Color
            Get
                Return mSelectedColor
            End Get
            Set(value As Color)
                If value = mSelectedColor Then Return
                mSelectedColor = value
                BackColor = If(value.IsEmpty, SystemColors.Control, value)
                RaiseEvent SelectedColorChanged(Me, EventArgs.Empty)
            End Set
        End Property
        ''' <summary>
        ''' Each click opens the Windows Forms ColorDialog, where DotNetBar's picker shows its own
        ''' colour popup. A cancelled dialog leaves SelectedColor unchanged and raises no
        ''' SelectedColorChanged.
        ''' </summary>
        Protected Overrides Sub OnClick(e As EventArgs)
            MyBase.OnClick(e)
            Using dlg As New ColorDialog With {.Color = mSelectedColor}
                If dlg.ShowDialog(Me) = DialogResult.OK Then SelectedColor = dlg.Color
            End Using
        End Sub
    End Class

    Public Class ColorPickerDropDown
        Inherits ColorPickerButton
    End Class

    Public Class SuperTooltipSettings
        Public Property BodyText As String
        Public Property Color As eTooltipColor
    End Class

    Public Class SuperTooltip
        Inherits Component
        Public ReadOnly Property DefaultTooltipSettings As New SuperTooltipSettings
    End Class

    Public Class StyleManager
        Inherits Component
    End Class

    Public Class SuperTabControlPanel
        Inherits TabPage
    End Class

    Public Class SuperTabControl
        Inherits TabControl
    End Class

End Namespace

Namespace DevComponents.DotNetBar.Controls

    Public Class GroupPanel
        Inherits Panel
        Public ReadOnly Property Style As New ElementStyle
        Public ReadOnly Property BackgroundStyle As New ElementStyle
        Public ReadOnly Property ColorScheme As New ColorScheme
        Public Property CanvasColor As Color
        Public Property CanvasColorType As eGroupPanelCanvasColor
        Public Property DisabledBackColor As Color
    End Class

    Public Class CheckBoxX
        Inherits CheckBox
        Public ReadOnly Property BackgroundStyle As New ElementStyle
        Public Property CheckValue As Object
    End Class

    Public Class TextBoxX
        Inherits TextBox
        Public ReadOnly Property Border As New ElementStyle
    End Class

    Public Class ComboBoxEx
        Inherits ComboBox
    End Class

    Public Class ListViewEx
        Inherits ListView
    End Class

    Public Class DataGridViewX
        Inherits DataGridView
        Public ReadOnly Property BackgroundStyle As New ElementStyle
    End Class

    Public Class DataGridViewLabelXColumn
        Inherits DataGridViewTextBoxColumn
        Public ReadOnly Property BackgroundStyle As New ElementStyle
    End Class

    Public Class WarningBox
        Inherits Label
        Public ReadOnly Property BackgroundStyle As New ElementStyle
    End Class

    Public Class Slider
        Inherits TrackBar
    End Class

    ''' <summary>A drop-down list of tree nodes; the user's choice raises PopupClose.</summary>
    Public Class ComboTree
        Inherits ComboBox
        Public Event PopupClose As CancelEventHandler
        Public Property ImageList As ImageList
        Public Sub New()
            DropDownStyle = ComboBoxStyle.DropDownList
        End Sub
        ''' <summary>
        ''' Nodes is the flat item list of a ComboBox, so the child nodes of an added node are never
        ''' listed. DotNetBar's ComboTree shows them as a tree.
        ''' </summary>
        Public ReadOnly Property Nodes As ComboBox.ObjectCollection
            Get
                Return Items
            End Get
        End Property
        Public Property SelectedNode As DevComponents.AdvTree.Node
            Get
                Return TryCast(SelectedItem, DevComponents.AdvTree.Node)
            End Get
            Set(value As DevComponents.AdvTree.Node)
                SelectedItem = value
            End Set
        End Property
        Protected Overrides Sub OnSelectionChangeCommitted(e As EventArgs)
            MyBase.OnSelectionChangeCommitted(e)
            ClosePopup()
        End Sub
        ''' <summary>Raises PopupClose, as the user's choice from the list does.</summary>
        Public Sub ClosePopup()
            ' A fresh CancelEventArgs is raised and never read afterwards, so setting Cancel in a
            ' handler has no effect in this stub.
            RaiseEvent PopupClose(Me, New CancelEventArgs())
        End Sub
    End Class

End Namespace
