Namespace ZallaLor.ValraVo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormSpellCheck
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
        Me.LabelNotInDictionary = New System.Windows.Forms.Label
        Me.TextContext = New System.Windows.Forms.RichTextBox
        Me.LabelChangeTo = New System.Windows.Forms.Label
        Me.TextChangeTo = New System.Windows.Forms.TextBox
        Me.LabelSuggestions = New System.Windows.Forms.Label
        Me.ListSuggestions = New System.Windows.Forms.ListBox
        Me.ButtonIgnore = New System.Windows.Forms.Button
        Me.ButtonIgnoreAll = New System.Windows.Forms.Button
        Me.ButtonChange = New System.Windows.Forms.Button
        Me.ButtonChangeAll = New System.Windows.Forms.Button
        Me.ButtonCancel = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'LabelNotInDictionary
        '
        Me.LabelNotInDictionary.AutoSize = True
        Me.LabelNotInDictionary.Location = New System.Drawing.Point(9, 9)
        Me.LabelNotInDictionary.Name = "LabelNotInDictionary"
        Me.LabelNotInDictionary.Size = New System.Drawing.Size(96, 13)
        Me.LabelNotInDictionary.TabIndex = 0
        Me.LabelNotInDictionary.Text = "Not in dictionary:"
        '
        'TextContext
        '
        Me.TextContext.HideSelection = False
        Me.TextContext.Location = New System.Drawing.Point(12, 25)
        Me.TextContext.Name = "TextContext"
        Me.TextContext.ReadOnly = True
        Me.TextContext.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextContext.Size = New System.Drawing.Size(320, 70)
        Me.TextContext.TabIndex = 1
        Me.TextContext.TabStop = False
        Me.TextContext.Text = ""
        '
        'LabelChangeTo
        '
        Me.LabelChangeTo.AutoSize = True
        Me.LabelChangeTo.Location = New System.Drawing.Point(9, 104)
        Me.LabelChangeTo.Name = "LabelChangeTo"
        Me.LabelChangeTo.Size = New System.Drawing.Size(59, 13)
        Me.LabelChangeTo.TabIndex = 2
        Me.LabelChangeTo.Text = "Change to:"
        '
        'TextChangeTo
        '
        Me.TextChangeTo.Location = New System.Drawing.Point(12, 120)
        Me.TextChangeTo.Name = "TextChangeTo"
        Me.TextChangeTo.Size = New System.Drawing.Size(320, 20)
        Me.TextChangeTo.TabIndex = 3
        '
        'LabelSuggestions
        '
        Me.LabelSuggestions.AutoSize = True
        Me.LabelSuggestions.Location = New System.Drawing.Point(9, 147)
        Me.LabelSuggestions.Name = "LabelSuggestions"
        Me.LabelSuggestions.Size = New System.Drawing.Size(68, 13)
        Me.LabelSuggestions.TabIndex = 4
        Me.LabelSuggestions.Text = "Suggestions:"
        '
        'ListSuggestions
        '
        Me.ListSuggestions.FormattingEnabled = True
        Me.ListSuggestions.Location = New System.Drawing.Point(12, 163)
        Me.ListSuggestions.Name = "ListSuggestions"
        Me.ListSuggestions.Size = New System.Drawing.Size(320, 121)
        Me.ListSuggestions.TabIndex = 5
        '
        'ButtonIgnore
        '
        Me.ButtonIgnore.Location = New System.Drawing.Point(344, 25)
        Me.ButtonIgnore.Name = "ButtonIgnore"
        Me.ButtonIgnore.Size = New System.Drawing.Size(84, 23)
        Me.ButtonIgnore.TabIndex = 6
        Me.ButtonIgnore.Text = "&Ignore"
        Me.ButtonIgnore.UseVisualStyleBackColor = True
        '
        'ButtonIgnoreAll
        '
        Me.ButtonIgnoreAll.Location = New System.Drawing.Point(344, 54)
        Me.ButtonIgnoreAll.Name = "ButtonIgnoreAll"
        Me.ButtonIgnoreAll.Size = New System.Drawing.Size(84, 23)
        Me.ButtonIgnoreAll.TabIndex = 7
        Me.ButtonIgnoreAll.Text = "I&gnore All"
        Me.ButtonIgnoreAll.UseVisualStyleBackColor = True
        '
        'ButtonChange
        '
        Me.ButtonChange.Location = New System.Drawing.Point(344, 118)
        Me.ButtonChange.Name = "ButtonChange"
        Me.ButtonChange.Size = New System.Drawing.Size(84, 23)
        Me.ButtonChange.TabIndex = 8
        Me.ButtonChange.Text = "&Change"
        Me.ButtonChange.UseVisualStyleBackColor = True
        '
        'ButtonChangeAll
        '
        Me.ButtonChangeAll.Location = New System.Drawing.Point(344, 147)
        Me.ButtonChangeAll.Name = "ButtonChangeAll"
        Me.ButtonChangeAll.Size = New System.Drawing.Size(84, 23)
        Me.ButtonChangeAll.TabIndex = 9
        Me.ButtonChangeAll.Text = "C&hange All"
        Me.ButtonChangeAll.UseVisualStyleBackColor = True
        '
        'ButtonCancel
        '
        Me.ButtonCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonCancel.Location = New System.Drawing.Point(344, 261)
        Me.ButtonCancel.Name = "ButtonCancel"
        Me.ButtonCancel.Size = New System.Drawing.Size(84, 23)
        Me.ButtonCancel.TabIndex = 10
        Me.ButtonCancel.Text = "Cancel"
        Me.ButtonCancel.UseVisualStyleBackColor = True
        '
        'FormSpellCheck
        '
        Me.AcceptButton = Me.ButtonChange
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.ButtonCancel
        Me.ClientSize = New System.Drawing.Size(440, 296)
        Me.Controls.Add(Me.ButtonCancel)
        Me.Controls.Add(Me.ButtonChangeAll)
        Me.Controls.Add(Me.ButtonChange)
        Me.Controls.Add(Me.ButtonIgnoreAll)
        Me.Controls.Add(Me.ButtonIgnore)
        Me.Controls.Add(Me.ListSuggestions)
        Me.Controls.Add(Me.LabelSuggestions)
        Me.Controls.Add(Me.TextChangeTo)
        Me.Controls.Add(Me.LabelChangeTo)
        Me.Controls.Add(Me.TextContext)
        Me.Controls.Add(Me.LabelNotInDictionary)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormSpellCheck"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Spelling"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelNotInDictionary As System.Windows.Forms.Label
    Friend WithEvents TextContext As System.Windows.Forms.RichTextBox
    Friend WithEvents LabelChangeTo As System.Windows.Forms.Label
    Friend WithEvents TextChangeTo As System.Windows.Forms.TextBox
    Friend WithEvents LabelSuggestions As System.Windows.Forms.Label
    Friend WithEvents ListSuggestions As System.Windows.Forms.ListBox
    Friend WithEvents ButtonIgnore As System.Windows.Forms.Button
    Friend WithEvents ButtonIgnoreAll As System.Windows.Forms.Button
    Friend WithEvents ButtonChange As System.Windows.Forms.Button
    Friend WithEvents ButtonChangeAll As System.Windows.Forms.Button
    Friend WithEvents ButtonCancel As System.Windows.Forms.Button
End Class
End Namespace
