Namespace ZallaLor.ValraVo
Partial Class FRandomize
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents chkTestItems As System.Windows.Forms.CheckBox
    Friend WithEvents chkChoiceElements As System.Windows.Forms.CheckBox
    Friend WithEvents chkOrderElements As System.Windows.Forms.CheckBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Friend WithEvents CheckBoxRandomizeAll As System.Windows.Forms.CheckBox

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnOK = New System.Windows.Forms.Button
        Me.chkTestItems = New System.Windows.Forms.CheckBox
        Me.chkChoiceElements = New System.Windows.Forms.CheckBox
        Me.chkOrderElements = New System.Windows.Forms.CheckBox
        Me.btnCancel = New System.Windows.Forms.Button
        Me.chkMatchElements = New System.Windows.Forms.CheckBox
        Me.CheckBoxRandomizeAll = New System.Windows.Forms.CheckBox
        Me.ButtonHelp = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.Location = New System.Drawing.Point(226, 178)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 5
        Me.btnOK.Text = "&OK"
        '
        'chkTestItems
        '
        Me.chkTestItems.Location = New System.Drawing.Point(12, 38)
        Me.chkTestItems.Name = "chkTestItems"
        Me.chkTestItems.Size = New System.Drawing.Size(323, 28)
        Me.chkTestItems.TabIndex = 1
        Me.chkTestItems.Text = "Randomize selected &test items"
        '
        'chkChoiceElements
        '
        Me.chkChoiceElements.Location = New System.Drawing.Point(12, 67)
        Me.chkChoiceElements.Name = "chkChoiceElements"
        Me.chkChoiceElements.Size = New System.Drawing.Size(323, 28)
        Me.chkChoiceElements.TabIndex = 2
        Me.chkChoiceElements.Text = "Randomize choices in selected m&ultiple choice questions"
        '
        'chkOrderElements
        '
        Me.chkOrderElements.Location = New System.Drawing.Point(12, 96)
        Me.chkOrderElements.Name = "chkOrderElements"
        Me.chkOrderElements.Size = New System.Drawing.Size(323, 28)
        Me.chkOrderElements.TabIndex = 3
        Me.chkOrderElements.Text = "Randomize elements in selected or&der questions"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(307, 178)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.Text = "&Cancel"
        '
        'chkMatchElements
        '
        Me.chkMatchElements.Location = New System.Drawing.Point(12, 125)
        Me.chkMatchElements.Name = "chkMatchElements"
        Me.chkMatchElements.Size = New System.Drawing.Size(323, 28)
        Me.chkMatchElements.TabIndex = 4
        Me.chkMatchElements.Text = "Randomize elements in selected &matching questions"
        '
        'CheckBoxRandomizeAll
        '
        Me.CheckBoxRandomizeAll.Location = New System.Drawing.Point(12, 10)
        Me.CheckBoxRandomizeAll.Name = "CheckBoxRandomizeAll"
        Me.CheckBoxRandomizeAll.Size = New System.Drawing.Size(323, 28)
        Me.CheckBoxRandomizeAll.TabIndex = 0
        Me.CheckBoxRandomizeAll.Text = "Select &all items below"
        '
        'ButtonHelp
        '
        Me.ButtonHelp.Location = New System.Drawing.Point(145, 178)
        Me.ButtonHelp.Name = "ButtonHelp"
        Me.ButtonHelp.Size = New System.Drawing.Size(75, 23)
        Me.ButtonHelp.TabIndex = 7
        Me.ButtonHelp.Text = "&Help"
        Me.ButtonHelp.UseVisualStyleBackColor = True
        '
        'FRandomize
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(394, 213)
        Me.Controls.Add(Me.ButtonHelp)
        Me.Controls.Add(Me.CheckBoxRandomizeAll)
        Me.Controls.Add(Me.chkMatchElements)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.chkOrderElements)
        Me.Controls.Add(Me.chkChoiceElements)
        Me.Controls.Add(Me.chkTestItems)
        Me.Controls.Add(Me.btnOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpButton = True
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FRandomize"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Randomize"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ButtonHelp As System.Windows.Forms.Button
    Friend WithEvents chkMatchElements As System.Windows.Forms.CheckBox
End Class
End Namespace
