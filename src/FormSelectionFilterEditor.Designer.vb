Namespace ZallaLor.ValraVo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormSelectionFilterEditor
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
        Me.GroupBoxLevels = New System.Windows.Forms.GroupBox
        Me.CheckedListBoxLevels = New System.Windows.Forms.CheckedListBox
        Me.GroupBoxCategories = New System.Windows.Forms.GroupBox
        Me.CheckedListBoxCategories = New System.Windows.Forms.CheckedListBox
        Me.GroupBoxSelection = New System.Windows.Forms.GroupBox
        Me.RadioButtonSelectAll = New System.Windows.Forms.RadioButton
        Me.RadioButtonSelectNumber = New System.Windows.Forms.RadioButton
        Me.NumericUpDownSelectNumber = New System.Windows.Forms.NumericUpDown
        Me.RadioButtonSelectPercent = New System.Windows.Forms.RadioButton
        Me.NumericUpDownSelectPercent = New System.Windows.Forms.NumericUpDown
        Me.ButtonOk = New System.Windows.Forms.Button
        Me.ButtonCancel = New System.Windows.Forms.Button
        Me.GroupBoxLevels.SuspendLayout()
        Me.GroupBoxCategories.SuspendLayout()
        Me.GroupBoxSelection.SuspendLayout()
        CType(Me.NumericUpDownSelectNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownSelectPercent, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBoxLevels
        '
        Me.GroupBoxLevels.Controls.Add(Me.CheckedListBoxLevels)
        Me.GroupBoxLevels.Location = New System.Drawing.Point(12, 12)
        Me.GroupBoxLevels.Name = "GroupBoxLevels"
        Me.GroupBoxLevels.Size = New System.Drawing.Size(180, 180)
        Me.GroupBoxLevels.TabIndex = 0
        Me.GroupBoxLevels.TabStop = False
        Me.GroupBoxLevels.Text = "Levels"
        '
        'CheckedListBoxLevels
        '
        Me.CheckedListBoxLevels.CheckOnClick = True
        Me.CheckedListBoxLevels.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CheckedListBoxLevels.IntegralHeight = False
        Me.CheckedListBoxLevels.Name = "CheckedListBoxLevels"
        Me.CheckedListBoxLevels.TabIndex = 0
        '
        'GroupBoxCategories
        '
        Me.GroupBoxCategories.Controls.Add(Me.CheckedListBoxCategories)
        Me.GroupBoxCategories.Location = New System.Drawing.Point(204, 12)
        Me.GroupBoxCategories.Name = "GroupBoxCategories"
        Me.GroupBoxCategories.Size = New System.Drawing.Size(180, 180)
        Me.GroupBoxCategories.TabIndex = 1
        Me.GroupBoxCategories.TabStop = False
        Me.GroupBoxCategories.Text = "Categories"
        '
        'CheckedListBoxCategories
        '
        Me.CheckedListBoxCategories.CheckOnClick = True
        Me.CheckedListBoxCategories.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CheckedListBoxCategories.IntegralHeight = False
        Me.CheckedListBoxCategories.Name = "CheckedListBoxCategories"
        Me.CheckedListBoxCategories.TabIndex = 0
        '
        'GroupBoxSelection
        '
        Me.GroupBoxSelection.Controls.Add(Me.RadioButtonSelectAll)
        Me.GroupBoxSelection.Controls.Add(Me.RadioButtonSelectNumber)
        Me.GroupBoxSelection.Controls.Add(Me.NumericUpDownSelectNumber)
        Me.GroupBoxSelection.Controls.Add(Me.RadioButtonSelectPercent)
        Me.GroupBoxSelection.Controls.Add(Me.NumericUpDownSelectPercent)
        Me.GroupBoxSelection.Location = New System.Drawing.Point(12, 200)
        Me.GroupBoxSelection.Name = "GroupBoxSelection"
        Me.GroupBoxSelection.Size = New System.Drawing.Size(372, 100)
        Me.GroupBoxSelection.TabIndex = 2
        Me.GroupBoxSelection.TabStop = False
        Me.GroupBoxSelection.Text = "Activate among the filtered questions"
        '
        'RadioButtonSelectAll
        '
        Me.RadioButtonSelectAll.AutoSize = True
        Me.RadioButtonSelectAll.Checked = True
        Me.RadioButtonSelectAll.Location = New System.Drawing.Point(12, 20)
        Me.RadioButtonSelectAll.Name = "RadioButtonSelectAll"
        Me.RadioButtonSelectAll.Size = New System.Drawing.Size(36, 17)
        Me.RadioButtonSelectAll.TabIndex = 0
        Me.RadioButtonSelectAll.TabStop = True
        Me.RadioButtonSelectAll.Text = "All"
        Me.RadioButtonSelectAll.UseVisualStyleBackColor = True
        '
        'RadioButtonSelectNumber
        '
        Me.RadioButtonSelectNumber.AutoSize = True
        Me.RadioButtonSelectNumber.Location = New System.Drawing.Point(12, 45)
        Me.RadioButtonSelectNumber.Name = "RadioButtonSelectNumber"
        Me.RadioButtonSelectNumber.Size = New System.Drawing.Size(130, 17)
        Me.RadioButtonSelectNumber.TabIndex = 1
        Me.RadioButtonSelectNumber.Text = "A random number:"
        Me.RadioButtonSelectNumber.UseVisualStyleBackColor = True
        '
        'NumericUpDownSelectNumber
        '
        Me.NumericUpDownSelectNumber.Location = New System.Drawing.Point(180, 44)
        Me.NumericUpDownSelectNumber.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.NumericUpDownSelectNumber.Name = "NumericUpDownSelectNumber"
        Me.NumericUpDownSelectNumber.Size = New System.Drawing.Size(60, 20)
        Me.NumericUpDownSelectNumber.TabIndex = 2
        Me.NumericUpDownSelectNumber.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'RadioButtonSelectPercent
        '
        Me.RadioButtonSelectPercent.AutoSize = True
        Me.RadioButtonSelectPercent.Location = New System.Drawing.Point(12, 70)
        Me.RadioButtonSelectPercent.Name = "RadioButtonSelectPercent"
        Me.RadioButtonSelectPercent.Size = New System.Drawing.Size(160, 17)
        Me.RadioButtonSelectPercent.TabIndex = 3
        Me.RadioButtonSelectPercent.Text = "A random percentage (%):"
        Me.RadioButtonSelectPercent.UseVisualStyleBackColor = True
        '
        'NumericUpDownSelectPercent
        '
        Me.NumericUpDownSelectPercent.Location = New System.Drawing.Point(180, 69)
        Me.NumericUpDownSelectPercent.Name = "NumericUpDownSelectPercent"
        Me.NumericUpDownSelectPercent.Size = New System.Drawing.Size(60, 20)
        Me.NumericUpDownSelectPercent.TabIndex = 4
        Me.NumericUpDownSelectPercent.Value = New Decimal(New Integer() {50, 0, 0, 0})
        '
        'ButtonOk
        '
        Me.ButtonOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.ButtonOk.Location = New System.Drawing.Point(228, 312)
        Me.ButtonOk.Name = "ButtonOk"
        Me.ButtonOk.Size = New System.Drawing.Size(75, 23)
        Me.ButtonOk.TabIndex = 3
        Me.ButtonOk.Text = "OK"
        Me.ButtonOk.UseVisualStyleBackColor = True
        '
        'ButtonCancel
        '
        Me.ButtonCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonCancel.Location = New System.Drawing.Point(309, 312)
        Me.ButtonCancel.Name = "ButtonCancel"
        Me.ButtonCancel.Size = New System.Drawing.Size(75, 23)
        Me.ButtonCancel.TabIndex = 4
        Me.ButtonCancel.Text = "Cancel"
        Me.ButtonCancel.UseVisualStyleBackColor = True
        '
        'FormSelectionFilterEditor
        '
        Me.AcceptButton = Me.ButtonOk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.ButtonCancel
        Me.ClientSize = New System.Drawing.Size(396, 347)
        Me.Controls.Add(Me.GroupBoxLevels)
        Me.Controls.Add(Me.GroupBoxCategories)
        Me.Controls.Add(Me.GroupBoxSelection)
        Me.Controls.Add(Me.ButtonOk)
        Me.Controls.Add(Me.ButtonCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormSelectionFilterEditor"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Filter"
        Me.GroupBoxLevels.ResumeLayout(False)
        Me.GroupBoxCategories.ResumeLayout(False)
        Me.GroupBoxSelection.ResumeLayout(False)
        Me.GroupBoxSelection.PerformLayout()
        CType(Me.NumericUpDownSelectNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownSelectPercent, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBoxLevels As System.Windows.Forms.GroupBox
    Friend WithEvents CheckedListBoxLevels As System.Windows.Forms.CheckedListBox
    Friend WithEvents GroupBoxCategories As System.Windows.Forms.GroupBox
    Friend WithEvents CheckedListBoxCategories As System.Windows.Forms.CheckedListBox
    Friend WithEvents GroupBoxSelection As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButtonSelectAll As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonSelectNumber As System.Windows.Forms.RadioButton
    Friend WithEvents NumericUpDownSelectNumber As System.Windows.Forms.NumericUpDown
    Friend WithEvents RadioButtonSelectPercent As System.Windows.Forms.RadioButton
    Friend WithEvents NumericUpDownSelectPercent As System.Windows.Forms.NumericUpDown
    Friend WithEvents ButtonOk As System.Windows.Forms.Button
    Friend WithEvents ButtonCancel As System.Windows.Forms.Button
End Class
End Namespace
