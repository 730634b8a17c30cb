Namespace ZallaLor.ValraVo
Partial Class UItemInstructions
    Inherits UTextItem

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Control Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents TextInstructions As ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents CheckBoxKeepTogether As System.Windows.Forms.CheckBox
    Friend WithEvents MySuperTooltip1 As ZallaLor.ValraVo.MySuperTooltip
    Friend WithEvents LabelTipHiddenText As System.Windows.Forms.Label
    Friend WithEvents LabelItemTitle As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(UItemInstructions))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.LabelTipHiddenText = New System.Windows.Forms.Label()
        Me.CheckBoxKeepTogether = New System.Windows.Forms.CheckBox()
        Me.TextInstructions = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.MySuperTooltip1 = New ZallaLor.ValraVo.MySuperTooltip()
        Me.LabelItemTitle = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'RapidSpell1
        '
        Me.RapidSpell1.AutoCorrectEnabled = False
        Me.RapidSpell1.IgnoreIncorrectSentenceCapitalization = True
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.AutoScrollMargin = New System.Drawing.Size(10, 10)
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.Panel1.Controls.Add(Me.LabelItemTitle)
        Me.Panel1.Controls.Add(Me.LabelTipHiddenText)
        Me.Panel1.Controls.Add(Me.CheckBoxKeepTogether)
        Me.Panel1.Controls.Add(Me.TextInstructions)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(460, 400)
        Me.Panel1.TabIndex = 104
        '
        'LabelTipHiddenText
        '
        Me.LabelTipHiddenText.AutoSize = True
        Me.LabelTipHiddenText.BackColor = System.Drawing.Color.Transparent
        Me.LabelTipHiddenText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelTipHiddenText.ForeColor = System.Drawing.Color.RoyalBlue
        Me.LabelTipHiddenText.Location = New System.Drawing.Point(7, 211)
        Me.LabelTipHiddenText.Name = "LabelTipHiddenText"
        Me.LabelTipHiddenText.Size = New System.Drawing.Size(102, 13)
        Me.MySuperTooltip1.SetSuperTooltip(Me.LabelTipHiddenText, New DevComponents.DotNetBar.SuperTooltipInfo("Hidden Text", "<a href=""Header"">Click here </a>for more help.", "To hide text on test document and show on answer key, wrap the text in double curl" & _
                "y braces." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Example: {{text}}", Nothing, CType(resources.GetObject("LabelTipHiddenText.SuperTooltip"), System.Drawing.Image), CType(18, DevComponents.DotNetBar.eTooltipColor), True, False, New System.Drawing.Size(0, 0)))
        Me.LabelTipHiddenText.TabIndex = 215
        Me.LabelTipHiddenText.Text = "Tip: Hidden Text"
        Me.LabelTipHiddenText.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBoxKeepTogether
        '
        Me.CheckBoxKeepTogether.AutoSize = True
        Me.CheckBoxKeepTogether.Location = New System.Drawing.Point(44, 37)
        Me.CheckBoxKeepTogether.Name = "CheckBoxKeepTogether"
        Me.CheckBoxKeepTogether.Size = New System.Drawing.Size(93, 17)
        Me.CheckBoxKeepTogether.TabIndex = 102
        Me.CheckBoxKeepTogether.Text = "Keep together"
        Me.CheckBoxKeepTogether.UseVisualStyleBackColor = True
        '
        'TextInstructions
        '
        Me.TextInstructions.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right))), System.Windows.Forms.AnchorStyles)
        Me.TextInstructions.AutoWordSelection = True
        Me.TextInstructions.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextInstructions.ContextMenuDefault = Nothing
        Me.TextInstructions.ContextMenuStripDefault = Nothing
        Me.TextInstructions.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextInstructions.Location = New System.Drawing.Point(10, 56)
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
        Me.Label2.Location = New System.Drawing.Point(7, 38)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(31, 13)
        Me.Label2.TabIndex = 101
        Me.Label2.Text = "Text:"
        '
        'MySuperTooltip1
        '
        Me.MySuperTooltip1.CheckTooltipPosition = False
        Me.MySuperTooltip1.DelayTooltipHideDuration = 500
        Me.MySuperTooltip1.HoverDelayMultiplier = 1
        Me.MySuperTooltip1.LicenseKey = "YOUR-DOTNETBAR-LICENSE-KEY"
        Me.MySuperTooltip1.PositionBelowControl = False
        '
        'LabelItemTitle
        '
        Me.LabelItemTitle.AutoSize = True
        Me.LabelItemTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelItemTitle.Location = New System.Drawing.Point(4, 4)
        Me.LabelItemTitle.Name = "LabelItemTitle"
        Me.LabelItemTitle.Size = New System.Drawing.Size(122, 25)
        Me.LabelItemTitle.TabIndex = 216
        Me.LabelItemTitle.Text = "Instructions"
        '
        'UItemInstructions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.Controls.Add(Me.Panel1)
        Me.Name = "UItemInstructions"
        Me.Size = New System.Drawing.Size(460, 400)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
End Namespace
