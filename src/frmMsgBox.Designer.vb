<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMsgBox
    Inherits DevComponents.DotNetBar.Office2007RibbonForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMsgBox))
        Me.lbl_MessageDisplay = New DevComponents.DotNetBar.LabelX()
        Me.RibbonControl1 = New DevComponents.DotNetBar.RibbonControl()
        Me.Office2007StartButton1 = New DevComponents.DotNetBar.Office2007StartButton()
        Me.lbl_MessageDisplayCaption = New DevComponents.DotNetBar.LabelX()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.btn_OK = New DevComponents.DotNetBar.ButtonX()
        Me.TableLayoutPanel_Tab_Message = New System.Windows.Forms.TableLayoutPanel()
        Me.lbl_InvisibleSIZER = New DevComponents.DotNetBar.LabelX()
        Me.rb_PANEL_Message = New DevComponents.DotNetBar.RibbonPanel()
        Me.rb_TAB_Message = New DevComponents.DotNetBar.RibbonTabItem()
        Me.rb_PANEL_WhatToDoAboutIt = New DevComponents.DotNetBar.RibbonPanel()
        Me.rb_TAB_Action = New DevComponents.DotNetBar.RibbonTabItem()
        Me.rtxt_Panel_WhatToDo = New DevComponents.DotNetBar.PanelEx()
        Me.rtxt_whatToDo = New System.Windows.Forms.RichTextBox()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel_Tab_Message.SuspendLayout()
        Me.rb_PANEL_Message.SuspendLayout()
        Me.rb_PANEL_WhatToDoAboutIt.SuspendLayout()
        Me.rtxt_Panel_WhatToDo.SuspendLayout()
        Me.SuspendLayout()
        '
        'lbl_MessageDisplay
        '
        '
        '
        '
        Me.lbl_MessageDisplay.BackgroundStyle.Class = ""
        Me.lbl_MessageDisplay.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.[Default]
        Me.lbl_MessageDisplay.BackgroundStyle.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.lbl_MessageDisplay.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbl_MessageDisplay.Image = Global.lorriTo.My.Resources.Resources.msgbox_24x24
        Me.lbl_MessageDisplay.Location = New System.Drawing.Point(83, 3)
        Me.lbl_MessageDisplay.Margin = New System.Windows.Forms.Padding(3)
        Me.lbl_MessageDisplay.MinimumSize = New System.Drawing.Size(0, 50)
        Me.lbl_MessageDisplay.Name = "lbl_MessageDisplay"
        Me.lbl_MessageDisplay.Size = New System.Drawing.Size(530, 52)
        Me.lbl_MessageDisplay.TabIndex = 0
        Me.lbl_MessageDisplay.Text = "<font color=""#484848"">Generic Message Box</font>"
        '
        'RibbonControl1
        '
        '
        '
        '
        Me.RibbonControl1.BackgroundStyle.Class = ""
        Me.RibbonControl1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonControl1.BottomLeftItemLinks.Add(resources.GetString("RibbonControl1.BottomLeftItemLinks"))
        Me.RibbonControl1.CanCollapse = False
        Me.RibbonControl1.Dock = System.Windows.Forms.DockStyle.Top
        '
        '
        '
        Me.RibbonControl1.KeyTipsFont = New System.Drawing.Font("Tahoma", 8.0!)
        Me.RibbonControl1.Location = New System.Drawing.Point(0, 0)
        Me.RibbonControl1.Name = "RibbonControl1"
        Me.RibbonControl1.Office2007StartButton = Me.Office2007StartButton1
        Me.RibbonControl1.Padding = New System.Windows.Forms.Padding(0, 0, 2, 0)
        Me.RibbonControl1.RibbonDoubleClickEnabled = False
        Me.RibbonControl1.RibbonStripFont = New System.Drawing.Font("Tahoma", 8.25!)
        Me.RibbonControl1.SelectedRibbonTabItem = Me.rb_TAB_Message
        Me.RibbonControl1.Size = New System.Drawing.Size(662, 136)
        Me.RibbonControl1.TabGroupHeight = 14
        Me.RibbonControl1.TabIndex = 42
        Me.RibbonControl1.Tabs.Add(Me.rb_TAB_Message)
        Me.RibbonControl1.Tabs.Add(Me.rb_TAB_Action)
        '
        'Office2007StartButton1
        '
        Me.Office2007StartButton1.AutoExpandOnClick = True
        Me.Office2007StartButton1.CanCustomize = False
        Me.Office2007StartButton1.Image = CType(resources.GetObject("Office2007StartButton1.Image"), System.Drawing.Image)
        Me.Office2007StartButton1.ImagePaddingHorizontal = 0
        Me.Office2007StartButton1.ImagePaddingVertical = 0
        Me.Office2007StartButton1.ImageSize = New System.Drawing.Size(48, 48)
        Me.Office2007StartButton1.Name = "Office2007StartButton1"
        Me.Office2007StartButton1.ShowSubItems = False
        Me.Office2007StartButton1.Text = "Office2007StartButton1"
        '
        'lbl_MessageDisplayCaption
        '
        '
        '
        '
        Me.lbl_MessageDisplayCaption.BackgroundStyle.Class = ""
        Me.lbl_MessageDisplayCaption.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lbl_MessageDisplayCaption.BorderSide = DevComponents.DotNetBar.eBorderSide.Left
        Me.lbl_MessageDisplayCaption.BorderTopWidth = 5
        Me.lbl_MessageDisplayCaption.Dock = System.Windows.Forms.DockStyle.Top
        Me.lbl_MessageDisplayCaption.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.lbl_MessageDisplayCaption.Location = New System.Drawing.Point(83, 3)
        Me.lbl_MessageDisplayCaption.Margin = New System.Windows.Forms.Padding(3)
        Me.lbl_MessageDisplayCaption.Name = "lbl_MessageDisplayCaption"
        Me.lbl_MessageDisplayCaption.Size = New System.Drawing.Size(530, 23)
        Me.lbl_MessageDisplayCaption.TabIndex = 1
        Me.lbl_MessageDisplayCaption.Text = "<font color=""#0A2391"">IP Tools for Excel: </font> Message Box Caption"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = Global.lorriTo.My.Resources.Resources.Message_black_38x28
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(34, 34)
        Me.PictureBox1.TabIndex = 3
        Me.PictureBox1.TabStop = False
        '
        'btn_OK
        '
        Me.btn_OK.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btn_OK.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btn_OK.Location = New System.Drawing.Point(545, 77)
        Me.btn_OK.Name = "btn_OK"
        Me.btn_OK.Size = New System.Drawing.Size(60, 25)
        Me.btn_OK.TabIndex = 0
        Me.btn_OK.Text = "OK"
        Me.btn_OK.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        '
        'TableLayoutPanel_Tab_Message
        '
        Me.TableLayoutPanel_Tab_Message.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanel_Tab_Message.ColumnCount = 2
        Me.TableLayoutPanel_Tab_Message.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.TableLayoutPanel_Tab_Message.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel_Tab_Message.Controls.Add(Me.lbl_InvisibleSIZER, 0, 0)
        Me.TableLayoutPanel_Tab_Message.Controls.Add(Me.btn_OK, 0, 0)
        Me.TableLayoutPanel_Tab_Message.Controls.Add(Me.PictureBox1, 0, 0)
        Me.TableLayoutPanel_Tab_Message.Controls.Add(Me.lbl_MessageDisplay, 1, 0)
        Me.TableLayoutPanel_Tab_Message.Controls.Add(Me.lbl_MessageDisplayCaption, 1, 0)
        Me.TableLayoutPanel_Tab_Message.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel_Tab_Message.Location = New System.Drawing.Point(1, 166)
        Me.TableLayoutPanel_Tab_Message.Name = "TableLayoutPanel_Tab_Message"
        Me.TableLayoutPanel_Tab_Message.RowCount = 2
        Me.TableLayoutPanel_Tab_Message.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 58.0!))
        Me.TableLayoutPanel_Tab_Message.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel_Tab_Message.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel_Tab_Message.Size = New System.Drawing.Size(616, 106)
        Me.TableLayoutPanel_Tab_Message.TabIndex = 1
        '
        'lbl_InvisibleSIZER
        '
        '
        '
        '
        Me.lbl_InvisibleSIZER.BackgroundStyle.Class = ""
        Me.lbl_InvisibleSIZER.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lbl_InvisibleSIZER.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbl_InvisibleSIZER.Location = New System.Drawing.Point(0, 35)
        Me.lbl_InvisibleSIZER.Margin = New System.Windows.Forms.Padding(0, 1, 0, 0)
        Me.lbl_InvisibleSIZER.Name = "lbl_InvisibleSIZER"
        Me.lbl_InvisibleSIZER.Size = New System.Drawing.Size(80, 20)
        Me.lbl_InvisibleSIZER.TabIndex = 4
        Me.lbl_InvisibleSIZER.Text = "<font color=""#f9f7f7"">lbl_InvisibleSIZER</font>"
        '
        'rb_PANEL_Message
        '
        Me.rb_PANEL_Message.AutoOverflowEnabled = True
        Me.rb_PANEL_Message.CanCustomize = False
        Me.rb_PANEL_Message.ClickThrough = True
        Me.rb_PANEL_Message.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.rb_PANEL_Message.Location = New System.Drawing.Point(1, 85)
        Me.rb_PANEL_Message.Name = "rb_PANEL_Message"
        Me.rb_PANEL_Message.Size = New System.Drawing.Size(616, 51)
        '
        '
        '
        Me.rb_PANEL_Message.Style.Class = ""
        Me.rb_PANEL_Message.Style.CornerType = DevComponents.DotNetBar.eCornerType.[Default]
        Me.rb_PANEL_Message.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.[Default]
        Me.rb_PANEL_Message.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.[Default]
        Me.rb_PANEL_Message.TabIndex = 0
        Me.rb_PANEL_Message.Text = "RibbonPanel1"
        '
        'rb_TAB_Message
        '
        Me.rb_TAB_Message.Checked = True
        Me.rb_TAB_Message.Name = "rb_TAB_Message"
        Me.rb_TAB_Message.Panel = Me.rb_PANEL_Message
        Me.rb_TAB_Message.Text = "Message"
        '
        'rb_PANEL_WhatToDoAboutIt
        '
        Me.rb_PANEL_WhatToDoAboutIt.ClickThrough = True
        Me.rb_PANEL_WhatToDoAboutIt.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rb_PANEL_WhatToDoAboutIt.Location = New System.Drawing.Point(1, 39)
        Me.rb_PANEL_WhatToDoAboutIt.Name = "rb_PANEL_WhatToDoAboutIt"
        Me.rb_PANEL_WhatToDoAboutIt.Size = New System.Drawing.Size(616, 97)
        '
        '
        '
        Me.rb_PANEL_WhatToDoAboutIt.Style.Class = ""
        Me.rb_PANEL_WhatToDoAboutIt.Style.CornerType = DevComponents.DotNetBar.eCornerType.[Default]
        Me.rb_PANEL_WhatToDoAboutIt.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.[Default]
        Me.rb_PANEL_WhatToDoAboutIt.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.[Default]
        Me.rb_PANEL_WhatToDoAboutIt.TabIndex = 1
        Me.rb_PANEL_WhatToDoAboutIt.Text = "RibbonPanel2"
        '
        'rb_TAB_Action
        '
        Me.rb_TAB_Action.Name = "rb_TAB_Action"
        Me.rb_TAB_Action.Panel = Me.rb_PANEL_WhatToDoAboutIt
        Me.rb_TAB_Action.Text = "Action(s) to take:"
        Me.rb_TAB_Action.Tooltip = "Recommendation or suggestions for what action ought to be taken (off nominal beh" &
    "aviour)"
        '
        'rtxt_Panel_WhatToDo
        '
        Me.rtxt_Panel_WhatToDo.CanvasColor = System.Drawing.SystemColors.Control
        Me.rtxt_Panel_WhatToDo.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.rtxt_Panel_WhatToDo.Controls.Add(Me.rtxt_whatToDo)
        Me.rtxt_Panel_WhatToDo.Location = New System.Drawing.Point(1, 273)
        Me.rtxt_Panel_WhatToDo.Name = "rtxt_Panel_WhatToDo"
        Me.rtxt_Panel_WhatToDo.Size = New System.Drawing.Size(621, 102)
        Me.rtxt_Panel_WhatToDo.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.rtxt_Panel_WhatToDo.Style.BackColor1.Color = System.Drawing.SystemColors.Control
        Me.rtxt_Panel_WhatToDo.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.rtxt_Panel_WhatToDo.Style.BorderColor.Color = System.Drawing.Color.Black
        Me.rtxt_Panel_WhatToDo.Style.CornerDiameter = 2
        Me.rtxt_Panel_WhatToDo.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.rtxt_Panel_WhatToDo.Style.GradientAngle = 90
        Me.rtxt_Panel_WhatToDo.Style.MarginBottom = 2
        Me.rtxt_Panel_WhatToDo.Style.MarginLeft = 2
        Me.rtxt_Panel_WhatToDo.Style.MarginRight = 2
        Me.rtxt_Panel_WhatToDo.Style.MarginTop = 2
        Me.rtxt_Panel_WhatToDo.StyleMouseDown.BorderThickness = 2
        Me.rtxt_Panel_WhatToDo.StyleMouseDown.CornerDiameter = 3
        Me.rtxt_Panel_WhatToDo.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.rtxt_Panel_WhatToDo.StyleMouseOver.BackColor.Color = System.Drawing.Color.Orange
        Me.rtxt_Panel_WhatToDo.StyleMouseOver.BackColor2.Color = System.Drawing.Color.Orange
        Me.rtxt_Panel_WhatToDo.StyleMouseOver.CornerDiameter = 1
        Me.rtxt_Panel_WhatToDo.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.rtxt_Panel_WhatToDo.TabIndex = 3
        '
        'rtxt_whatToDo
        '
        Me.rtxt_whatToDo.AccessibleName = "wRtxt_CtnType_Comments"
        Me.rtxt_whatToDo.BackColor = System.Drawing.Color.White
        Me.rtxt_whatToDo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtxt_whatToDo.DetectUrls = False
        Me.rtxt_whatToDo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtxt_whatToDo.ForeColor = System.Drawing.Color.Black
        Me.rtxt_whatToDo.HideSelection = False
        Me.rtxt_whatToDo.Location = New System.Drawing.Point(0, 0)
        Me.rtxt_whatToDo.Name = "rtxt_whatToDo"
        Me.rtxt_whatToDo.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtxt_whatToDo.ShowSelectionMargin = True
        Me.rtxt_whatToDo.Size = New System.Drawing.Size(619, 96)
        Me.rtxt_whatToDo.TabIndex = 88
        Me.rtxt_whatToDo.Text = ""
        '
        'frmMsgBox
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(662, 273)
        Me.ControlBox = False
        Me.Controls.Add(Me.TableLayoutPanel_Tab_Message)
        Me.Controls.Add(Me.rtxt_Panel_WhatToDo)
        Me.Controls.Add(Me.RibbonControl1)
        Me.DoubleBuffered = True
        Me.IsMdiContainer = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMsgBox"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel_Tab_Message.ResumeLayout(False)
        Me.rb_PANEL_Message.ResumeLayout(False)
        Me.rb_PANEL_WhatToDoAboutIt.ResumeLayout(False)
        Me.rtxt_Panel_WhatToDo.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lbl_MessageDisplay As DevComponents.DotNetBar.LabelX
    Friend WithEvents RibbonControl1 As DevComponents.DotNetBar.RibbonControl
    Friend WithEvents Office2007StartButton1 As DevComponents.DotNetBar.Office2007StartButton
    Friend WithEvents lbl_MessageDisplayCaption As DevComponents.DotNetBar.LabelX
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents btn_OK As DevComponents.DotNetBar.ButtonX
    Friend WithEvents TableLayoutPanel_Tab_Message As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lbl_InvisibleSIZER As DevComponents.DotNetBar.LabelX
    Friend WithEvents rb_PANEL_Message As DevComponents.DotNetBar.RibbonPanel
    Friend WithEvents rb_TAB_Message As DevComponents.DotNetBar.RibbonTabItem
    Friend WithEvents rb_PANEL_WhatToDoAboutIt As DevComponents.DotNetBar.RibbonPanel
    Friend WithEvents rb_TAB_Action As DevComponents.DotNetBar.RibbonTabItem
    Friend WithEvents rtxt_Panel_WhatToDo As DevComponents.DotNetBar.PanelEx
    Friend WithEvents rtxt_whatToDo As System.Windows.Forms.RichTextBox
End Class
