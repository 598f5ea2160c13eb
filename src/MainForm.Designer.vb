Option Explicit On
Option Strict On
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainForm
    Inherits DevComponents.DotNetBar.Office2007RibbonForm

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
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
End Class
