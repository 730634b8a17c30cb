Namespace ZallaLor.ValraVo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormPrintDialog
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
        Me.GroupBoxPrinter = New System.Windows.Forms.GroupBox
        Me.ComboBoxPrinter = New System.Windows.Forms.ComboBox
        Me.GroupBoxRange = New System.Windows.Forms.GroupBox
        Me.RadioButtonRangeAll = New System.Windows.Forms.RadioButton
        Me.RadioButtonRangePages = New System.Windows.Forms.RadioButton
        Me.NumericUpDownFromPage = New System.Windows.Forms.NumericUpDown
        Me.LabelTo = New System.Windows.Forms.Label
        Me.NumericUpDownToPage = New System.Windows.Forms.NumericUpDown
        Me.GroupBoxPages = New System.Windows.Forms.GroupBox
        Me.RadioButtonAllPages = New System.Windows.Forms.RadioButton
        Me.RadioButtonOddPages = New System.Windows.Forms.RadioButton
        Me.RadioButtonEvenPages = New System.Windows.Forms.RadioButton
        Me.GroupBoxCopies = New System.Windows.Forms.GroupBox
        Me.LabelNumberOfDocs = New System.Windows.Forms.Label
        Me.NumericUpDownDocs = New System.Windows.Forms.NumericUpDown
        Me.LabelNumberOfKeys = New System.Windows.Forms.Label
        Me.NumericUpDownKeys = New System.Windows.Forms.NumericUpDown
        Me.ButtonOk = New System.Windows.Forms.Button
        Me.ButtonCancel = New System.Windows.Forms.Button
        Me.GroupBoxPrinter.SuspendLayout()
        Me.GroupBoxRange.SuspendLayout()
        CType(Me.NumericUpDownFromPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownToPage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxPages.SuspendLayout()
        Me.GroupBoxCopies.SuspendLayout()
        CType(Me.NumericUpDownDocs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownKeys, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBoxPrinter
        '
        Me.GroupBoxPrinter.Controls.Add(Me.ComboBoxPrinter)
        Me.GroupBoxPrinter.Location = New System.Drawing.Point(12, 12)
        Me.GroupBoxPrinter.Name = "GroupBoxPrinter"
        Me.GroupBoxPrinter.Size = New System.Drawing.Size(360, 52)
        Me.GroupBoxPrinter.TabIndex = 0
        Me.GroupBoxPrinter.TabStop = False
        Me.GroupBoxPrinter.Text = "Printer"
        '
        'ComboBoxPrinter
        '
        Me.ComboBoxPrinter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxPrinter.FormattingEnabled = True
        Me.ComboBoxPrinter.Location = New System.Drawing.Point(10, 20)
        Me.ComboBoxPrinter.Name = "ComboBoxPrinter"
        Me.ComboBoxPrinter.Size = New System.Drawing.Size(340, 21)
        Me.ComboBoxPrinter.TabIndex = 0
        '
        'GroupBoxRange
        '
        Me.GroupBoxRange.Controls.Add(Me.RadioButtonRangeAll)
        Me.GroupBoxRange.Controls.Add(Me.RadioButtonRangePages)
        Me.GroupBoxRange.Controls.Add(Me.NumericUpDownFromPage)
        Me.GroupBoxRange.Controls.Add(Me.LabelTo)
        Me.GroupBoxRange.Controls.Add(Me.NumericUpDownToPage)
        Me.GroupBoxRange.Location = New System.Drawing.Point(12, 72)
        Me.GroupBoxRange.Name = "GroupBoxRange"
        Me.GroupBoxRange.Size = New System.Drawing.Size(175, 98)
        Me.GroupBoxRange.TabIndex = 1
        Me.GroupBoxRange.TabStop = False
        Me.GroupBoxRange.Text = "Page range"
        '
        'RadioButtonRangeAll
        '
        Me.RadioButtonRangeAll.AutoSize = True
        Me.RadioButtonRangeAll.Checked = True
        Me.RadioButtonRangeAll.Location = New System.Drawing.Point(10, 20)
        Me.RadioButtonRangeAll.Name = "RadioButtonRangeAll"
        Me.RadioButtonRangeAll.Size = New System.Drawing.Size(36, 17)
        Me.RadioButtonRangeAll.TabIndex = 0
        Me.RadioButtonRangeAll.TabStop = True
        Me.RadioButtonRangeAll.Text = "All"
        Me.RadioButtonRangeAll.UseVisualStyleBackColor = True
        '
        'RadioButtonRangePages
        '
        Me.RadioButtonRangePages.AutoSize = True
        Me.RadioButtonRangePages.Location = New System.Drawing.Point(10, 43)
        Me.RadioButtonRangePages.Name = "RadioButtonRangePages"
        Me.RadioButtonRangePages.Size = New System.Drawing.Size(55, 17)
        Me.RadioButtonRangePages.TabIndex = 1
        Me.RadioButtonRangePages.Text = "Pages"
        Me.RadioButtonRangePages.UseVisualStyleBackColor = True
        '
        'NumericUpDownFromPage
        '
        Me.NumericUpDownFromPage.Location = New System.Drawing.Point(28, 66)
        Me.NumericUpDownFromPage.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDownFromPage.Name = "NumericUpDownFromPage"
        Me.NumericUpDownFromPage.Size = New System.Drawing.Size(50, 20)
        Me.NumericUpDownFromPage.TabIndex = 2
        Me.NumericUpDownFromPage.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'LabelTo
        '
        Me.LabelTo.AutoSize = True
        Me.LabelTo.Location = New System.Drawing.Point(84, 68)
        Me.LabelTo.Name = "LabelTo"
        Me.LabelTo.Size = New System.Drawing.Size(16, 13)
        Me.LabelTo.TabIndex = 3
        Me.LabelTo.Text = "to"
        '
        'NumericUpDownToPage
        '
        Me.NumericUpDownToPage.Location = New System.Drawing.Point(106, 66)
        Me.NumericUpDownToPage.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDownToPage.Name = "NumericUpDownToPage"
        Me.NumericUpDownToPage.Size = New System.Drawing.Size(50, 20)
        Me.NumericUpDownToPage.TabIndex = 4
        Me.NumericUpDownToPage.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'GroupBoxPages
        '
        Me.GroupBoxPages.Controls.Add(Me.RadioButtonAllPages)
        Me.GroupBoxPages.Controls.Add(Me.RadioButtonOddPages)
        Me.GroupBoxPages.Controls.Add(Me.RadioButtonEvenPages)
        Me.GroupBoxPages.Location = New System.Drawing.Point(197, 72)
        Me.GroupBoxPages.Name = "GroupBoxPages"
        Me.GroupBoxPages.Size = New System.Drawing.Size(175, 98)
        Me.GroupBoxPages.TabIndex = 2
        Me.GroupBoxPages.TabStop = False
        Me.GroupBoxPages.Text = "Print"
        '
        'RadioButtonAllPages
        '
        Me.RadioButtonAllPages.AutoSize = True
        Me.RadioButtonAllPages.Checked = True
        Me.RadioButtonAllPages.Location = New System.Drawing.Point(10, 20)
        Me.RadioButtonAllPages.Name = "RadioButtonAllPages"
        Me.RadioButtonAllPages.Size = New System.Drawing.Size(113, 17)
        Me.RadioButtonAllPages.TabIndex = 0
        Me.RadioButtonAllPages.TabStop = True
        Me.RadioButtonAllPages.Text = "All pages in range"
        Me.RadioButtonAllPages.UseVisualStyleBackColor = True
        '
        'RadioButtonOddPages
        '
        Me.RadioButtonOddPages.AutoSize = True
        Me.RadioButtonOddPages.Location = New System.Drawing.Point(10, 43)
        Me.RadioButtonOddPages.Name = "RadioButtonOddPages"
        Me.RadioButtonOddPages.Size = New System.Drawing.Size(98, 17)
        Me.RadioButtonOddPages.TabIndex = 1
        Me.RadioButtonOddPages.Text = "Odd pages only"
        Me.RadioButtonOddPages.UseVisualStyleBackColor = True
        '
        'RadioButtonEvenPages
        '
        Me.RadioButtonEvenPages.AutoSize = True
        Me.RadioButtonEvenPages.Location = New System.Drawing.Point(10, 66)
        Me.RadioButtonEvenPages.Name = "RadioButtonEvenPages"
        Me.RadioButtonEvenPages.Size = New System.Drawing.Size(103, 17)
        Me.RadioButtonEvenPages.TabIndex = 2
        Me.RadioButtonEvenPages.Text = "Even pages only"
        Me.RadioButtonEvenPages.UseVisualStyleBackColor = True
        '
        'GroupBoxCopies
        '
        Me.GroupBoxCopies.Controls.Add(Me.LabelNumberOfDocs)
        Me.GroupBoxCopies.Controls.Add(Me.NumericUpDownDocs)
        Me.GroupBoxCopies.Controls.Add(Me.LabelNumberOfKeys)
        Me.GroupBoxCopies.Controls.Add(Me.NumericUpDownKeys)
        Me.GroupBoxCopies.Location = New System.Drawing.Point(12, 178)
        Me.GroupBoxCopies.Name = "GroupBoxCopies"
        Me.GroupBoxCopies.Size = New System.Drawing.Size(360, 76)
        Me.GroupBoxCopies.TabIndex = 3
        Me.GroupBoxCopies.TabStop = False
        Me.GroupBoxCopies.Text = "Copies"
        '
        'LabelNumberOfDocs
        '
        Me.LabelNumberOfDocs.AutoSize = True
        Me.LabelNumberOfDocs.Location = New System.Drawing.Point(10, 22)
        Me.LabelNumberOfDocs.Name = "LabelNumberOfDocs"
        Me.LabelNumberOfDocs.Size = New System.Drawing.Size(126, 13)
        Me.LabelNumberOfDocs.TabIndex = 0
        Me.LabelNumberOfDocs.Text = "Number of answer sheets:"
        '
        'NumericUpDownDocs
        '
        Me.NumericUpDownDocs.Location = New System.Drawing.Point(250, 20)
        Me.NumericUpDownDocs.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.NumericUpDownDocs.Name = "NumericUpDownDocs"
        Me.NumericUpDownDocs.Size = New System.Drawing.Size(60, 20)
        Me.NumericUpDownDocs.TabIndex = 1
        Me.NumericUpDownDocs.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'LabelNumberOfKeys
        '
        Me.LabelNumberOfKeys.AutoSize = True
        Me.LabelNumberOfKeys.Location = New System.Drawing.Point(10, 48)
        Me.LabelNumberOfKeys.Name = "LabelNumberOfKeys"
        Me.LabelNumberOfKeys.Size = New System.Drawing.Size(118, 13)
        Me.LabelNumberOfKeys.TabIndex = 2
        Me.LabelNumberOfKeys.Text = "Number of answer keys:"
        '
        'NumericUpDownKeys
        '
        Me.NumericUpDownKeys.Location = New System.Drawing.Point(250, 46)
        Me.NumericUpDownKeys.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.NumericUpDownKeys.Name = "NumericUpDownKeys"
        Me.NumericUpDownKeys.Size = New System.Drawing.Size(60, 20)
        Me.NumericUpDownKeys.TabIndex = 3
        '
        'ButtonOk
        '
        Me.ButtonOk.Location = New System.Drawing.Point(216, 264)
        Me.ButtonOk.Name = "ButtonOk"
        Me.ButtonOk.Size = New System.Drawing.Size(75, 23)
        Me.ButtonOk.TabIndex = 4
        Me.ButtonOk.Text = "Print"
        Me.ButtonOk.UseVisualStyleBackColor = True
        '
        'ButtonCancel
        '
        Me.ButtonCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonCancel.Location = New System.Drawing.Point(297, 264)
        Me.ButtonCancel.Name = "ButtonCancel"
        Me.ButtonCancel.Size = New System.Drawing.Size(75, 23)
        Me.ButtonCancel.TabIndex = 5
        Me.ButtonCancel.Text = "Cancel"
        Me.ButtonCancel.UseVisualStyleBackColor = True
        '
        'FormPrintDialog
        '
        Me.AcceptButton = Me.ButtonOk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.ButtonCancel
        Me.ClientSize = New System.Drawing.Size(384, 299)
        Me.Controls.Add(Me.GroupBoxPrinter)
        Me.Controls.Add(Me.GroupBoxRange)
        Me.Controls.Add(Me.GroupBoxPages)
        Me.Controls.Add(Me.GroupBoxCopies)
        Me.Controls.Add(Me.ButtonOk)
        Me.Controls.Add(Me.ButtonCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormPrintDialog"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Print"
        Me.GroupBoxPrinter.ResumeLayout(False)
        Me.GroupBoxRange.ResumeLayout(False)
        Me.GroupBoxRange.PerformLayout()
        CType(Me.NumericUpDownFromPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownToPage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxPages.ResumeLayout(False)
        Me.GroupBoxPages.PerformLayout()
        Me.GroupBoxCopies.ResumeLayout(False)
        Me.GroupBoxCopies.PerformLayout()
        CType(Me.NumericUpDownDocs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownKeys, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBoxPrinter As System.Windows.Forms.GroupBox
    Friend WithEvents ComboBoxPrinter As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBoxRange As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButtonRangeAll As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonRangePages As System.Windows.Forms.RadioButton
    Friend WithEvents NumericUpDownFromPage As System.Windows.Forms.NumericUpDown
    Friend WithEvents LabelTo As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownToPage As System.Windows.Forms.NumericUpDown
    Friend WithEvents GroupBoxPages As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButtonAllPages As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonOddPages As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonEvenPages As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBoxCopies As System.Windows.Forms.GroupBox
    Friend WithEvents LabelNumberOfDocs As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownDocs As System.Windows.Forms.NumericUpDown
    Friend WithEvents LabelNumberOfKeys As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownKeys As System.Windows.Forms.NumericUpDown
    Friend WithEvents ButtonOk As System.Windows.Forms.Button
    Friend WithEvents ButtonCancel As System.Windows.Forms.Button
End Class
End Namespace
