<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class xl_SheetOutputSelect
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lbl_Label = New DevComponents.DotNetBar.LabelX()
        Me.cbTree_Column = New lorriTo.xl_ColumnPickerCombo()
        Me.chk_Offset = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.lbl_Column = New DevComponents.DotNetBar.LabelX()
        Me.lbl_Row = New DevComponents.DotNetBar.LabelX()
        Me.nud_OffsetRow = New DevComponents.Editors.IntegerInput()
        Me.nud_OffsetCol = New DevComponents.Editors.IntegerInput()
        Me.ColorPickerButton1 = New DevComponents.DotNetBar.ColorPickerButton()
        Me.chk_EntireRow = New DevComponents.DotNetBar.Controls.CheckBoxX()
        CType(Me.nud_OffsetRow, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nud_OffsetCol, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lbl_Label
        '
        Me.lbl_Label.Location = New System.Drawing.Point(0, 18)
        Me.lbl_Label.Name = "lbl_Label"
        Me.lbl_Label.Size = New System.Drawing.Size(150, 20)
        '
        'cbTree_Column
        '
        Me.cbTree_Column.Location = New System.Drawing.Point(150, 0)
        Me.cbTree_Column.Name = "cbTree_Column"
        Me.cbTree_Column.Size = New System.Drawing.Size(120, 40)
        '
        'chk_Offset
        '
        Me.chk_Offset.Location = New System.Drawing.Point(280, 0)
        Me.chk_Offset.Name = "chk_Offset"
        Me.chk_Offset.Size = New System.Drawing.Size(190, 20)
        Me.chk_Offset.Text = "Offset from the selected cell"
        '
        'lbl_Column
        '
        Me.lbl_Column.Location = New System.Drawing.Point(372, 22)
        Me.lbl_Column.Name = "lbl_Column"
        Me.lbl_Column.Size = New System.Drawing.Size(50, 20)
        Me.lbl_Column.Text = "columns"
        '
        'lbl_Row
        '
        Me.lbl_Row.Location = New System.Drawing.Point(280, 22)
        Me.lbl_Row.Name = "lbl_Row"
        Me.lbl_Row.Size = New System.Drawing.Size(40, 20)
        Me.lbl_Row.Text = "rows"
        '
        'nud_OffsetRow
        '
        Me.nud_OffsetRow.Location = New System.Drawing.Point(322, 20)
        Me.nud_OffsetRow.Name = "nud_OffsetRow"
        Me.nud_OffsetRow.Size = New System.Drawing.Size(45, 20)
        '
        'nud_OffsetCol
        '
        Me.nud_OffsetCol.Location = New System.Drawing.Point(424, 20)
        Me.nud_OffsetCol.Name = "nud_OffsetCol"
        Me.nud_OffsetCol.Size = New System.Drawing.Size(45, 20)
        '
        'ColorPickerButton1
        '
        Me.ColorPickerButton1.Location = New System.Drawing.Point(480, 0)
        Me.ColorPickerButton1.Name = "ColorPickerButton1"
        Me.ColorPickerButton1.Size = New System.Drawing.Size(30, 20)
        '
        'chk_EntireRow
        '
        Me.chk_EntireRow.Location = New System.Drawing.Point(480, 22)
        Me.chk_EntireRow.Name = "chk_EntireRow"
        Me.chk_EntireRow.Size = New System.Drawing.Size(90, 20)
        Me.chk_EntireRow.Text = "Entire row"
        '
        'xl_SheetOutputSelect
        '
        Me.Controls.Add(Me.lbl_Label)
        Me.Controls.Add(Me.cbTree_Column)
        Me.Controls.Add(Me.chk_Offset)
        Me.Controls.Add(Me.lbl_Column)
        Me.Controls.Add(Me.lbl_Row)
        Me.Controls.Add(Me.nud_OffsetRow)
        Me.Controls.Add(Me.nud_OffsetCol)
        Me.Controls.Add(Me.ColorPickerButton1)
        Me.Controls.Add(Me.chk_EntireRow)
        Me.Name = "xl_SheetOutputSelect"
        Me.Size = New System.Drawing.Size(580, 44)
        CType(Me.nud_OffsetRow, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nud_OffsetCol, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Private WithEvents lbl_Label As DevComponents.DotNetBar.LabelX
    Private WithEvents cbTree_Column As lorriTo.xl_ColumnPickerCombo
    Private WithEvents chk_Offset As DevComponents.DotNetBar.Controls.CheckBoxX
    Private WithEvents lbl_Column As DevComponents.DotNetBar.LabelX
    Private WithEvents lbl_Row As DevComponents.DotNetBar.LabelX
    Private WithEvents nud_OffsetRow As DevComponents.Editors.IntegerInput
    Private WithEvents nud_OffsetCol As DevComponents.Editors.IntegerInput
    Private WithEvents ColorPickerButton1 As DevComponents.DotNetBar.ColorPickerButton
    Private WithEvents chk_EntireRow As DevComponents.DotNetBar.Controls.CheckBoxX

End Class
