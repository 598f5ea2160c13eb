<System.ComponentModel.LicenseProvider(GetType(Global.Licensing.ActivationLicenseProvider))> _
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_SettingsBoxes
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' DebuggerNonUserCode makes the debugger treat this override as external code, so with Just My
    ''' Code it is stepped over. The disposing argument is True when reached through Dispose() and
    ''' False when reached from the finalizer. Managed members such as the designer container may be
    ''' released only in the True case.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
    End Sub

    'Required by the Windows Form Designer
    Private _components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
    End Sub
    ''' <summary>
    ''' All controls are Friend so other code in the add-in assembly can reach them. They are
    ''' WithEvents so that Handles clauses bind to whatever instance the field holds, and assigning
    ''' a new instance moves those handlers to it. In a SuperTabControl each SuperTabItem shows only
    ''' the SuperTabControlPanel attached to it, so a new group for a page must be placed in that
    ''' page's panel.
    ''' </summary>
    Friend WithEvents TabControl1 As DevComponents.DotNetBar.SuperTabControl
    Friend WithEvents TabControlPanel1 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents TabItem1 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents grp_SettingsOptions_OpSettings_Lookup As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents chk_appl_FlushDnsCache As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents TabControlPanel2 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents TabItem2 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents grp_SettingsOptions_OpSettings_Ping As DevComponents.DotNetBar.Controls.GroupPanel
    ''' <summary>
    ''' The packet count and size are IntegerInput editors and take whole numbers only. The interval
    ''' and timeout below are DoubleInput editors and accept fractional values.
    ''' </summary>
    Friend WithEvents nud_Ping_NumberOfBytes As DevComponents.Editors.IntegerInput
    Friend WithEvents nud_Ping_NumberOfPings As DevComponents.Editors.IntegerInput
    Friend WithEvents gauge_PingNumberOfBytes As DevComponents.Instrumentation.GaugeControl
    Friend WithEvents gauge_PingNumberofPings As DevComponents.Instrumentation.GaugeControl
    Friend WithEvents nud_Ping_Interval As DevComponents.Editors.DoubleInput
    Friend WithEvents gauge_PingInterval As DevComponents.Instrumentation.GaugeControl
    Friend WithEvents nud_Ping_TimeOut As DevComponents.Editors.DoubleInput
    Friend WithEvents gauge_PingTimoutValue As DevComponents.Instrumentation.GaugeControl
    Friend WithEvents TabItem3 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents TabControlPanel3 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents TabItem4 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents TabControlPanel4 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents TabItem5 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents TabControlPanel5 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents TabItem6 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents TabControlPanel6 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents TabItem7 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents TabControlPanel7 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents TabItem8 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents TabControlPanel8 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents TabItem9 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents TabControlPanel9 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents TabItem14 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents TabControlPanel14 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents grp_SettingsOptions_OutDisp_Settings_Ping_EachPacket As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents Xl_Ping_Packet_BangsDots As xl_SheetOutputSelect
    Friend WithEvents lbl_AndOr_cboDrop1_PingPacketOutput As DevComponents.DotNetBar.LabelX
    Friend WithEvents lbl_AlwaysIn_cboDrop1_PingPacketOutput As DevComponents.DotNetBar.LabelX
    Friend WithEvents lbl_OffsetsFromSelectedCell__cboDrop1_PingPacketOutput As DevComponents.DotNetBar.LabelX
    Friend WithEvents chk_Ping_Packet_CellResults_Across As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chk_Ping_Packet_CellResults_Down As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chk_Ping_Packet_CellResults_Verbose As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents grp_SettingsOptions_OutDisp_Settings_Ping_Summary As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents lbl_AndOr_cboDrop1_PingSummary As DevComponents.DotNetBar.LabelX
    Friend WithEvents lbl_AlwaysIn_cboDrop1_PingSummary As DevComponents.DotNetBar.LabelX
    Friend WithEvents lbl_OffsetsFromSelectedCell__cboDrop1_PingPacketSummary As DevComponents.DotNetBar.LabelX
    Friend WithEvents chk_Ping_CommentInCell_append As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chk_Ping_SummaryMsgBoxPopUp As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chk_pTimeStampInSummary As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents grp_SettingsOptions_OutDisp_Settings_Ping_Results_OutPut As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lbl_onFailure_cell_color As DevComponents.DotNetBar.LabelX
    Friend WithEvents lbl_onSucess_cell_color As DevComponents.DotNetBar.LabelX
    Friend WithEvents lbl_AndOr_cboDrop1_PingResultsOutput As DevComponents.DotNetBar.LabelX
    Friend WithEvents lbl_AlwaysIn_cboDrop1_PingResultsOutput As DevComponents.DotNetBar.LabelX
    Friend WithEvents lbl_OffsetsFromSelectedCell__cboDrop1_PingResultsOutput As DevComponents.DotNetBar.LabelX
    Friend WithEvents lbl_PercentSignonPingResults As DevComponents.DotNetBar.LabelX
    Friend WithEvents lbl_nud_pSuccessPercent As DevComponents.DotNetBar.LabelX
    Friend WithEvents grp_SettingsOptions_Traceroute_Settings As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents lbl_traceroute_1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents chk_Tracert_use_timeout As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chk_Tracert_use_NOdns As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents grp_SettingsOptions_ApplicationSettings As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents grp_ApplicationSettings_max_windows As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents pict_grp_SettingsOptions_Max_Windows As System.Windows.Forms.PictureBox
    Friend WithEvents lbl_MaxContinuousPingWndws As DevComponents.DotNetBar.LabelX
    Friend WithEvents lbl_MaxContinuousTracert As DevComponents.DotNetBar.LabelX
    Friend WithEvents lbl_MaxContinuousRDPWindows As DevComponents.DotNetBar.LabelX
    Friend WithEvents lbl_MaxContinuousHttpWindows As DevComponents.DotNetBar.LabelX
    Friend WithEvents lbl_Max_ssh_or_telnet_Windows As DevComponents.DotNetBar.LabelX
    Friend WithEvents slideITEM_NumberConcurrentRequests_onApplSettings As DevComponents.DotNetBar.Controls.Slider
    Friend WithEvents btn_SettingsOptions_Application_Colors As DevComponents.DotNetBar.ButtonX
    Friend WithEvents lbl_ColorScheme As DevComponents.DotNetBar.LabelItem
    Friend WithEvents colorScheme_SM_Windows7Blue As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents colorScheme_SM_VS2010Blue As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents colorScheme_SM_Office2007Black As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents colorScheme_SM_Office2007Blue As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents colorScheme_SM_Office2007Silver As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents colorScheme_SM_Office2007VistaGlass As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents colorScheme_SM_Office2010Black As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents colorScheme_SM_Office2010Blue As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents colorScheme_SM_Office2010Silver As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents colorScheme_SM_Metro As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ColorPick1 As DevComponents.DotNetBar.ColorPickerDropDown
    Friend WithEvents chk_appl_ShowToolTipHelpers As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents grp_SettingsOptions_OutDisp_Settings_Lookup_Summary As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents chk_Lookup_CommentInCell_append As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chk_Lookup_SummaryMsgBoxPopUp As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chk_Lookup_TimeStampInSummary As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents lbl_AndOr_cboDrop1_lookupSummary As DevComponents.DotNetBar.LabelX
    Friend WithEvents lbl_AlwaysIn_cboDrop1_lookupSummary As DevComponents.DotNetBar.LabelX
    Friend WithEvents lbl_OffsetsFromSelectedCell__cboDrop1_lookupSummary As DevComponents.DotNetBar.LabelX
    Friend WithEvents chk_Lookup_ForwardAndReverse_MatchCheck As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chk_Lookup_NotFoundIs_MT_onOutput As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chk_Lookup_ForwardAndReverseInSummary As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents grp_SettingsOptions_SSHTelnet_Settings As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents grp_SettingsOptions_Telnet_Settings As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents pict_grp_SettingsOptions_Telnet_Settings As System.Windows.Forms.PictureBox
    Friend WithEvents btn_SettingsOptions_TELNET_Settings_dlgFile As DevComponents.DotNetBar.ButtonX
    Friend WithEvents cbo_SettingsOptions_TELNET_Settings_Program As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents chk_LaunchSettings_TELNET_cmd As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chk_LaunchSettings_TELNET_program As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chk_LaunchSettings_TELNET_URI As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents grp_SettingsOptions_RDP_Settings As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents lbl_rdp_1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents btn_SettingsOptions_RDP_Settings_dlgFile As DevComponents.DotNetBar.ButtonX
    Friend WithEvents cbo_SettingsOptions_RDP_Settings_Program As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents grp_SettingsOptions_SSH_Settings As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents pict_grp_SettingsOptions_SSH_Settings As System.Windows.Forms.PictureBox
    Friend WithEvents btn_SettingsOptions_SSH_Settings_dlgFile As DevComponents.DotNetBar.ButtonX
    Friend WithEvents cbo_SettingsOptions_SSH_Settings_Program As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents chk_LaunchSettings_SSH_cmd As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chk_LaunchSettings_SSH_program As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chk_LaunchSettings_SSH_URI As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ctx_mnu_comboBox As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ctx_mnu_comboBox_DeleteItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctx_mnu_comboBox_AddItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents sTT_UsageInformation As DevComponents.DotNetBar.SuperTooltip
    Friend WithEvents Xl_nud_PingSuccessPercent As ExcelNumericUpDown
    Friend WithEvents Xl_SheetOutputSelect_Ping_Cell_ShadeOnFailure As xl_SheetOutputSelect
    Friend WithEvents Xl_SheetOutputSelect_Ping_Cell_TextOnFailure As xl_SheetOutputSelect
    Friend WithEvents Xl_SheetOutputSelect_Ping_Cell_ShadeOnSuccess As xl_SheetOutputSelect
    Friend WithEvents Xl_SheetOutputSelect_Ping_Cell_TextOnSuccess As xl_SheetOutputSelect
    Friend WithEvents Xl_Ping_Packet_ResultTime As xl_SheetOutputSelect
    Friend WithEvents lbl_EntireRow As DevComponents.DotNetBar.LabelX
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Xl_SheetOutputSelect_Ping_Comment As xl_SheetOutputSelect
    Friend WithEvents Xl_SheetOutputSelect_Ping_Summary As xl_SheetOutputSelect
    Friend WithEvents Xl_SheetOutputSelect_Lookup_CommentInCell As xl_SheetOutputSelect
    Friend WithEvents Xl_SheetOutputSelect_Lookup_ReverseResultInCell As xl_SheetOutputSelect
    Friend WithEvents Xl_SheetOutputSelect_Lookup_ForwardResultInCell As xl_SheetOutputSelect
    Friend WithEvents Xl_SheetOutputSelect_Lookup_EitherResultInCell As xl_SheetOutputSelect
    Friend WithEvents XL_nud_pGiveUpOnTimeOuts As ExcelNumericUpDown
    Friend WithEvents GroupPanel1 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents GroupPanel3 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents GroupPanel2 As DevComponents.DotNetBar.Controls.GroupPanel

#Region "declares"
    ''' <summary>
    ''' Private Boolean fields start as False, so a new form begins with none of these states set.
    ''' </summary>
    Private _isUpdating As Boolean
    Private _isRefreshing As Boolean
    Private _isLoading As Boolean
    Private _isStartButtonShown As Boolean

    ''' <summary>
    ''' Dim at class level is Private. A System.Drawing.Color field starts as Color.Empty, which
    ''' compares unequal to every named colour, so an unset value has to be tested with IsEmpty
    ''' rather than by comparing against a colour.
    ''' </summary>
    Dim _selectedColor As System.Drawing.Color

#End Region
End Class

Public Delegate Sub ColorPickPreviewEventHandler(ByVal sender As Object, ByVal e As DevComponents.DotNetBar.ColorPreviewEventArgs)
Public Delegate Sub ShowStartButtonEventHandler(ByVal sender As Object, ByVal show As Boolean)
