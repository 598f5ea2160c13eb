Partial Class frm_SettingsBoxes
    Inherits System.Windows.Forms.Form

    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents rb_pDataOnes As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents rb_pDataZeros As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents rb_pDataDefault As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chk_pOptionsDoNotFragment As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents chk_pGiveUpOnTimeOuts As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents btn_SettingsOptions_OpSettings_Ping_DEFAULTS As DevComponents.DotNetBar.ButtonX
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Xl_nud_ProcessRDPMaxWin As ExcelNumericUpDown
    Friend WithEvents Xl_nud_ProcessHttpHttpsMaxWin As ExcelNumericUpDown
    Friend WithEvents Xl_nud_ProcessSSHorTelnetMaxWin As ExcelNumericUpDown
    Friend WithEvents Xl_nud_ProcessTraceRtContinuousMaxWin As ExcelNumericUpDown
    Friend WithEvents Xl_nud_ProcessPingContinuousMaxWin As ExcelNumericUpDown
    Friend WithEvents Xl_nud_TracerouteTimeout As ExcelNumericUpDown
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents chk_appl_Selecting_TrimCleanAuto As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chk_appl_Selecting_TableColumnHeaders As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chk_appl_Selecting_HiddenRows As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chk_appl_Selecting_NamedRange_PrintTitles As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents grp_ApplicationSettings_Selections As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents TheQueue As CommandQueue

    Public Event ColorPickPreview As ColorPickPreviewEventHandler
    Public Event ShowStartButton As ShowStartButtonEventHandler

End Class
