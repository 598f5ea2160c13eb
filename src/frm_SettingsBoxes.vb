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
        ' The Try/Finally makes sure the base Form's Dispose still runs if releasing the designer
        ' container throws, so the window handle and child controls are released in either case.
        Try
            ' _components is created at the start of InitializeComponent, so it stays Nothing only
            ' if the form is disposed before that method ran.
            If disposing AndAlso _components IsNot Nothing Then
                _components.Dispose()
            End If
        Finally
            ' Passing disposing through lets the base Form release its own managed resources only
            ' on the Dispose() path.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private _components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container()
        Me.TabControl1 = New DevComponents.DotNetBar.SuperTabControl()
        Me.TabControlPanel1 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.TabControlPanel2 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.TabControlPanel3 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.grp_SettingsOptions_OpSettings_Ping = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.nud_Ping_NumberOfPings = New DevComponents.Editors.IntegerInput()
        Me.nud_Ping_NumberOfBytes = New DevComponents.Editors.IntegerInput()
        Me.nud_Ping_Interval = New DevComponents.Editors.DoubleInput()
        Me.nud_Ping_TimeOut = New DevComponents.Editors.DoubleInput()
        Me.chk_pOptionsDoNotFragment = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.rb_pDataOnes = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.rb_pDataZeros = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.rb_pDataDefault = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chk_pGiveUpOnTimeOuts = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.XL_nud_pGiveUpOnTimeOuts = New ExcelNumericUpDown()
        Me.btn_SettingsOptions_OpSettings_Ping_DEFAULTS = New DevComponents.DotNetBar.ButtonX()
        Me.grp_SettingsOptions_SSH_Settings = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.cbo_SettingsOptions_SSH_Settings_Program = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.btn_SettingsOptions_SSH_Settings_dlgFile = New DevComponents.DotNetBar.ButtonX()
        Me.chk_LaunchSettings_SSH_program = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chk_LaunchSettings_SSH_cmd = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chk_LaunchSettings_SSH_URI = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.grp_SettingsOptions_Telnet_Settings = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.cbo_SettingsOptions_TELNET_Settings_Program = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.btn_SettingsOptions_TELNET_Settings_dlgFile = New DevComponents.DotNetBar.ButtonX()
        Me.chk_LaunchSettings_TELNET_program = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chk_LaunchSettings_TELNET_cmd = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chk_LaunchSettings_TELNET_URI = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.grp_SettingsOptions_RDP_Settings = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.cbo_SettingsOptions_RDP_Settings_Program = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.btn_SettingsOptions_RDP_Settings_dlgFile = New DevComponents.DotNetBar.ButtonX()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.grp_SettingsOptions_OutDisp_Settings_Ping_Summary = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.Xl_SheetOutputSelect_Ping_Summary = New xl_SheetOutputSelect()
        Me.grp_SettingsOptions_OutDisp_Settings_Lookup_Summary = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.Xl_SheetOutputSelect_Lookup_EitherResultInCell = New xl_SheetOutputSelect()
        CType(Me.nud_Ping_NumberOfPings, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nud_Ping_NumberOfBytes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nud_Ping_Interval, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nud_Ping_TimeOut, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Xl_SheetOutputSelect_Ping_Summary, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Xl_SheetOutputSelect_Lookup_EitherResultInCell, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1: ping behaviour, programs to connect with, output places
        '
        Me.TabControl1.Controls.Add(Me.TabControlPanel1)
        Me.TabControl1.Controls.Add(Me.TabControlPanel2)
        Me.TabControl1.Controls.Add(Me.TabControlPanel3)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Name = "TabControl1"
        Me.TabControlPanel1.Controls.Add(Me.grp_SettingsOptions_OpSettings_Ping)
        Me.TabControlPanel1.Name = "TabControlPanel1"
        Me.TabControlPanel1.Text = "Ping"
        Me.TabControlPanel2.Controls.Add(Me.grp_SettingsOptions_SSH_Settings)
        Me.TabControlPanel2.Controls.Add(Me.grp_SettingsOptions_Telnet_Settings)
        Me.TabControlPanel2.Controls.Add(Me.grp_SettingsOptions_RDP_Settings)
        Me.TabControlPanel2.Name = "TabControlPanel2"
        Me.TabControlPanel2.Text = "SSH, Telnet, RDP"
        Me.TabControlPanel3.Controls.Add(Me.grp_SettingsOptions_OutDisp_Settings_Ping_Summary)
        Me.TabControlPanel3.Controls.Add(Me.grp_SettingsOptions_OutDisp_Settings_Lookup_Summary)
        Me.TabControlPanel3.Name = "TabControlPanel3"
        Me.TabControlPanel3.Text = "Output"
        '
        'grp_SettingsOptions_OpSettings_Ping
        '
        Me.grp_SettingsOptions_OpSettings_Ping.Controls.Add(Me.nud_Ping_NumberOfPings)
        Me.grp_SettingsOptions_OpSettings_Ping.Controls.Add(Me.nud_Ping_NumberOfBytes)
        Me.grp_SettingsOptions_OpSettings_Ping.Controls.Add(Me.nud_Ping_Interval)
        Me.grp_SettingsOptions_OpSettings_Ping.Controls.Add(Me.nud_Ping_TimeOut)
        Me.grp_SettingsOptions_OpSettings_Ping.Controls.Add(Me.chk_pOptionsDoNotFragment)
        Me.grp_SettingsOptions_OpSettings_Ping.Controls.Add(Me.rb_pDataOnes)
        Me.grp_SettingsOptions_OpSettings_Ping.Controls.Add(Me.rb_pDataZeros)
        Me.grp_SettingsOptions_OpSettings_Ping.Controls.Add(Me.rb_pDataDefault)
        Me.grp_SettingsOptions_OpSettings_Ping.Controls.Add(Me.chk_pGiveUpOnTimeOuts)
        Me.grp_SettingsOptions_OpSettings_Ping.Controls.Add(Me.XL_nud_pGiveUpOnTimeOuts)
        Me.grp_SettingsOptions_OpSettings_Ping.Controls.Add(Me.btn_SettingsOptions_OpSettings_Ping_DEFAULTS)
        Me.grp_SettingsOptions_OpSettings_Ping.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grp_SettingsOptions_OpSettings_Ping.Name = "grp_SettingsOptions_OpSettings_Ping"
        Caption(Me.grp_SettingsOptions_OpSettings_Ping, "Number of pings", 12, 14)
        Me.nud_Ping_NumberOfPings.Location = New System.Drawing.Point(190, 12)
        Me.nud_Ping_NumberOfPings.MaxValue = 1000
        Me.nud_Ping_NumberOfPings.MinValue = 1
        Me.nud_Ping_NumberOfPings.Name = "nud_Ping_NumberOfPings"
        Me.nud_Ping_NumberOfPings.Size = New System.Drawing.Size(80, 20)
        Caption(Me.grp_SettingsOptions_OpSettings_Ping, "Bytes of data", 12, 42)
        Me.nud_Ping_NumberOfBytes.Location = New System.Drawing.Point(190, 40)
        Me.nud_Ping_NumberOfBytes.MaxValue = 65500
        Me.nud_Ping_NumberOfBytes.MinValue = 0
        Me.nud_Ping_NumberOfBytes.Name = "nud_Ping_NumberOfBytes"
        Me.nud_Ping_NumberOfBytes.Size = New System.Drawing.Size(80, 20)
        Caption(Me.grp_SettingsOptions_OpSettings_Ping, "Interval between pings (s)", 12, 70)
        Me.nud_Ping_Interval.Location = New System.Drawing.Point(190, 68)
        Me.nud_Ping_Interval.MaxValue = 3600
        Me.nud_Ping_Interval.MinValue = 0
        Me.nud_Ping_Interval.IncrementSmall = 0.1
        Me.nud_Ping_Interval.Name = "nud_Ping_Interval"
        Me.nud_Ping_Interval.Size = New System.Drawing.Size(80, 20)
        Caption(Me.grp_SettingsOptions_OpSettings_Ping, "Time out (s)", 12, 98)
        Me.nud_Ping_TimeOut.Location = New System.Drawing.Point(190, 96)
        Me.nud_Ping_TimeOut.MaxValue = 60
        Me.nud_Ping_TimeOut.MinValue = 0.1
        Me.nud_Ping_TimeOut.IncrementSmall = 0.1
        Me.nud_Ping_TimeOut.Name = "nud_Ping_TimeOut"
        Me.nud_Ping_TimeOut.Size = New System.Drawing.Size(80, 20)
        Me.chk_pOptionsDoNotFragment.Location = New System.Drawing.Point(12, 126)
        Me.chk_pOptionsDoNotFragment.Name = "chk_pOptionsDoNotFragment"
        Me.chk_pOptionsDoNotFragment.Size = New System.Drawing.Size(200, 22)
        Me.chk_pOptionsDoNotFragment.Text = "Don't fragment"
        Me.rb_pDataOnes.Location = New System.Drawing.Point(12, 154)
        Me.rb_pDataOnes.Name = "rb_pDataOnes"
        Me.rb_pDataOnes.Size = New System.Drawing.Size(120, 22)
        Me.rb_pDataOnes.Text = "Data: ones"
        Me.rb_pDataZeros.Location = New System.Drawing.Point(140, 154)
        Me.rb_pDataZeros.Name = "rb_pDataZeros"
        Me.rb_pDataZeros.Size = New System.Drawing.Size(120, 22)
        Me.rb_pDataZeros.Text = "Data: zeros"
        Me.rb_pDataDefault.Location = New System.Drawing.Point(268, 154)
        Me.rb_pDataDefault.Name = "rb_pDataDefault"
        Me.rb_pDataDefault.Size = New System.Drawing.Size(120, 22)
        Me.rb_pDataDefault.Text = "Data: default"
        Me.chk_pGiveUpOnTimeOuts.Location = New System.Drawing.Point(12, 184)
        Me.chk_pGiveUpOnTimeOuts.Name = "chk_pGiveUpOnTimeOuts"
        Me.chk_pGiveUpOnTimeOuts.Size = New System.Drawing.Size(170, 22)
        Me.chk_pGiveUpOnTimeOuts.Text = "Give up after timeouts:"
        Me.XL_nud_pGiveUpOnTimeOuts.Location = New System.Drawing.Point(190, 184)
        Me.XL_nud_pGiveUpOnTimeOuts.MinValue = 1
        Me.XL_nud_pGiveUpOnTimeOuts.Name = "XL_nud_pGiveUpOnTimeOuts"
        Me.XL_nud_pGiveUpOnTimeOuts.Size = New System.Drawing.Size(80, 22)
        Me.btn_SettingsOptions_OpSettings_Ping_DEFAULTS.Location = New System.Drawing.Point(12, 218)
        Me.btn_SettingsOptions_OpSettings_Ping_DEFAULTS.Name = "btn_SettingsOptions_OpSettings_Ping_DEFAULTS"
        Me.btn_SettingsOptions_OpSettings_Ping_DEFAULTS.Size = New System.Drawing.Size(90, 24)
        Me.btn_SettingsOptions_OpSettings_Ping_DEFAULTS.Text = "Defaults"
        '
        'the SSH, Telnet and RDP programs and how they start
        '
        Me.grp_SettingsOptions_SSH_Settings.Controls.Add(Me.cbo_SettingsOptions_SSH_Settings_Program)
        Me.grp_SettingsOptions_SSH_Settings.Controls.Add(Me.btn_SettingsOptions_SSH_Settings_dlgFile)
        Me.grp_SettingsOptions_SSH_Settings.Controls.Add(Me.chk_LaunchSettings_SSH_program)
        Me.grp_SettingsOptions_SSH_Settings.Controls.Add(Me.chk_LaunchSettings_SSH_cmd)
        Me.grp_SettingsOptions_SSH_Settings.Controls.Add(Me.chk_LaunchSettings_SSH_URI)
        Me.grp_SettingsOptions_SSH_Settings.Location = New System.Drawing.Point(6, 6)
        Me.grp_SettingsOptions_SSH_Settings.Name = "grp_SettingsOptions_SSH_Settings"
        Me.grp_SettingsOptions_SSH_Settings.Size = New System.Drawing.Size(580, 70)
        Caption(Me.grp_SettingsOptions_SSH_Settings, "SSH program", 6, 8)
        Me.cbo_SettingsOptions_SSH_Settings_Program.Location = New System.Drawing.Point(110, 6)
        Me.cbo_SettingsOptions_SSH_Settings_Program.Name = "cbo_SettingsOptions_SSH_Settings_Program"
        Me.cbo_SettingsOptions_SSH_Settings_Program.Size = New System.Drawing.Size(420, 21)
        Me.btn_SettingsOptions_SSH_Settings_dlgFile.Location = New System.Drawing.Point(536, 5)
        Me.btn_SettingsOptions_SSH_Settings_dlgFile.Name = "btn_SettingsOptions_SSH_Settings_dlgFile"
        Me.btn_SettingsOptions_SSH_Settings_dlgFile.Size = New System.Drawing.Size(30, 22)
        Me.btn_SettingsOptions_SSH_Settings_dlgFile.Text = "..."
        Me.chk_LaunchSettings_SSH_program.Location = New System.Drawing.Point(110, 36)
        Me.chk_LaunchSettings_SSH_program.Name = "chk_LaunchSettings_SSH_program"
        Me.chk_LaunchSettings_SSH_program.Size = New System.Drawing.Size(130, 22)
        Me.chk_LaunchSettings_SSH_program.Text = "Start the program"
        Me.chk_LaunchSettings_SSH_cmd.Location = New System.Drawing.Point(250, 36)
        Me.chk_LaunchSettings_SSH_cmd.Name = "chk_LaunchSettings_SSH_cmd"
        Me.chk_LaunchSettings_SSH_cmd.Size = New System.Drawing.Size(150, 22)
        Me.chk_LaunchSettings_SSH_cmd.Text = "In a command window"
        Me.chk_LaunchSettings_SSH_URI.Location = New System.Drawing.Point(410, 36)
        Me.chk_LaunchSettings_SSH_URI.Name = "chk_LaunchSettings_SSH_URI"
        Me.chk_LaunchSettings_SSH_URI.Size = New System.Drawing.Size(130, 22)
        Me.chk_LaunchSettings_SSH_URI.Text = "As an ssh:// link"
        Me.grp_SettingsOptions_Telnet_Settings.Controls.Add(Me.cbo_SettingsOptions_TELNET_Settings_Program)
        Me.grp_SettingsOptions_Telnet_Settings.Controls.Add(Me.btn_SettingsOptions_TELNET_Settings_dlgFile)
        Me.grp_SettingsOptions_Telnet_Settings.Controls.Add(Me.chk_LaunchSettings_TELNET_program)
        Me.grp_SettingsOptions_Telnet_Settings.Controls.Add(Me.chk_LaunchSettings_TELNET_cmd)
        Me.grp_SettingsOptions_Telnet_Settings.Controls.Add(Me.chk_LaunchSettings_TELNET_URI)
        Me.grp_SettingsOptions_Telnet_Settings.Location = New System.Drawing.Point(6, 82)
        Me.grp_SettingsOptions_Telnet_Settings.Name = "grp_SettingsOptions_Telnet_Settings"
        Me.grp_SettingsOptions_Telnet_Settings.Size = New System.Drawing.Size(580, 70)
        Caption(Me.grp_SettingsOptions_Telnet_Settings, "Telnet program", 6, 8)
        Me.cbo_SettingsOptions_TELNET_Settings_Program.Location = New System.Drawing.Point(110, 6)
        Me.cbo_SettingsOptions_TELNET_Settings_Program.Name = "cbo_SettingsOptions_TELNET_Settings_Program"
        Me.cbo_SettingsOptions_TELNET_Settings_Program.Size = New System.Drawing.Size(420, 21)
        Me.btn_SettingsOptions_TELNET_Settings_dlgFile.Location = New System.Drawing.Point(536, 5)
        Me.btn_SettingsOptions_TELNET_Settings_dlgFile.Name = "btn_SettingsOptions_TELNET_Settings_dlgFile"
        Me.btn_SettingsOptions_TELNET_Settings_dlgFile.Size = New System.Drawing.Size(30, 22)
        Me.btn_SettingsOptions_TELNET_Settings_dlgFile.Text = "..."
        Me.chk_LaunchSettings_TELNET_program.Location = New System.Drawing.Point(110, 36)
        Me.chk_LaunchSettings_TELNET_program.Name = "chk_LaunchSettings_TELNET_program"
        Me.chk_LaunchSettings_TELNET_program.Size = New System.Drawing.Size(130, 22)
        Me.chk_LaunchSettings_TELNET_program.Text = "Start the program"
        Me.chk_LaunchSettings_TELNET_cmd.Location = New System.Drawing.Point(250, 36)
        Me.chk_LaunchSettings_TELNET_cmd.Name = "chk_LaunchSettings_TELNET_cmd"
        Me.chk_LaunchSettings_TELNET_cmd.Size = New System.Drawing.Size(150, 22)
        Me.chk_LaunchSettings_TELNET_cmd.Text = "In a command window"
        Me.chk_LaunchSettings_TELNET_URI.Location = New System.Drawing.Point(410, 36)
        Me.chk_LaunchSettings_TELNET_URI.Name = "chk_LaunchSettings_TELNET_URI"
        Me.chk_LaunchSettings_TELNET_URI.Size = New System.Drawing.Size(130, 22)
        Me.chk_LaunchSettings_TELNET_URI.Text = "As a telnet:// link"
        Me.grp_SettingsOptions_RDP_Settings.Controls.Add(Me.cbo_SettingsOptions_RDP_Settings_Program)
        Me.grp_SettingsOptions_RDP_Settings.Controls.Add(Me.btn_SettingsOptions_RDP_Settings_dlgFile)
        Me.grp_SettingsOptions_RDP_Settings.Location = New System.Drawing.Point(6, 158)
        Me.grp_SettingsOptions_RDP_Settings.Name = "grp_SettingsOptions_RDP_Settings"
        Me.grp_SettingsOptions_RDP_Settings.Size = New System.Drawing.Size(580, 40)
        Caption(Me.grp_SettingsOptions_RDP_Settings, "RDP program", 6, 8)
        Me.cbo_SettingsOptions_RDP_Settings_Program.Location = New System.Drawing.Point(110, 6)
        Me.cbo_SettingsOptions_RDP_Settings_Program.Name = "cbo_SettingsOptions_RDP_Settings_Program"
        Me.cbo_SettingsOptions_RDP_Settings_Program.Size = New System.Drawing.Size(420, 21)
        Me.btn_SettingsOptions_RDP_Settings_dlgFile.Location = New System.Drawing.Point(536, 5)
        Me.btn_SettingsOptions_RDP_Settings_dlgFile.Name = "btn_SettingsOptions_RDP_Settings_dlgFile"
        Me.btn_SettingsOptions_RDP_Settings_dlgFile.Size = New System.Drawing.Size(30, 22)
        Me.btn_SettingsOptions_RDP_Settings_dlgFile.Text = "..."
        Me.OpenFileDialog1.Title = "Program to start"
        '
        'where the ping summary and the lookup result are written
        '
        Me.grp_SettingsOptions_OutDisp_Settings_Ping_Summary.Controls.Add(Me.Xl_SheetOutputSelect_Ping_Summary)
        Me.grp_SettingsOptions_OutDisp_Settings_Ping_Summary.Location = New System.Drawing.Point(6, 6)
        Me.grp_SettingsOptions_OutDisp_Settings_Ping_Summary.Name = "grp_SettingsOptions_OutDisp_Settings_Ping_Summary"
        Me.grp_SettingsOptions_OutDisp_Settings_Ping_Summary.Size = New System.Drawing.Size(590, 56)
        Me.Xl_SheetOutputSelect_Ping_Summary.ColorPickerVisible = False
        Me.Xl_SheetOutputSelect_Ping_Summary.EntireRowVisible = False
        Me.Xl_SheetOutputSelect_Ping_Summary.LabelString = "Ping summary"
        Me.Xl_SheetOutputSelect_Ping_Summary.Location = New System.Drawing.Point(4, 4)
        Me.Xl_SheetOutputSelect_Ping_Summary.Name = "Xl_SheetOutputSelect_Ping_Summary"
        Me.Xl_SheetOutputSelect_Ping_Summary.OffSetChecked_Default = True
        Me.Xl_SheetOutputSelect_Ping_Summary.OffSetColValue_Default = 1
        Me.grp_SettingsOptions_OutDisp_Settings_Lookup_Summary.Controls.Add(Me.Xl_SheetOutputSelect_Lookup_EitherResultInCell)
        Me.grp_SettingsOptions_OutDisp_Settings_Lookup_Summary.Location = New System.Drawing.Point(6, 68)
        Me.grp_SettingsOptions_OutDisp_Settings_Lookup_Summary.Name = "grp_SettingsOptions_OutDisp_Settings_Lookup_Summary"
        Me.grp_SettingsOptions_OutDisp_Settings_Lookup_Summary.Size = New System.Drawing.Size(590, 56)
        Me.Xl_SheetOutputSelect_Lookup_EitherResultInCell.ColorPickerVisible = False
        Me.Xl_SheetOutputSelect_Lookup_EitherResultInCell.EntireRowVisible = False
        Me.Xl_SheetOutputSelect_Lookup_EitherResultInCell.LabelString = "Lookup result"
        Me.Xl_SheetOutputSelect_Lookup_EitherResultInCell.Location = New System.Drawing.Point(4, 4)
        Me.Xl_SheetOutputSelect_Lookup_EitherResultInCell.Name = "Xl_SheetOutputSelect_Lookup_EitherResultInCell"
        Me.Xl_SheetOutputSelect_Lookup_EitherResultInCell.OffSetChecked_Default = True
        Me.Xl_SheetOutputSelect_Lookup_EitherResultInCell.OffSetColValue_Default = 1
        '
        'frm_SettingsBoxes
        '
        Me.ClientSize = New System.Drawing.Size(620, 300)
        Me.Controls.Add(Me.TabControl1)
        Me.Name = "frm_SettingsBoxes"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "IP Tools for Excel: Options"
        CType(Me.nud_Ping_NumberOfPings, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nud_Ping_NumberOfBytes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nud_Ping_Interval, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nud_Ping_TimeOut, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Xl_SheetOutputSelect_Ping_Summary, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Xl_SheetOutputSelect_Lookup_EitherResultInCell, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.ResumeLayout(False)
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
    ''' <summary>
    ''' The packet count is limited to 1 through 1000 by MinValue and MaxValue in
    ''' InitializeComponent, and the value is written to the queue's repeat count unchanged.
    ''' </summary>
    Friend WithEvents nud_Ping_NumberOfPings As DevComponents.Editors.IntegerInput
    Friend WithEvents gauge_PingNumberOfBytes As DevComponents.Instrumentation.GaugeControl
    Friend WithEvents gauge_PingNumberofPings As DevComponents.Instrumentation.GaugeControl
    ''' <summary>
    ''' The interval and timeout editors show seconds, while the queue keeps milliseconds;
    ''' ShowPingSettings divides by 1000 and PingSetting_Changed multiplies by 1000.
    ''' </summary>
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
    ''' <summary>
    ''' The same dialog serves all three "..." buttons; ProgramFile_Click decides from the clicked
    ''' button's name which combo box receives the chosen file.
    ''' </summary>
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
    ''' <summary>
    ''' The give-up threshold is read and written through PickedValue, not Value, in both
    ''' ShowPingSettings and PingSetting_Changed.
    ''' </summary>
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
    ''' <summary>
    ''' Set while Load or the Defaults button pushes stored values into the controls, so the change
    ''' handlers ignore the events those assignments raise instead of writing the same values back.
    ''' </summary>
    Private _isLoading As Boolean
    Private _isStartButtonShown As Boolean

    ''' <summary>
    ''' Dim at class level is Private. A System.Drawing.Color field starts as Color.Empty, which
    ''' compares unequal to every named colour, so an unset value has to be tested with IsEmpty
    ''' rather than by comparing against a colour.
    ''' </summary>
    Dim _selectedColor As System.Drawing.Color

#End Region

#Region "bindings"
    '   the ping data that Windows sends by default
    Private Const C_DefaultPingData As String = "abcdefghijklmnopqrstuvw"

    ''' <summary>
    ''' A caption for the control beside it.
    ''' </summary>
    Private Sub Caption(ByVal parent As System.Windows.Forms.Control, ByVal text As String, ByVal x As Integer, ByVal y As Integer)
        ' The label is added straight to the parent's Controls collection and is not kept in a
        ' field, so later code cannot reach it by name; it is disposed together with its parent.
        parent.Controls.Add(New System.Windows.Forms.Label With {.Text = text, .Location = New System.Drawing.Point(x, y), .AutoSize = True})
    End Sub

    ''' <summary>
    ''' Load fills the ping controls from TheQueue and the program paths and launch modes from the
    ''' per-user settings store that GetSetting reads, with _isLoading raised so none of the change
    ''' handlers save anything during the fill.
    ''' </summary>
    Private Sub frm_SettingsBoxes_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        _isLoading = True
        ShowPingSettings()
        For Each program As System.Windows.Forms.ComboBox In Programs()
            ' The key is the kind plus "_Program", for example "SSH_Program"; when nothing is
            ' stored the default "" leaves the combo box empty.
            program.Text = GetSetting(CommandQueue.C_SETTINGS_APP, CommandQueue.C_SETTINGS_SECTION, ProgramKind(program) & "_Program", "")
        Next
        For Each mode As System.Windows.Forms.CheckBox In LaunchModes()
            ' Each box is checked only if the stored mode equals the fourth part of its name; for
            ' example chk_LaunchSettings_TELNET_cmd splits into chk, LaunchSettings, TELNET, cmd,
            ' so it is checked when "TELNET_LaunchMode" holds "cmd". With nothing stored, the
            ' default "program" checks the "Start the program" box.
            mode.Checked = GetSetting(CommandQueue.C_SETTINGS_APP, CommandQueue.C_SETTINGS_SECTION, ProgramKind(mode) & "_LaunchMode", "program") = mode.Name.Split("_"c)(3)
        Next
        ' Cleared only after every control is filled, so the events raised by the assignments
        ' above were all ignored.
        _isLoading = False
    End Sub

    '   SSH, TELNET or RDP, from the control's name
    Private Shared Function ProgramKind(ByVal control As System.Windows.Forms.Control) As String
        ' Takes the third underscore-separated part of the name:
        ' cbo_SettingsOptions_RDP_Settings_Program and btn_SettingsOptions_RDP_Settings_dlgFile
        ' both give "RDP". Renaming a control so that this part changes would break the settings
        ' keys and the button-to-combo matching.
        Return control.Name.Split("_"c)(2)
    End Function

    Private Function Programs() As System.Windows.Forms.ComboBox()
        ' Each kind appears once here, which ProgramFile_Click relies on when it takes the first
        ' combo box of the clicked button's kind.
        Return {cbo_SettingsOptions_SSH_Settings_Program, cbo_SettingsOptions_TELNET_Settings_Program, cbo_SettingsOptions_RDP_Settings_Program}
    End Function

    Private Function LaunchModes() As System.Windows.Forms.CheckBox()
        ' Only SSH and Telnet have launch modes; RDP has a program path but no mode boxes, so no
        ' "RDP_LaunchMode" key is written by this form.
        Return {chk_LaunchSettings_SSH_program, chk_LaunchSettings_SSH_cmd, chk_LaunchSettings_SSH_URI,
                chk_LaunchSettings_TELNET_program, chk_LaunchSettings_TELNET_cmd, chk_LaunchSettings_TELNET_URI}
    End Function

    ''' <summary>
    ''' Shows the queue's ping behaviour.
    ''' </summary>
    Private Sub ShowPingSettings()
        ' Used both by Load and by the Defaults button, in each case with _isLoading already set
        ' so the assignments below do not trigger PingSetting_Changed.
        nud_Ping_NumberOfPings.Value = TheQueue.ping_behavior_RepeatCount
        ' The queue holds milliseconds and the `/` operator gives a Double, so 1500 shows as 1.5
        ' seconds and 250 as 0.25.
        nud_Ping_Interval.Value = TheQueue.ping_behavior_RepeatTimeWait / 1000
        nud_Ping_TimeOut.Value = TheQueue.ping_behavior_PacketTimeOut / 1000
        chk_pOptionsDoNotFragment.Checked = TheQueue.ping_behavior_OptionDontFragment
        Dim buffer() As Byte = TheQueue.ping_behavior_Buffer
        ' A queue buffer of Nothing is shown as 32 bytes, while an empty array shows as 0.
        nud_Ping_NumberOfBytes.Value = If(buffer Is Nothing, 32, buffer.Length)
        ' A buffer counts as "ones" only if it is non-empty and every byte is 255. A mixed buffer,
        ' an empty one, or Nothing matches neither ones nor zeros and falls through to "Data:
        ' default" below.
        rb_pDataOnes.Checked = buffer IsNot Nothing AndAlso buffer.Length > 0 AndAlso buffer.All(Function(b) b = 255)
        rb_pDataZeros.Checked = buffer IsNot Nothing AndAlso buffer.Length > 0 AndAlso buffer.All(Function(b) b = 0)
        rb_pDataDefault.Checked = Not rb_pDataOnes.Checked AndAlso Not rb_pDataZeros.Checked
        chk_pGiveUpOnTimeOuts.Checked = TheQueue.ping_GiveUpOnTimeouts_checked
        XL_nud_pGiveUpOnTimeOuts.PickedValue = TheQueue.ping_GiveUpOnTimeouts_Value
    End Sub

    ''' <summary>
    ''' Any change of the ping behaviour goes to the queue at once.
    ''' </summary>
    Private Sub PingSetting_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        nud_Ping_NumberOfPings.ValueChanged, nud_Ping_NumberOfBytes.ValueChanged, nud_Ping_Interval.ValueChanged,
        nud_Ping_TimeOut.ValueChanged, chk_pOptionsDoNotFragment.CheckedChanged, rb_pDataOnes.CheckedChanged,
        rb_pDataZeros.CheckedChanged, rb_pDataDefault.CheckedChanged, chk_pGiveUpOnTimeOuts.CheckedChanged,
        XL_nud_pGiveUpOnTimeOuts.ValueChanged
        ' The _isUpdating check stops re-entry, because the fill-box loop below changes other
        ' boxes, and each change raises this same handler again.
        If _isLoading OrElse _isUpdating OrElse TheQueue Is Nothing Then Exit Sub
        _isUpdating = True
        '   the data fill boxes work as one choice
        If TypeOf sender Is DevComponents.DotNetBar.Controls.CheckBoxX AndAlso CType(sender, System.Windows.Forms.CheckBox).Name.StartsWith("rb_") Then
            For Each fill As System.Windows.Forms.CheckBox In {rb_pDataOnes, rb_pDataZeros, rb_pDataDefault}
                fill.Checked = fill Is sender
            Next
        End If
        ' Every ping value is written back on each change, not only the one belonging to the
        ' sender, so the queue always matches the whole form after any edit.
        TheQueue.ping_behavior_RepeatCount = nud_Ping_NumberOfPings.Value
        ' Seconds become milliseconds with CInt rounding, so 0.25 s is stored as 250 and the 0.1 s
        ' minimum timeout as 100.
        TheQueue.ping_behavior_RepeatTimeWait = CInt(nud_Ping_Interval.Value * 1000)
        TheQueue.ping_behavior_PacketTimeOut = CInt(nud_Ping_TimeOut.Value * 1000)
        TheQueue.ping_behavior_OptionDontFragment = chk_pOptionsDoNotFragment.Checked
        ' VB array bounds are inclusive, so an upper bound of n - 1 gives exactly n bytes; with 0
        ' bytes selected the bound is -1 and the array is empty.
        Dim buffer(nud_Ping_NumberOfBytes.Value - 1) As Byte
        For i As Integer = 0 To buffer.Length - 1
            ' The default fill repeats the 23-character constant by index modulo its length; a
            ' 32-byte buffer holds all 23 letters and then the first 9 again, each stored as its
            ' character code.
            buffer(i) = If(rb_pDataOnes.Checked, CByte(255), If(rb_pDataZeros.Checked, CByte(0), CByte(AscW(C_DefaultPingData(i Mod C_DefaultPingData.Length)))))
        Next
        ' A fresh array is built and assigned on every change, so the queue never shares an array
        ' with this form.
        TheQueue.ping_behavior_Buffer = buffer
        TheQueue.ping_GiveUpOnTimeouts_checked = chk_pGiveUpOnTimeOuts.Checked
        TheQueue.ping_GiveUpOnTimeouts_Value = XL_nud_pGiveUpOnTimeOuts.PickedValue
        _isUpdating = False
    End Sub

    ''' <summary>
    ''' Puts the queue's declared ping defaults back.
    ''' </summary>
    Private Sub btn_SettingsOptions_OpSettings_Ping_DEFAULTS_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_SettingsOptions_OpSettings_Ping_DEFAULTS.Click
        ' These values are written straight to the queue; the form controls are updated afterwards
        ' from the queue by ShowPingSettings.
        TheQueue.ping_behavior_RepeatCount = 5
        TheQueue.ping_behavior_RepeatTimeWait = 1000
        TheQueue.ping_behavior_PacketTimeOut = 1000
        ' The TTL has no control on this form and is set only here.
        TheQueue.ping_behavior_OptionTTL = 128
        TheQueue.ping_behavior_OptionDontFragment = False
        ' With Nothing, ShowPingSettings shows 32 bytes and "Data: default". The queue keeps
        ' Nothing until a later edit in the ping group writes a built buffer.
        TheQueue.ping_behavior_Buffer = Nothing
        TheQueue.ping_GiveUpOnTimeouts_checked = True
        TheQueue.ping_GiveUpOnTimeouts_Value = 3
        ' _isLoading is raised around the refresh so that the control changes do not run
        ' PingSetting_Changed, which would replace the Nothing buffer and other defaults with
        ' values read back from the controls.
        _isLoading = True
        ShowPingSettings()
        _isLoading = False
    End Sub

    '   the program chosen for SSH, Telnet or RDP is stored where CommandQueue's launches read it
    Private Sub Program_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        cbo_SettingsOptions_SSH_Settings_Program.TextChanged, cbo_SettingsOptions_TELNET_Settings_Program.TextChanged,
        cbo_SettingsOptions_RDP_Settings_Program.TextChanged
        ' Without this check, Load's assignment of the stored path would save it straight back,
        ' and a blank would delete the key.
        If _isLoading Then Exit Sub
        ' The Handles clause attaches only the three program combo boxes, so the implicit
        ' conversion from Object always finds a ComboBoxEx here.
        Dim program As System.Windows.Forms.ComboBox = sender
        If program.Text = "" Then
            DeleteProgramSetting(ProgramKind(program) & "_Program")
        Else
            ' Each typed character raises TextChanged, so the path is saved again on each
            ' keystroke, and the last text written is what stays stored.
            SaveSetting(CommandQueue.C_SETTINGS_APP, CommandQueue.C_SETTINGS_SECTION, ProgramKind(program) & "_Program", program.Text)
        End If
    End Sub

    '   an empty choice means the usual program again
    Private Shared Sub DeleteProgramSetting(ByVal key As String)
        ' The key is deleted only when GetSetting finds a stored value, so DeleteSetting is never
        ' called for a key that is not there.
        If GetSetting(CommandQueue.C_SETTINGS_APP, CommandQueue.C_SETTINGS_SECTION, key, Nothing) IsNot Nothing Then
            DeleteSetting(CommandQueue.C_SETTINGS_APP, CommandQueue.C_SETTINGS_SECTION, key)
        End If
    End Sub

    Private Sub ProgramFile_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        btn_SettingsOptions_SSH_Settings_dlgFile.Click, btn_SettingsOptions_TELNET_Settings_dlgFile.Click,
        btn_SettingsOptions_RDP_Settings_dlgFile.Click
        ' A cancelled dialog leaves the combo box and the stored path unchanged.
        If OpenFileDialog1.ShowDialog(Me) <> System.Windows.Forms.DialogResult.OK Then Exit Sub
        ' Assigning Text raises TextChanged on the matching combo box, so Program_Changed stores
        ' the chosen file without any extra call here.
        Programs().First(Function(program) ProgramKind(program) = ProgramKind(sender)).Text = OpenFileDialog1.FileName
    End Sub

    '   one launch mode of a program is checked; it is stored where CommandQueue's launches read it
    Private Sub LaunchMode_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        chk_LaunchSettings_SSH_program.CheckedChanged, chk_LaunchSettings_SSH_cmd.CheckedChanged, chk_LaunchSettings_SSH_URI.CheckedChanged,
        chk_LaunchSettings_TELNET_program.CheckedChanged, chk_LaunchSettings_TELNET_cmd.CheckedChanged, chk_LaunchSettings_TELNET_URI.CheckedChanged
        ' Only the six launch-mode boxes are attached by the Handles clause, so the sender is
        ' always one of them.
        Dim mode As System.Windows.Forms.CheckBox = sender
        ' Events for boxes being unchecked end here, including those raised by the loop below, so
        ' only the newly checked mode is saved. Unchecking the checked box by hand leaves no box
        ' checked and keeps the stored mode unchanged.
        If _isLoading OrElse Not mode.Checked Then Exit Sub
        For Each other As System.Windows.Forms.CheckBox In LaunchModes()
            ' Only boxes of the same kind are cleared, so choosing an SSH mode does not touch the
            ' Telnet boxes.
            If other IsNot mode AndAlso ProgramKind(other) = ProgramKind(mode) Then other.Checked = False
        Next
        ' The stored value is the last part of the box's name, "program", "cmd" or "URI", which is
        ' the same value Load compares against.
        SaveSetting(CommandQueue.C_SETTINGS_APP, CommandQueue.C_SETTINGS_SECTION, ProgramKind(mode) & "_LaunchMode", mode.Name.Split("_"c)(3))
    End Sub
#End Region

End Class

''' <summary>
''' The handler receives a DotNetBar ColorPreviewEventArgs together with the sender.
''' </summary>
Public Delegate Sub ColorPickPreviewEventHandler(ByVal sender As Object, ByVal e As DevComponents.DotNetBar.ColorPreviewEventArgs)
''' <summary>
''' The handler receives the sender and a Boolean carrying the show-or-hide state.
''' </summary>
Public Delegate Sub ShowStartButtonEventHandler(ByVal sender As Object, ByVal show As Boolean)
