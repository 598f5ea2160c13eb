<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSplash1
    Inherits System.Windows.Forms.Form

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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSplash1))
        Me.lbl_version = New System.Windows.Forms.Label()
        Me.lbl_LicenseDescription = New DevComponents.DotNetBar.LabelX()
        Me.lbl_LicenceExpiredText = New DevComponents.DotNetBar.LabelX()
        Me.SuperTooltip1 = New DevComponents.DotNetBar.SuperTooltip()
        Me.lbl_pause = New DevComponents.DotNetBar.LabelX()
        Me.btn_BuyNow = New DevComponents.DotNetBar.ButtonX()
        Me.SuspendLayout()
        '
        'lbl_version
        '
        Me.lbl_version.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_version.AutoSize = True
        Me.lbl_version.BackColor = System.Drawing.Color.Transparent
        Me.lbl_version.ForeColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(63, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.lbl_version.Location = New System.Drawing.Point(1012, 120)
        Me.lbl_version.Name = "lbl_version"
        Me.lbl_version.Size = New System.Drawing.Size(94, 13)
        Me.lbl_version.TabIndex = 102
        Me.lbl_version.Text = "Version X.X.X.XX"
        Me.lbl_version.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_LicenseDescription
        '
        Me.lbl_LicenseDescription.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_LicenseDescription.BackColor = System.Drawing.Color.Transparent
        Me.lbl_LicenseDescription.BackgroundStyle.Border = DevComponents.DotNetBar.eBorderType.None
        Me.lbl_LicenseDescription.BorderThickness = New System.Windows.Forms.Padding(0)
        Me.lbl_LicenseDescription.ForeColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(63, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.lbl_LicenseDescription.Location = New System.Drawing.Point(1012, 6)
        Me.lbl_LicenseDescription.Name = "lbl_LicenseDescription"
        Me.lbl_LicenseDescription.Size = New System.Drawing.Size(84, 51)
        Me.lbl_LicenseDescription.TabIndex = 109
        Me.lbl_LicenseDescription.Text = "This demo has expired"
        Me.lbl_LicenseDescription.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'lbl_LicenceExpiredText
        '
        Me.lbl_LicenceExpiredText.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_LicenceExpiredText.AutoSize = True
        Me.lbl_LicenceExpiredText.BackColor = System.Drawing.Color.Transparent
        Me.lbl_LicenceExpiredText.BackgroundStyle.Border = DevComponents.DotNetBar.eBorderType.None
        Me.lbl_LicenceExpiredText.BorderThickness = New System.Windows.Forms.Padding(0)
        Me.lbl_LicenceExpiredText.ForeColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(63, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.lbl_LicenceExpiredText.Location = New System.Drawing.Point(1012, 61)
        Me.lbl_LicenceExpiredText.Name = "lbl_LicenceExpiredText"
        Me.lbl_LicenceExpiredText.Size = New System.Drawing.Size(93, 15)
        Me.lbl_LicenceExpiredText.TabIndex = 108
        Me.lbl_LicenceExpiredText.Text = "AddinExpress.AX.Net"
        Me.lbl_LicenceExpiredText.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'SuperTooltip1
        '
        '
        '
        '
        Me.SuperTooltip1.DefaultTooltipSettings.BodyText = resources.GetString("resource.BodyText")
        Me.SuperTooltip1.DefaultTooltipSettings.Color = DevComponents.DotNetBar.eTooltipColor.Office2003
        '
        'lbl_pause
        '
        Me.lbl_pause.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_pause.BackColor = System.Drawing.Color.Transparent
        Me.lbl_pause.BackgroundStyle.Border = DevComponents.DotNetBar.eBorderType.None
        Me.lbl_pause.BorderThickness = New System.Windows.Forms.Padding(0)
        Me.lbl_pause.ForeColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(63, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.lbl_pause.Location = New System.Drawing.Point(795, 115)
        Me.lbl_pause.Name = "lbl_pause"
        Me.lbl_pause.Size = New System.Drawing.Size(130, 25)
        Me.lbl_pause.TabIndex = 110
        '
        'btn_BuyNow
        '
        Me.btn_BuyNow.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_BuyNow.BackColor = System.Drawing.Color.Transparent
        Me.btn_BuyNow.ColorTable = DevComponents.DotNetBar.eButtonColor.Flat
        Me.btn_BuyNow.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btn_BuyNow.FocusCuesEnabled = False
        Me.btn_BuyNow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(63, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.btn_BuyNow.Location = New System.Drawing.Point(960, 115)
        Me.btn_BuyNow.Name = "btn_BuyNow"
        Me.btn_BuyNow.Size = New System.Drawing.Size(32, 23)
        Me.btn_BuyNow.TabIndex = 97
        Me.btn_BuyNow.Text = "???"
        '
        'frmSplash1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1024, 142)
        Me.Controls.Add(Me.lbl_pause)
        Me.Controls.Add(Me.lbl_LicenseDescription)
        Me.Controls.Add(Me.lbl_LicenceExpiredText)
        Me.Controls.Add(Me.btn_BuyNow)
        Me.Controls.Add(Me.lbl_version)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSplash1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmSplash1"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbl_version As System.Windows.Forms.Label
    Friend WithEvents lbl_LicenseDescription As DevComponents.DotNetBar.LabelX
    Friend WithEvents lbl_LicenceExpiredText As DevComponents.DotNetBar.LabelX
    Friend WithEvents SuperTooltip1 As DevComponents.DotNetBar.SuperTooltip
    Friend WithEvents lbl_pause As DevComponents.DotNetBar.LabelX
    Friend WithEvents btn_BuyNow As DevComponents.DotNetBar.ButtonX
End Class
