<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class xl_ColumnPickerCombo
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.cbTree_Column = New DevComponents.DotNetBar.Controls.ComboTree
        Me.Label1 = New System.Windows.Forms.Label
        Me.ColumnNumber = New DevComponents.AdvTree.ColumnHeader
        Me.ColumnLetter = New DevComponents.AdvTree.ColumnHeader
        Me.SuspendLayout()
        '
        'cbTree_Column
        '
        Me.cbTree_Column.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbTree_Column.DisplayMember = "ColumnText"
        Me.cbTree_Column.DropDownHeight = 106
        Me.cbTree_Column.ImageList = Nothing
        Me.cbTree_Column.Location = New System.Drawing.Point(0, 18)
        Me.cbTree_Column.Name = "cbTree_Column"
        Me.cbTree_Column.SelectedNode = Nothing
        Me.cbTree_Column.Size = New System.Drawing.Size(198, 20)
        Me.cbTree_Column.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(-1, -1)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(74, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Your Column"
        '
        'ColumnNumber
        '
        Me.ColumnNumber.Visible = False
        '
        'ColumnLetter
        '
        Me.ColumnLetter.Visible = False
        '
        'xl_ColumnPickerCombo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cbTree_Column)
        Me.Name = "xl_ColumnPickerCombo"
        Me.Size = New System.Drawing.Size(198, 40)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cbTree_Column As DevComponents.DotNetBar.Controls.ComboTree
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ColumnNumber As DevComponents.AdvTree.ColumnHeader
    Friend WithEvents ColumnLetter As DevComponents.AdvTree.ColumnHeader

End Class
