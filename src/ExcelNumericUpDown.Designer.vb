<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ExcelNumericUpDown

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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.nud = New DevComponents.Editors.IntegerInput()
        Me.SuspendLayout()
        '
        'nud
        '
        Me.nud.Alignment = System.Drawing.StringAlignment.Far
        Me.nud.AntiAlias = True
        Me.nud.BackColor = System.Drawing.SystemColors.Window
        Me.nud.BackgroundStyle.Alignment = System.Drawing.StringAlignment.Far
        Me.nud.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.nud.BackgroundStyle.PaddingBottom = 0
        Me.nud.BackgroundStyle.PaddingLeft = 0
        Me.nud.BackgroundStyle.PaddingRight = 0
        Me.nud.BackgroundStyle.PaddingTop = 0
        Me.nud.ButtonFreeText.Checked = True
        Me.nud.ButtonFreeText.Visible = True
        Me.nud.ButtonFreeText.ImagePosition = DevComponents.DotNetBar.eImagePosition.Far
        Me.nud.ButtonStyle = DevComponents.DotNetBar.eBackgroundStyle.Default
        Me.nud.Dock = System.Windows.Forms.DockStyle.Fill
        Me.nud.FocusHighlightColor = System.Drawing.Color.Teal
        Me.nud.FocusHighlightEnabled = True
        Me.nud.IncrementSmall = 1.0R
        Me.nud.IsInputReadOnly = False
        Me.nud.MinValue = -2.147483648E+09R
        Me.nud.Name = "nud"
        Me.nud.ShowUpDown = False
        Me.nud.ValueObject = "0"
        '
        'ExcelNumericUpDown
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.Controls.Add(Me.nud)
        Me.Name = "ExcelNumericUpDown"
        Me.Size = New System.Drawing.Size(176, 48)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents nud As DevComponents.Editors.IntegerInput

End Class
