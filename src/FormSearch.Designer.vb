Namespace ZallaLor.ValraVo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormSearch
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.TextBoxFind = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.TextBoxReplace = New System.Windows.Forms.TextBox
        Me.CheckBoxMatchCase = New System.Windows.Forms.CheckBox
        Me.CheckBoxMatchWord = New System.Windows.Forms.CheckBox
        Me.ButtonFindNext = New System.Windows.Forms.Button
        Me.ButtonReplace = New System.Windows.Forms.Button
        Me.ButtonReplaceAll = New System.Windows.Forms.Button
        Me.ButtonClose = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Find what:"
        '
        'TextBoxFind
        '
        Me.TextBoxFind.Location = New System.Drawing.Point(95, 12)
        Me.TextBoxFind.Name = "TextBoxFind"
        Me.TextBoxFind.Size = New System.Drawing.Size(215, 20)
        Me.TextBoxFind.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 43)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Replace with:"
        '
        'TextBoxReplace
        '
        Me.TextBoxReplace.Location = New System.Drawing.Point(95, 40)
        Me.TextBoxReplace.Name = "TextBoxReplace"
        Me.TextBoxReplace.Size = New System.Drawing.Size(215, 20)
        Me.TextBoxReplace.TabIndex = 3
        '
        'CheckBoxMatchCase
        '
        Me.CheckBoxMatchCase.AutoSize = True
        Me.CheckBoxMatchCase.Location = New System.Drawing.Point(15, 74)
        Me.CheckBoxMatchCase.Name = "CheckBoxMatchCase"
        Me.CheckBoxMatchCase.Size = New System.Drawing.Size(82, 17)
        Me.CheckBoxMatchCase.TabIndex = 4
        Me.CheckBoxMatchCase.Text = "Match case"
        Me.CheckBoxMatchCase.UseVisualStyleBackColor = True
        '
        'CheckBoxMatchWord
        '
        Me.CheckBoxMatchWord.AutoSize = True
        Me.CheckBoxMatchWord.Location = New System.Drawing.Point(15, 97)
        Me.CheckBoxMatchWord.Name = "CheckBoxMatchWord"
        Me.CheckBoxMatchWord.Size = New System.Drawing.Size(135, 17)
        Me.CheckBoxMatchWord.TabIndex = 5
        Me.CheckBoxMatchWord.Text = "Match whole word only"
        Me.CheckBoxMatchWord.UseVisualStyleBackColor = True
        '
        'ButtonFindNext
        '
        Me.ButtonFindNext.Location = New System.Drawing.Point(322, 10)
        Me.ButtonFindNext.Name = "ButtonFindNext"
        Me.ButtonFindNext.Size = New System.Drawing.Size(90, 23)
        Me.ButtonFindNext.TabIndex = 6
        Me.ButtonFindNext.Text = "Find Next"
        Me.ButtonFindNext.UseVisualStyleBackColor = True
        '
        'ButtonReplace
        '
        Me.ButtonReplace.Location = New System.Drawing.Point(322, 38)
        Me.ButtonReplace.Name = "ButtonReplace"
        Me.ButtonReplace.Size = New System.Drawing.Size(90, 23)
        Me.ButtonReplace.TabIndex = 7
        Me.ButtonReplace.Text = "Replace"
        Me.ButtonReplace.UseVisualStyleBackColor = True
        '
        'ButtonReplaceAll
        '
        Me.ButtonReplaceAll.Location = New System.Drawing.Point(322, 66)
        Me.ButtonReplaceAll.Name = "ButtonReplaceAll"
        Me.ButtonReplaceAll.Size = New System.Drawing.Size(90, 23)
        Me.ButtonReplaceAll.TabIndex = 8
        Me.ButtonReplaceAll.Text = "Replace All"
        Me.ButtonReplaceAll.UseVisualStyleBackColor = True
        '
        'ButtonClose
        '
        Me.ButtonClose.Location = New System.Drawing.Point(322, 94)
        Me.ButtonClose.Name = "ButtonClose"
        Me.ButtonClose.Size = New System.Drawing.Size(90, 23)
        Me.ButtonClose.TabIndex = 9
        Me.ButtonClose.Text = "Close"
        Me.ButtonClose.UseVisualStyleBackColor = True
        '
        'FormSearch
        '
        Me.AcceptButton = Me.ButtonFindNext
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.ButtonClose
        Me.ClientSize = New System.Drawing.Size(424, 129)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TextBoxFind)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TextBoxReplace)
        Me.Controls.Add(Me.CheckBoxMatchCase)
        Me.Controls.Add(Me.CheckBoxMatchWord)
        Me.Controls.Add(Me.ButtonFindNext)
        Me.Controls.Add(Me.ButtonReplace)
        Me.Controls.Add(Me.ButtonReplaceAll)
        Me.Controls.Add(Me.ButtonClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormSearch"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Find and Replace"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBoxFind As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBoxReplace As System.Windows.Forms.TextBox
    Friend WithEvents CheckBoxMatchCase As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxMatchWord As System.Windows.Forms.CheckBox
    Friend WithEvents ButtonFindNext As System.Windows.Forms.Button
    Friend WithEvents ButtonReplace As System.Windows.Forms.Button
    Friend WithEvents ButtonReplaceAll As System.Windows.Forms.Button
    Friend WithEvents ButtonClose As System.Windows.Forms.Button
End Class
End Namespace
