Option Explicit On
Option Strict On
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainForm
    Inherits DevComponents.DotNetBar.Office2007RibbonForm

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing Then
                bkThread1.CancelAsync()
                If components IsNot Nothing Then components.Dispose()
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
        Me.components = New System.ComponentModel.Container()
        Me.RibbonControl1 = New DevComponents.DotNetBar.RibbonControl()
        Me.chk_appl_AlwaysOnTop = New DevComponents.DotNetBar.CheckBoxItem()
        Me.StartMiniPingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.btn_Select_Cell = New DevComponents.DotNetBar.ButtonX()
        Me.btn_Select_Range = New DevComponents.DotNetBar.ButtonX()
        Me.sliderPing = New DevComponents.DotNetBar.Controls.Slider()
        Me.btn_lbl_TaskWaitingCount = New DevComponents.DotNetBar.ButtonX()
        Me.btn_lbl_ProcessingResults = New DevComponents.DotNetBar.ButtonX()
        Me.lst_ActiveTasks = New DevComponents.DotNetBar.Controls.ListViewEx()
        Me.col_lst_ActiveTasks_Selected = New System.Windows.Forms.ColumnHeader()
        Me.col_lst_ActiveTasks_SourceCellAddr = New System.Windows.Forms.ColumnHeader()
        Me.col_lst_ActiveTasks_SourceCellData = New System.Windows.Forms.ColumnHeader()
        Me.col_lst_ActiveTasks_StartTime = New System.Windows.Forms.ColumnHeader()
        Me.col_lst_ActiveTasks_Note = New System.Windows.Forms.ColumnHeader()
        Me.txt_ResultsDisplay = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.btn_ClearResultsDisplay = New DevComponents.DotNetBar.ButtonX()
        Me.bkThread1 = New System.ComponentModel.BackgroundWorker()
        Me.components.Add(Me.bkThread1)
        CType(Me.sliderPing, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RibbonControl1
        '
        Me.RibbonControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.RibbonControl1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.chk_appl_AlwaysOnTop, Me.StartMiniPingsToolStripMenuItem})
        Me.RibbonControl1.Name = "RibbonControl1"
        Me.RibbonControl1.Size = New System.Drawing.Size(632, 26)
        '
        'chk_appl_AlwaysOnTop
        '
        Me.chk_appl_AlwaysOnTop.Name = "chk_appl_AlwaysOnTop"
        Me.chk_appl_AlwaysOnTop.Text = "Always on top"
        '
        'StartMiniPingsToolStripMenuItem
        '
        Me.StartMiniPingsToolStripMenuItem.Name = "StartMiniPingsToolStripMenuItem"
        Me.StartMiniPingsToolStripMenuItem.Text = "Start Mini Pings"
        '
        'btn_Select_Cell
        '
        Me.btn_Select_Cell.Location = New System.Drawing.Point(8, 34)
        Me.btn_Select_Cell.Name = "btn_Select_Cell"
        Me.btn_Select_Cell.Size = New System.Drawing.Size(90, 24)
        '
        'btn_Select_Range
        '
        Me.btn_Select_Range.Location = New System.Drawing.Point(102, 34)
        Me.btn_Select_Range.Name = "btn_Select_Range"
        Me.btn_Select_Range.Size = New System.Drawing.Size(90, 24)
        '
        'sliderPing
        '
        Me.sliderPing.Location = New System.Drawing.Point(196, 30)
        Me.sliderPing.Maximum = 10
        Me.sliderPing.Minimum = 1
        Me.sliderPing.Name = "sliderPing"
        Me.sliderPing.Size = New System.Drawing.Size(130, 30)
        Me.sliderPing.Value = 5
        '
        'btn_lbl_TaskWaitingCount
        '
        Me.btn_lbl_TaskWaitingCount.Location = New System.Drawing.Point(330, 34)
        Me.btn_lbl_TaskWaitingCount.Name = "btn_lbl_TaskWaitingCount"
        Me.btn_lbl_TaskWaitingCount.Size = New System.Drawing.Size(145, 24)
        Me.btn_lbl_TaskWaitingCount.Text = "Tasks waiting: 0"
        '
        'btn_lbl_ProcessingResults
        '
        Me.btn_lbl_ProcessingResults.Location = New System.Drawing.Point(479, 34)
        Me.btn_lbl_ProcessingResults.Name = "btn_lbl_ProcessingResults"
        Me.btn_lbl_ProcessingResults.Size = New System.Drawing.Size(145, 24)
        Me.btn_lbl_ProcessingResults.Text = "Results to write: 0"
        '
        'lst_ActiveTasks
        '
        Me.lst_ActiveTasks.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lst_ActiveTasks.CheckBoxes = True
        Me.lst_ActiveTasks.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.col_lst_ActiveTasks_Selected, Me.col_lst_ActiveTasks_SourceCellAddr, Me.col_lst_ActiveTasks_SourceCellData, Me.col_lst_ActiveTasks_StartTime, Me.col_lst_ActiveTasks_Note})
        Me.lst_ActiveTasks.FullRowSelect = True
        Me.lst_ActiveTasks.Location = New System.Drawing.Point(8, 66)
        Me.lst_ActiveTasks.Name = "lst_ActiveTasks"
        Me.lst_ActiveTasks.Size = New System.Drawing.Size(616, 150)
        Me.lst_ActiveTasks.View = System.Windows.Forms.View.Details
        '
        'columns of lst_ActiveTasks
        '
        Me.col_lst_ActiveTasks_Selected.Text = "Abort"
        Me.col_lst_ActiveTasks_Selected.Width = 50
        Me.col_lst_ActiveTasks_SourceCellAddr.Text = "Cell"
        Me.col_lst_ActiveTasks_SourceCellAddr.Width = 70
        Me.col_lst_ActiveTasks_SourceCellData.Text = "Cell data"
        Me.col_lst_ActiveTasks_SourceCellData.Width = 220
        Me.col_lst_ActiveTasks_StartTime.Text = "Queued at"
        Me.col_lst_ActiveTasks_StartTime.Width = 120
        Me.col_lst_ActiveTasks_Note.Text = "Note"
        Me.col_lst_ActiveTasks_Note.Width = 140
        '
        'txt_ResultsDisplay
        '
        Me.txt_ResultsDisplay.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txt_ResultsDisplay.Location = New System.Drawing.Point(8, 222)
        Me.txt_ResultsDisplay.Multiline = True
        Me.txt_ResultsDisplay.Name = "txt_ResultsDisplay"
        Me.txt_ResultsDisplay.ReadOnly = True
        Me.txt_ResultsDisplay.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txt_ResultsDisplay.Size = New System.Drawing.Size(616, 212)
        Me.txt_ResultsDisplay.WordWrap = False
        '
        'btn_ClearResultsDisplay
        '
        Me.btn_ClearResultsDisplay.Anchor = CType(System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.btn_ClearResultsDisplay.Location = New System.Drawing.Point(8, 440)
        Me.btn_ClearResultsDisplay.Name = "btn_ClearResultsDisplay"
        Me.btn_ClearResultsDisplay.Size = New System.Drawing.Size(90, 24)
        Me.btn_ClearResultsDisplay.Text = "Clear"
        '
        'bkThread1
        '
        Me.bkThread1.WorkerReportsProgress = True
        Me.bkThread1.WorkerSupportsCancellation = True
        '
        'MainForm
        '
        Me.ClientSize = New System.Drawing.Size(632, 472)
        Me.Controls.Add(Me.btn_ClearResultsDisplay)
        Me.Controls.Add(Me.txt_ResultsDisplay)
        Me.Controls.Add(Me.lst_ActiveTasks)
        Me.Controls.Add(Me.btn_lbl_ProcessingResults)
        Me.Controls.Add(Me.btn_lbl_TaskWaitingCount)
        Me.Controls.Add(Me.sliderPing)
        Me.Controls.Add(Me.btn_Select_Range)
        Me.Controls.Add(Me.btn_Select_Cell)
        Me.Controls.Add(Me.RibbonControl1)
        Me.Name = "MainForm"
        Me.Text = "IP Tools for Excel"
        CType(Me.sliderPing, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents RibbonControl1 As DevComponents.DotNetBar.RibbonControl
    Friend WithEvents Office2007StartButton1 As DevComponents.DotNetBar.Office2007StartButton
    Friend WithEvents btn_R_ping As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents RibbonPanel_Tab_CurrentActivity As DevComponents.DotNetBar.RibbonPanel
    Friend WithEvents rb_Tab_CurrentActivity As DevComponents.DotNetBar.RibbonTabItem
    Friend WithEvents txt_pPacket_Buffer As DevComponents.DotNetBar.TextBoxItem
    Friend WithEvents bkThread1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents btn_R_lookup As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents grp_CurrentOutput_Main As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents txt_pOptionsTTL As DevComponents.DotNetBar.TextBoxItem
    Friend WithEvents grp_CurrentActivity_Main As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents btn_lbl_TaskWaitingCount As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btn_lbl_TaskWaitingCount_ABORT As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btn_lbl_ProcessingResults As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btn_lbl_ProcessingResults_ABORT As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents lst_ActiveTasks As DevComponents.DotNetBar.Controls.ListViewEx
    Friend WithEvents col_lst_ActiveTasks_Selected As System.Windows.Forms.ColumnHeader
    Friend WithEvents col_lst_ActiveTasks_SourceCellAddr As System.Windows.Forms.ColumnHeader
    Friend WithEvents col_lst_ActiveTasks_SourceCellData As System.Windows.Forms.ColumnHeader
    Friend WithEvents col_lst_ActiveTasks_StartTime As System.Windows.Forms.ColumnHeader
    Friend WithEvents col_lst_ActiveTasks_Note As System.Windows.Forms.ColumnHeader
    Friend WithEvents RibbonPanel_Tab_Actions As DevComponents.DotNetBar.RibbonPanel
    Friend WithEvents RibbonPanel_Tab_CurrentOutput As DevComponents.DotNetBar.RibbonPanel
    Friend WithEvents rb_Tab_Actions As DevComponents.DotNetBar.RibbonTabItem
    Friend WithEvents rb_Tab_CurrentOutput As DevComponents.DotNetBar.RibbonTabItem
    Friend WithEvents slideITEM_NumberConcurrentRequests As DevComponents.DotNetBar.Controls.Slider
    Friend WithEvents txt_NumofConcurrentRequests As DevComponents.DotNetBar.TextBoxItem
    Friend WithEvents btn_ClearResultsDisplay As DevComponents.DotNetBar.ButtonX
    Friend WithEvents txt_ResultsDisplay As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents chk_appl_AlwaysOnTop As DevComponents.DotNetBar.CheckBoxItem
    Friend WithEvents RibbonPanel_Tab_SettingOptions As DevComponents.DotNetBar.RibbonPanel
    Friend WithEvents rb_Tab_SettingsOptions As DevComponents.DotNetBar.RibbonTabItem
    Friend WithEvents grp_SettingsOptions_Main As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents ButtonItem34 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem35 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents grp_Actions_Main As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents RibbonPanel_Tab_HelpLicense As DevComponents.DotNetBar.RibbonPanel
    Friend WithEvents grp_HelpLicense_Main As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents rb_Tab_HelpLicense As DevComponents.DotNetBar.RibbonTabItem
    Friend WithEvents btn_ActionRemoveComments As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btn_ActionRemoveFontColor As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btn_ActionRemoveShading As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btn_PingContinous As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btn_InsertSheetDemo1 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents chk_lblCheckingcanCancelPing As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents btn_InsertRangeOfIPaddresses As DevComponents.DotNetBar.ButtonX
    Friend WithEvents sTT_UsageInformation As DevComponents.DotNetBar.SuperTooltip
    Friend WithEvents btn_selectAllText_Cpy2ClipBoard As DevComponents.DotNetBar.ButtonX
    Friend WithEvents pnl_copyright_notice As DevComponents.DotNetBar.PanelEx
    Friend WithEvents rtb_copyright_notice As System.Windows.Forms.RichTextBox
    Friend WithEvents btn_callMaintenceHelp As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btn_ProcessLogs As DevComponents.DotNetBar.ButtonX
    Friend WithEvents RibbonPanel_Tab_SubNetCalculators As DevComponents.DotNetBar.RibbonPanel
    Friend WithEvents RibbonPanel_Tab_SunetCalc As DevComponents.DotNetBar.RibbonTabItem
    Friend WithEvents GroupPanel2 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents lbl_version As System.Windows.Forms.Label
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents ButtonX1 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents tree_settings As DevComponents.AdvTree.AdvTree
    Friend WithEvents tree_settings_Node1_AppSettings As DevComponents.AdvTree.Node
    Friend WithEvents tree_settings_Node2_AppSettings_SSHTelnet_Settings As DevComponents.AdvTree.Node
    Friend WithEvents tree_settings_Node1_OpSettings As DevComponents.AdvTree.Node
    Friend WithEvents tree_settings_Node2_OpSettings_ping As DevComponents.AdvTree.Node
    Friend WithEvents tree_settings_Node2_OpSettings_lookup As DevComponents.AdvTree.Node
    Friend WithEvents tree_settings_Node2_OpSettings_tracert As DevComponents.AdvTree.Node
    Friend WithEvents tree_settings_Node1_OutputAndDisplay As DevComponents.AdvTree.Node
    Friend WithEvents tree_settings_Node2_OutputAndDisplay_ping As DevComponents.AdvTree.Node
    Friend WithEvents tree_settings_Node3_OutputAndDisplay_ping_summary As DevComponents.AdvTree.Node
    Friend WithEvents tree_settings_Node3_OutputAndDisplay_ping_summary_EachPingPacket As DevComponents.AdvTree.Node
    Friend WithEvents tree_settings_Node3_OutputAndDisplay_ping_summary_Results As DevComponents.AdvTree.Node
    Friend WithEvents tree_settings_Node2_OutputAndDisplay_lookup As DevComponents.AdvTree.Node
    Friend WithEvents tree_settings_Node2_OutputAndDisplay_lookup_summary As DevComponents.AdvTree.Node
    Friend WithEvents NodeConnector1 As DevComponents.AdvTree.NodeConnector
    Friend WithEvents ElementStyle1 As DevComponents.DotNetBar.ElementStyle
    Friend WithEvents ElementStyle2 As DevComponents.DotNetBar.ElementStyle
    Friend WithEvents ElementStyle3 As DevComponents.DotNetBar.ElementStyle
    Friend WithEvents ElementStyle4 As DevComponents.DotNetBar.ElementStyle
    Friend WithEvents tree_settings_Node2_AppSettings_global_Settings As DevComponents.AdvTree.Node
    Friend WithEvents tree_settings_panelBackground As DevComponents.DotNetBar.PanelEx
    Friend WithEvents lbl_position As DevComponents.DotNetBar.LabelX
    Friend WithEvents btn_Select_Cell As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btn_Select_Range As DevComponents.DotNetBar.ButtonX
    Friend WithEvents sliderPing As DevComponents.DotNetBar.Controls.Slider
    Friend WithEvents StartMiniPingsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
