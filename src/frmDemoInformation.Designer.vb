<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
<Global.System.ComponentModel.LicenseProvider(GetType(Licensing.ActivationLicenseProvider))> Partial Class frmDemoInformation
    Inherits DevComponents.DotNetBar.Office2007RibbonForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX5 = New DevComponents.DotNetBar.LabelX()
        Me.RibbonControl1 = New DevComponents.DotNetBar.RibbonControl()
        Me.btn_ok = New DevComponents.DotNetBar.ButtonX()
        Me.GroupPanel1 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.GroupPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'LabelX3
        '
        '
        '
        '
        Me.LabelX3.BackgroundStyle.Class = ""
        Me.LabelX3.Font = New System.Drawing.Font("Times New Roman", 18.0!, System.Drawing.FontStyle.Bold)
        Me.LabelX3.Location = New System.Drawing.Point(4, 4)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(562, 43)
        Me.LabelX3.TabIndex = 0
        Me.LabelX3.Text = "IP Tools for Excel - Demo Version"
        Me.LabelX3.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX4
        '
        '
        '
        '
        Me.LabelX4.BackgroundStyle.Class = ""
        Me.LabelX4.Font = New System.Drawing.Font("Times New Roman", 12.0!)
        Me.LabelX4.Location = New System.Drawing.Point(4, 46)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.Size = New System.Drawing.Size(562, 101)
        Me.LabelX4.TabIndex = 1
        Me.LabelX4.Text = "This is a fully functional Demo Version. You are able to use all the features the" & _
    " " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Professional Version provides." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Howe" & _
    "ver, the Demo Version is NOT FREE of charge, , though." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "After 60 days the 'IP" & _
    " Tools for Excel' will stop working, just as expired trial versions."
        '
        'LabelX5
        '
        Me.LabelX5.AutoSize = True
        '
        '
        '
        Me.LabelX5.BackgroundStyle.Class = ""
        Me.LabelX5.Font = New System.Drawing.Font("Times New Roman", 12.0!)
        Me.LabelX5.Location = New System.Drawing.Point(4, 135)
        Me.LabelX5.Name = "LabelX5"
        Me.LabelX5.Size = New System.Drawing.Size(328, 23)
        Me.LabelX5.TabIndex = 2
        Me.LabelX5.Text = "Please upgrade to the Professional Version now !"
        '
        'RibbonControl1
        '
        '
        '
        '
        Me.RibbonControl1.BackgroundStyle.Class = ""
        Me.RibbonControl1.CaptionVisible = True
        Me.RibbonControl1.Location = New System.Drawing.Point(0, 0)
        Me.RibbonControl1.Name = "RibbonControl1"
        Me.RibbonControl1.RibbonStrip.Font = New System.Drawing.Font("Times New Roman", 12.0!)
        Me.RibbonControl1.Size = New System.Drawing.Size(569, 127)
        Me.RibbonControl1.TabIndex = 3
        Me.RibbonControl1.Text = "RibbonControl1"
        '
        'btn_ok
        '
        Me.btn_ok.Font = New System.Drawing.Font("Times New Roman", 12.0!)
        Me.btn_ok.Location = New System.Drawing.Point(961, 160)
        Me.btn_ok.Name = "btn_ok"
        Me.btn_ok.Size = New System.Drawing.Size(331, 40)
        Me.btn_ok.TabIndex = 94
        Me.btn_ok.Text = "&OK, Continue in Demo Version"
        '
        'GroupPanel1
        '
        Me.GroupPanel1.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.GroupPanel1.BackgroundStyle.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.GroupPanel1.BackgroundStyle.BackColorGradientAngle = 90
        Me.GroupPanel1.BackgroundStyle.BackColorGradientType = DevComponents.DotNetBar.eGradientType.Linear
        '
        '
        '
        Me.GroupPanel1.BackgroundStyle.BorderBottomColor = System.Drawing.SystemColors.ActiveBorder
        Me.GroupPanel1.BackgroundStyle.BorderBottomWidth = 1
        '
        '
        '
        Me.GroupPanel1.BackgroundStyle.BorderLeftColor = System.Drawing.SystemColors.ActiveBorder
        Me.GroupPanel1.BackgroundStyle.BorderLeftWidth = 1
        '
        '
        '
        Me.GroupPanel1.BackgroundStyle.BorderRightColor = System.Drawing.SystemColors.ActiveBorder
        Me.GroupPanel1.BackgroundStyle.BorderRightWidth = 1
        '
        '
        '
        Me.GroupPanel1.BackgroundStyle.BorderTopColor = System.Drawing.Color.FromArgb(CType(CType(165, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.GroupPanel1.BackgroundStyle.BorderTopWidth = 1
        '
        '
        '
        Me.GroupPanel1.BackgroundStyle.PaddingBottom = 10
        Me.GroupPanel1.BackgroundStyle.PaddingLeft = 10
        Me.GroupPanel1.BackgroundStyle.PaddingRight = 10
        Me.GroupPanel1.BackgroundStyle.PaddingTop = 10
        Me.GroupPanel1.CanvasColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GroupPanel1.CanvasColorType = DevComponents.DotNetBar.eGroupPanelCanvasColor.Office2007
        Me.GroupPanel1.ColorScheme.ItemDesignTimeBorder = System.Drawing.SystemColors.ActiveCaption
        Me.GroupPanel1.Controls.Add(Me.LabelX5)
        Me.GroupPanel1.Controls.Add(Me.LabelX4)
        Me.GroupPanel1.Controls.Add(Me.LabelX3)
        Me.GroupPanel1.DisabledBackColor = System.Drawing.Color.Empty
        Me.GroupPanel1.Font = New System.Drawing.Font("Times New Roman", 12.0!)
        Me.GroupPanel1.Location = New System.Drawing.Point(4, 139)
        Me.GroupPanel1.Name = "GroupPanel1"
        Me.GroupPanel1.Size = New System.Drawing.Size(567, 167)
        '
        '
        '
        Me.GroupPanel1.Style.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GroupPanel1.Style.BackColorGradientAngle = 90
        Me.GroupPanel1.Style.BackColorGradientType = DevComponents.DotNetBar.eGradientType.Linear
        Me.GroupPanel1.Style.BorderBottom = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.GroupPanel1.Style.BorderBottomColor = System.Drawing.SystemColors.ActiveBorder
        Me.GroupPanel1.Style.BorderLeft = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.GroupPanel1.Style.BorderLeftColor = System.Drawing.SystemColors.ActiveBorder
        Me.GroupPanel1.Style.BorderRight = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.GroupPanel1.Style.BorderRightColor = System.Drawing.SystemColors.ActiveBorder
        Me.GroupPanel1.Style.BorderTop = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.GroupPanel1.Style.BorderTopColor = System.Drawing.Color.FromArgb(CType(CType(165, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.GroupPanel1.Style.ForeColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(139, Byte), Integer))
        Me.GroupPanel1.Style.GradientFromColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.GroupPanel1.Style.GradientToColor = System.Drawing.Color.FromArgb(CType(CType(111, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.GroupPanel1.Style.PaddingBottom = 10
        Me.GroupPanel1.Style.PaddingLeft = 10
        Me.GroupPanel1.Style.PaddingRight = 10
        Me.GroupPanel1.Style.PaddingTop = 10
        Me.GroupPanel1.Style.WordWrap = True
        Me.GroupPanel1.TabIndex = 95
        '
        'frmDemoInformation
        '
        Me.ClientSize = New System.Drawing.Size(569, 309)
        Me.Controls.Add(Me.GroupPanel1)
        Me.Controls.Add(Me.btn_ok)
        Me.Controls.Add(Me.RibbonControl1)
        Me.Font = New System.Drawing.Font("Times New Roman", 12.0!)
        Me.Name = "frmDemoInformation"
        Me.Text = "frmDemoInformation"
        Me.GroupPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX5 As DevComponents.DotNetBar.LabelX
    Friend WithEvents RibbonControl1 As DevComponents.DotNetBar.RibbonControl
    Friend WithEvents btn_ok As DevComponents.DotNetBar.ButtonX
    Friend WithEvents GroupPanel1 As DevComponents.DotNetBar.Controls.GroupPanel
End Class
