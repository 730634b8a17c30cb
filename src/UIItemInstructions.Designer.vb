Namespace ZallaLor.ValraVo
Partial Class UIItemInstructions
    Inherits ZallaLor.ValraVo.UTextItem

    'UserControl overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.CheckBoxKeepTogether = New System.Windows.Forms.CheckBox()
        Me.TextInstructions = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.AutoScrollMargin = New System.Drawing.Size(10, 10)
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(191, 205, 219)
        Me.Panel1.Controls.Add(Me.CheckBoxKeepTogether)
        Me.Panel1.Controls.Add(Me.TextInstructions)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(460, 400)
        Me.Panel1.TabIndex = 104
        '
        'CheckBoxKeepTogether
        '
        Me.CheckBoxKeepTogether.AutoSize = True
        Me.CheckBoxKeepTogether.Location = New System.Drawing.Point(44, 7)
        Me.CheckBoxKeepTogether.Name = "CheckBoxKeepTogether"
        Me.CheckBoxKeepTogether.Size = New System.Drawing.Size(93, 17)
        Me.CheckBoxKeepTogether.TabIndex = 102
        Me.CheckBoxKeepTogether.Text = "Keep together"
        Me.CheckBoxKeepTogether.UseVisualStyleBackColor = True
        '
        'TextInstructions
        '
        Me.TextInstructions.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextInstructions.AutoWordSelection = True
        Me.TextInstructions.ContextMenuDefault = Nothing
        Me.TextInstructions.ContextMenuStripDefault = Nothing
        Me.TextInstructions.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextInstructions.Location = New System.Drawing.Point(10, 24)
        Me.TextInstructions.MaxLength = 2000
        Me.TextInstructions.Name = "TextInstructions"
        Me.TextInstructions.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextInstructions.ShowCutCopyPasteContextMenu = False
        Me.TextInstructions.ShowCutCopyPasteContextMenuStrip = False
        Me.TextInstructions.Size = New System.Drawing.Size(436, 150)
        Me.TextInstructions.TabIndex = 100
        Me.TextInstructions.Text = ""
        Me.TextInstructions.UnderlineYOffset = 0
        Me.TextInstructions.UseAccurateBaselineOffsetMethod = False
        Me.TextInstructions.UseUndoCompatibleTextAccess = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(7, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(31, 13)
        Me.Label2.TabIndex = 101
        Me.Label2.Text = "Text:"
        '
        'UIItemInstructions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Panel1)
        Me.Name = "UIItemInstructions"
        Me.Size = New System.Drawing.Size(460, 400)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents TextInstructions As ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents CheckBoxKeepTogether As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
End Namespace
