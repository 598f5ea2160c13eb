Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmIPsort
    Inherits DevComponents.DotNetBar.Office2007RibbonForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmIPsort))
        Me.RibbonControl1 = New DevComponents.DotNetBar.RibbonControl()
        Me.RibbonPanel1 = New DevComponents.DotNetBar.RibbonPanel()
        Me.chk_HeaderRow_cnt = New DevComponents.Editors.IntegerInput()
        Me.lbl_DataHasHeaders = New DevComponents.DotNetBar.LabelX()
        Me.GroupPanel2 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.CheckBoxX3 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.CheckBoxX4 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.rb_tab_1 = New DevComponents.DotNetBar.RibbonTabItem()
        Me.Office2007StartButton1 = New DevComponents.DotNetBar.Office2007StartButton()
        Me.dg_1 = New DevComponents.DotNetBar.Controls.DataGridViewX()
        Me.dg_chk_IP = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.dg_lbl_sort_by = New DevComponents.DotNetBar.Controls.DataGridViewLabelXColumn()
        Me.dg_Order = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.GroupPanel1 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.z_lblAssocValue = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.z_lblAssocText = New System.Windows.Forms.Label()
        Me.chk_CaseSensitive = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.btn_DeleteLevel = New DevComponents.DotNetBar.ButtonX()
        Me.btn_AddLevel = New DevComponents.DotNetBar.ButtonX()
        Me.btn_Sort = New DevComponents.DotNetBar.ButtonX()
        Me.btn_Cancel = New DevComponents.DotNetBar.ButtonX()
        Me.RibbonPanel2 = New DevComponents.DotNetBar.RibbonPanel()
        Me.WarningBox1 = New DevComponents.DotNetBar.Controls.WarningBox()
        Me.rb_tab_2 = New DevComponents.DotNetBar.RibbonTabItem()
        Me.RibbonControl1.SuspendLayout()
        Me.RibbonPanel1.SuspendLayout()
        CType(Me.chk_HeaderRow_cnt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupPanel2.SuspendLayout()
        CType(Me.dg_1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupPanel1.SuspendLayout()
        Me.RibbonPanel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'RibbonControl1
        '
        '
        '
        '
        Me.RibbonControl1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonControl1.Controls.Add(Me.RibbonPanel1)
        Me.RibbonControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.RibbonControl1.EnableCustomization = False
        Me.RibbonControl1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.RibbonControl1.ImagesDisabledLarge.ImageStream = CType(resources.GetObject("RibbonControl1.ImagesDisabledLarge.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.RibbonControl1.ImagesDisabledSmall.ImageStream = CType(resources.GetObject("RibbonControl1.ImagesDisabledSmall.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.RibbonControl1.ImagesLarge.ImageStream = CType(resources.GetObject("RibbonControl1.ImagesLarge.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.RibbonControl1.ImagesMedium.ImageStream = CType(resources.GetObject("RibbonControl1.ImagesMedium.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.RibbonControl1.ImagesSmall.ImageStream = CType(resources.GetObject("RibbonControl1.ImagesSmall.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.RibbonControl1.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.rb_tab_1, Me.rb_tab_2})
        Me.RibbonControl1.KeyTipsFont = New System.Drawing.Font("Tahoma", 7.0!)
        Me.RibbonControl1.Location = New System.Drawing.Point(0, 0)
        Me.RibbonControl1.Name = "RibbonControl1"
        Me.RibbonControl1.Padding = New System.Windows.Forms.Padding(0, 0, 6, 0)
        Me.RibbonControl1.QuickToolbarItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.Office2007StartButton1})
        Me.RibbonControl1.Size = New System.Drawing.Size(788, 164)
        Me.RibbonControl1.TabGroupHeight = 14
        Me.RibbonControl1.TabIndex = 4
        Me.RibbonControl1.Text = "RibbonControl1"
        '
        'RibbonPanel1
        '
        Me.RibbonPanel1.CanCustomize = False
        Me.RibbonPanel1.Controls.Add(Me.chk_HeaderRow_cnt)
        Me.RibbonPanel1.Controls.Add(Me.lbl_DataHasHeaders)
        Me.RibbonPanel1.Controls.Add(Me.GroupPanel2)
        Me.RibbonPanel1.Location = New System.Drawing.Point(0, 57)
        Me.RibbonPanel1.Name = "RibbonPanel1"
        Me.RibbonPanel1.Padding = New System.Windows.Forms.Padding(0, 0, 3, 2)
        Me.RibbonPanel1.Size = New System.Drawing.Size(788, 106)
        '
        '
        '
        Me.RibbonPanel1.Style.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonPanel1.TabIndex = 1
        Me.RibbonPanel1.Text = "RibbonPanel1"
        '
        'chk_HeaderRow_cnt
        '
        '
        '
        '
        Me.chk_HeaderRow_cnt.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chk_HeaderRow_cnt.DisplayFormat = "#####"
        Me.chk_HeaderRow_cnt.Location = New System.Drawing.Point(548, 3)
        Me.chk_HeaderRow_cnt.MaxValue = 99
        Me.chk_HeaderRow_cnt.MinValue = 0
        Me.chk_HeaderRow_cnt.Name = "chk_HeaderRow_cnt"
        Me.chk_HeaderRow_cnt.ShowUpDown = True
        Me.chk_HeaderRow_cnt.Size = New System.Drawing.Size(42, 31)
        Me.chk_HeaderRow_cnt.TabIndex = 21
        Me.chk_HeaderRow_cnt.Value = 1
        '
        'lbl_DataHasHeaders
        '
        Me.lbl_DataHasHeaders.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.lbl_DataHasHeaders.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lbl_DataHasHeaders.Location = New System.Drawing.Point(26, 5)
        Me.lbl_DataHasHeaders.Name = "lbl_DataHasHeaders"
        Me.lbl_DataHasHeaders.Size = New System.Drawing.Size(516, 18)
        Me.lbl_DataHasHeaders.TabIndex = 20
        Me.lbl_DataHasHeaders.Text = "<b>Does the data have Header Rows?</b>"
        Me.lbl_DataHasHeaders.TextLineAlignment = System.Drawing.StringAlignment.Near
        '
        'GroupPanel2
        '
        Me.GroupPanel2.CanvasColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.GroupPanel2.Controls.Add(Me.CheckBoxX3)
        Me.GroupPanel2.Controls.Add(Me.CheckBoxX4)
        Me.GroupPanel2.Location = New System.Drawing.Point(3, 1)
        Me.GroupPanel2.Name = "GroupPanel2"
        Me.GroupPanel2.Size = New System.Drawing.Size(588, 37)
        '
        '
        '
        Me.GroupPanel2.Style.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.GroupPanel2.Style.BackColorGradientAngle = 90
        Me.GroupPanel2.Style.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.GroupPanel2.Style.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel2.Style.BorderBottomWidth = 1
        Me.GroupPanel2.Style.BorderColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.GroupPanel2.Style.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel2.Style.BorderLeftWidth = 1
        Me.GroupPanel2.Style.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel2.Style.BorderRightWidth = 1
        Me.GroupPanel2.Style.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel2.Style.BorderTopWidth = 1
        Me.GroupPanel2.Style.CornerDiameter = 4
        Me.GroupPanel2.Style.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.GroupPanel2.Style.TextColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.GroupPanel2.Style.TextLineAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Near
        Me.GroupPanel2.TabIndex = 16
        Me.GroupPanel2.Text = "Selected Range as Header"
        '
        'CheckBoxX3
        '
        '
        '
        '
        Me.CheckBoxX3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.CheckBoxX3.Location = New System.Drawing.Point(251, 5)
        Me.CheckBoxX3.Name = "CheckBoxX3"
        Me.CheckBoxX3.Size = New System.Drawing.Size(104, 23)
        Me.CheckBoxX3.TabIndex = 1
        Me.CheckBoxX3.Text = "Same Header"
        '
        'CheckBoxX4
        '
        '
        '
        '
        Me.CheckBoxX4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.CheckBoxX4.Checked = True
        Me.CheckBoxX4.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxX4.CheckValue = "Y"
        Me.CheckBoxX4.Location = New System.Drawing.Point(54, 5)
        Me.CheckBoxX4.Name = "CheckBoxX4"
        Me.CheckBoxX4.Size = New System.Drawing.Size(104, 23)
        Me.CheckBoxX4.TabIndex = 1
        Me.CheckBoxX4.Text = "Same Header"
        '
        'rb_tab_1
        '
        Me.rb_tab_1.Checked = True
        Me.rb_tab_1.Name = "rb_tab_1"
        Me.rb_tab_1.Panel = Me.RibbonPanel1
        Me.rb_tab_1.Text = "Data"
        '
        'Office2007StartButton1
        '
        Me.Office2007StartButton1.Font = New System.Drawing.Font("Tahoma", 11.0!)
        Me.Office2007StartButton1.Image = CType(resources.GetObject("Office2007StartButton1.Image"), System.Drawing.Image)
        Me.Office2007StartButton1.ImagePaddingHorizontal = 8
        Me.Office2007StartButton1.Name = "Office2007StartButton1"
        Me.Office2007StartButton1.ShowSubItems = False
        Me.Office2007StartButton1.Text = "IPTE"
        '
        'dg_1
        '
        Me.dg_1.AllowUserToAddRows = False
        Me.dg_1.AllowUserToDeleteRows = False
        '
        '
        '
        Me.dg_1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dg_1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg_1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dg_chk_IP, Me.dg_lbl_sort_by, Me.dg_Order})
        Me.dg_1.Dock = System.Windows.Forms.DockStyle.Top
        Me.dg_1.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dg_1.Location = New System.Drawing.Point(0, 164)
        Me.dg_1.Name = "dg_1"
        Me.dg_1.ShowEditingIcon = False
        Me.dg_1.Size = New System.Drawing.Size(788, 339)
        Me.dg_1.TabIndex = 9
        '
        'dg_chk_IP
        '
        Me.dg_chk_IP.HeaderText = "Sort"
        Me.dg_chk_IP.Name = "dg_chk_IP"
        Me.dg_chk_IP.ToolTipText = "Check if you want to sort by this IP"
        Me.dg_chk_IP.Width = 45
        '
        'dg_lbl_sort_by
        '
        '
        '
        '
        Me.dg_lbl_sort_by.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dg_lbl_sort_by.HeaderText = "IP (auto generated)"
        Me.dg_lbl_sort_by.Name = "dg_lbl_sort_by"
        Me.dg_lbl_sort_by.ReadOnly = True
        Me.dg_lbl_sort_by.ToolTipText = "IP (auto generated)"
        Me.dg_lbl_sort_by.Width = 382
        '
        'dg_Order
        '
        Me.dg_Order.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.dg_Order.HeaderText = "Order"
        Me.dg_Order.Name = "dg_Order"
        Me.dg_Order.ToolTipText = "Ascending: Lowest to Highest" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Descending:  Highest to" & _
    " Lowest"
        Me.dg_Order.Width = 112
        '
        'GroupPanel1
        '
        Me.GroupPanel1.CanvasColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.GroupPanel1.Controls.Add(Me.z_lblAssocValue)
        Me.GroupPanel1.Controls.Add(Me.Label1)
        Me.GroupPanel1.Controls.Add(Me.Label2)
        Me.GroupPanel1.Controls.Add(Me.z_lblAssocText)
        Me.GroupPanel1.Controls.Add(Me.chk_CaseSensitive)
        Me.GroupPanel1.Controls.Add(Me.btn_DeleteLevel)
        Me.GroupPanel1.Controls.Add(Me.btn_AddLevel)
        Me.GroupPanel1.Controls.Add(Me.btn_Sort)
        Me.GroupPanel1.Controls.Add(Me.btn_Cancel)
        Me.GroupPanel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GroupPanel1.Location = New System.Drawing.Point(0, 503)
        Me.GroupPanel1.Name = "GroupPanel1"
        Me.GroupPanel1.Size = New System.Drawing.Size(788, 54)
        '
        '
        '
        Me.GroupPanel1.Style.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.GroupPanel1.Style.BackColorGradientAngle = 90
        Me.GroupPanel1.Style.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.GroupPanel1.Style.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel1.Style.BorderBottomWidth = 1
        Me.GroupPanel1.Style.BorderColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.GroupPanel1.Style.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel1.Style.BorderLeftWidth = 1
        Me.GroupPanel1.Style.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel1.Style.BorderRightWidth = 1
        Me.GroupPanel1.Style.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel1.Style.BorderTopWidth = 1
        Me.GroupPanel1.Style.CornerDiameter = 4
        Me.GroupPanel1.Style.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.GroupPanel1.Style.TextColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.GroupPanel1.Style.TextLineAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Near
        Me.GroupPanel1.TabIndex = 12
        Me.GroupPanel1.Visible = False
        '
        'z_lblAssocValue
        '
        Me.z_lblAssocValue.AutoSize = True
        Me.z_lblAssocValue.Location = New System.Drawing.Point(270, 16)
        Me.z_lblAssocValue.Name = "z_lblAssocValue"
        Me.z_lblAssocValue.Size = New System.Drawing.Size(38, 13)
        Me.z_lblAssocValue.TabIndex = 7
        Me.z_lblAssocValue.Text = "Value"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.5!, System.Drawing.FontStyle.Bold)
        Me.Label1.Location = New System.Drawing.Point(619, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(57, 22)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "Assoc.  "
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.5!, System.Drawing.FontStyle.Bold)
        Me.Label2.Location = New System.Drawing.Point(154, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(57, 22)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Assoc.  "
        '
        'z_lblAssocText
        '
        Me.z_lblAssocText.AutoSize = True
        Me.z_lblAssocText.Location = New System.Drawing.Point(735, 16)
        Me.z_lblAssocText.Name = "z_lblAssocText"
        Me.z_lblAssocText.Size = New System.Drawing.Size(28, 13)
        Me.z_lblAssocText.TabIndex = 6
        Me.z_lblAssocText.Text = "Text"
        '
        'chk_CaseSensitive
        '
        '
        '
        '
        Me.chk_CaseSensitive.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chk_CaseSensitive.Location = New System.Drawing.Point(478, 13)
        Me.chk_CaseSensitive.Name = "chk_CaseSensitive"
        Me.chk_CaseSensitive.Size = New System.Drawing.Size(113, 23)
        Me.chk_CaseSensitive.TabIndex = 11
        Me.chk_CaseSensitive.Text = "Case Sensitive "
        '
        'btn_DeleteLevel
        '
        Me.btn_DeleteLevel.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn_DeleteLevel.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.btn_DeleteLevel.Font = New System.Drawing.Font("Arial Unicode MS", 9.0!)
        Me.btn_DeleteLevel.Location = New System.Drawing.Point(107, 14)
        Me.btn_DeleteLevel.Name = "btn_DeleteLevel"
        Me.btn_DeleteLevel.Size = New System.Drawing.Size(30, 21)
        Me.btn_DeleteLevel.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.btn_DeleteLevel.TabIndex = 5
        Me.btn_DeleteLevel.Text = "-"
        '
        'btn_AddLevel
        '
        Me.btn_AddLevel.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn_AddLevel.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.btn_AddLevel.Font = New System.Drawing.Font("Arial Unicode MS", 9.0!)
        Me.btn_AddLevel.Location = New System.Drawing.Point(69, 14)
        Me.btn_AddLevel.Name = "btn_AddLevel"
        Me.btn_AddLevel.Size = New System.Drawing.Size(30, 21)
        Me.btn_AddLevel.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.btn_AddLevel.TabIndex = 4
        Me.btn_AddLevel.Text = "+"
        '
        'btn_Sort
        '
        Me.btn_Sort.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.btn_Sort.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.btn_Sort.Font = New System.Drawing.Font("Arial Unicode MS", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btn_Sort.Location = New System.Drawing.Point(685, 9)
        Me.btn_Sort.Name = "btn_Sort"
        Me.btn_Sort.Size = New System.Drawing.Size(87, 33)
        Me.btn_Sort.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.btn_Sort.TabIndex = 3
        Me.btn_Sort.Text = "SORT"
        '
        'btn_Cancel
        '
        Me.btn_Cancel.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.btn_Cancel.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.btn_Cancel.Font = New System.Drawing.Font("Arial Unicode MS", 9.0!)
        Me.btn_Cancel.Location = New System.Drawing.Point(6, 12)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Size = New System.Drawing.Size(57, 27)
        Me.btn_Cancel.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.btn_Cancel.TabIndex = 2
        Me.btn_Cancel.Text = "Close"
        '
        'RibbonPanel2
        '
        Me.RibbonPanel2.CanCustomize = False
        Me.RibbonPanel2.Controls.Add(Me.WarningBox1)
        Me.RibbonPanel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.RibbonPanel2.Location = New System.Drawing.Point(0, 147)
        Me.RibbonPanel2.Name = "RibbonPanel2"
        Me.RibbonPanel2.Padding = New System.Windows.Forms.Padding(0, 0, 3, 2)
        Me.RibbonPanel2.Size = New System.Drawing.Size(788, 17)
        '
        '
        '
        Me.RibbonPanel2.Style.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonPanel2.TabIndex = 3
        Me.RibbonPanel2.Text = "RibbonPanel2"
        '
        'WarningBox1
        '
        '
        '
        '
        Me.WarningBox1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.WarningBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WarningBox1.Location = New System.Drawing.Point(0, 0)
        Me.WarningBox1.Name = "WarningBox1"
        Me.WarningBox1.Size = New System.Drawing.Size(785, 15)
        Me.WarningBox1.TabIndex = 1
        Me.WarningBox1.Text = "Current Excel Region Is Above"
        '
        'rb_tab_2
        '
        Me.rb_tab_2.Name = "rb_tab_2"
        Me.rb_tab_2.Panel = Me.RibbonPanel2
        Me.rb_tab_2.Text = "RibbonTabItem1"
        '
        'frmIPsort
        '
        Me.ClientSize = New System.Drawing.Size(788, 557)
        Me.Controls.Add(Me.GroupPanel1)
        Me.Controls.Add(Me.dg_1)
        Me.Controls.Add(Me.RibbonPanel2)
        Me.Controls.Add(Me.RibbonControl1)
        Me.EnableGlass = False
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(799, 762)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(797, 520)
        Me.Name = "frmIPsort"
        Me.ShowIcon = False
        Me.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.Text = "frmSort"
        Me.RibbonControl1.ResumeLayout(False)
        Me.RibbonControl1.PerformLayout()
        Me.RibbonPanel1.ResumeLayout(False)
        CType(Me.chk_HeaderRow_cnt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupPanel2.ResumeLayout(False)
        CType(Me.dg_1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupPanel1.ResumeLayout(False)
        Me.GroupPanel1.PerformLayout()
        Me.RibbonPanel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents RibbonControl1 As DevComponents.DotNetBar.RibbonControl
    Friend WithEvents RibbonPanel1 As DevComponents.DotNetBar.RibbonPanel
    Friend WithEvents rb_tab_1 As DevComponents.DotNetBar.RibbonTabItem
    Friend WithEvents Office2007StartButton1 As DevComponents.DotNetBar.Office2007StartButton
    Friend WithEvents dg_1 As DevComponents.DotNetBar.Controls.DataGridViewX
    Friend WithEvents chk_CaseSensitive As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents btn_DeleteLevel As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btn_AddLevel As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btn_Sort As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btn_Cancel As DevComponents.DotNetBar.ButtonX
    Friend WithEvents RibbonPanel2 As DevComponents.DotNetBar.RibbonPanel
    Friend WithEvents rb_tab_2 As DevComponents.DotNetBar.RibbonTabItem
    Friend WithEvents WarningBox1 As DevComponents.DotNetBar.Controls.WarningBox
    Friend WithEvents CheckBoxX4 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents CheckBoxX3 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents z_lblAssocText As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents z_lblAssocValue As System.Windows.Forms.Label
    Friend WithEvents dg_lbl_sort_by As DevComponents.DotNetBar.Controls.DataGridViewLabelXColumn
    Friend WithEvents dg_chk_IP As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents dg_Order As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents chk_HeaderRow_cnt As DevComponents.Editors.IntegerInput
    Friend WithEvents lbl_DataHasHeaders As DevComponents.DotNetBar.LabelX
    Friend WithEvents GroupPanel2 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents GroupPanel1 As DevComponents.DotNetBar.Controls.GroupPanel
End Class
