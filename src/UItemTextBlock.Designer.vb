Namespace ZallaLor.ValraVo
Partial Class UItemTextBlock
    Inherits ZallaLor.ValraVo.UTextItem

    'Component overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.CheckBoxKeepTogether = New System.Windows.Forms.CheckBox()
        Me.TextBlock = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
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
        Me.Panel1.Controls.Add(Me.TextBlock)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(460, 450)
        Me.Panel1.TabIndex = 0
        '
        'CheckBoxKeepTogether
        '
        Me.CheckBoxKeepTogether.AutoSize = True
        Me.CheckBoxKeepTogether.Location = New System.Drawing.Point(44, 5)
        Me.CheckBoxKeepTogether.Name = "CheckBoxKeepTogether"
        Me.CheckBoxKeepTogether.Size = New System.Drawing.Size(93, 17)
        Me.CheckBoxKeepTogether.TabIndex = 1
        Me.CheckBoxKeepTogether.Text = "Keep together"
        Me.CheckBoxKeepTogether.UseVisualStyleBackColor = True
        '
        'TextBlock
        '
        Me.TextBlock.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBlock.AutoWordSelection = True
        Me.TextBlock.ContextMenuDefault = Nothing
        Me.TextBlock.ContextMenuStripDefault = Nothing
        Me.TextBlock.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBlock.Location = New System.Drawing.Point(10, 22)
        Me.TextBlock.MaxLength = 10000
        Me.TextBlock.Name = "TextBlock"
        Me.TextBlock.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextBlock.ShowCutCopyPasteContextMenu = False
        Me.TextBlock.ShowCutCopyPasteContextMenuStrip = False
        Me.TextBlock.Size = New System.Drawing.Size(436, 381)
        Me.TextBlock.TabIndex = 2
        Me.TextBlock.UnderlineYOffset = 0
        Me.TextBlock.UseAccurateBaselineOffsetMethod = False
        Me.TextBlock.UseUndoCompatibleTextAccess = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(7, 6)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(31, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Text:"
        '
        'UItemTextBlock
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Panel1)
        Me.Name = "UItemTextBlock"
        Me.Size = New System.Drawing.Size(460, 450)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents TextBlock As ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CheckBoxKeepTogether As System.Windows.Forms.CheckBox
End Class
End Namespace
