Namespace ZallaLor.ValraVo
Partial Class UItemSectionTitle
    Inherits ZallaLor.ValraVo.UTextItem

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents TextTitle As ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents MySuperTooltip1 As ZallaLor.ValraVo.MySuperTooltip
    Friend WithEvents LabelTipHiddenText As System.Windows.Forms.Label
    Friend WithEvents LabelItemTitle As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(UItemSectionTitle))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.LabelTipHiddenText = New System.Windows.Forms.Label
        Me.TextTitle = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
        Me.Label2 = New System.Windows.Forms.Label
        Me.MySuperTooltip1 = New ZallaLor.ValraVo.MySuperTooltip
        Me.LabelItemTitle = New System.Windows.Forms.Label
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
        Me.Panel1.Controls.Add(Me.TextTitle)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(460, 400)
        Me.Panel1.TabIndex = 64
        '
        'LabelTipHiddenText
        '
        Me.LabelTipHiddenText.AutoSize = True
        Me.LabelTipHiddenText.BackColor = System.Drawing.Color.Transparent
        Me.LabelTipHiddenText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelTipHiddenText.ForeColor = System.Drawing.Color.RoyalBlue
        Me.LabelTipHiddenText.Location = New System.Drawing.Point(7, 159)
        Me.LabelTipHiddenText.Name = "LabelTipHiddenText"
        Me.LabelTipHiddenText.Size = New System.Drawing.Size(102, 13)
        Me.MySuperTooltip1.SetSuperTooltip(Me.LabelTipHiddenText, New DevComponents.DotNetBar.SuperTooltipInfo("Hidden Text", "<a href=""Header"">Click here </a>for more help.", "To hide text on test document and show on answer key, wrap the text in double curl" & _
                    "y braces." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Example: {{text}}", Nothing, CType(resources.GetObject("LabelTipHiddenText.SuperTooltip"), System.Drawing.Image), DevComponents.DotNetBar.eTooltipColor.System, True, False, New System.Drawing.Size(0, 0)))
        Me.LabelTipHiddenText.TabIndex = 215
        Me.LabelTipHiddenText.Text = "Tip: Hidden Text"
        Me.LabelTipHiddenText.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextTitle
        '
        Me.TextTitle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextTitle.AutoWordSelection = True
        Me.TextTitle.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextTitle.ContextMenuDefault = Nothing
        Me.TextTitle.ContextMenuStripDefault = Nothing
        Me.TextTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextTitle.Location = New System.Drawing.Point(10, 55)
        Me.TextTitle.MaxLength = 500
        Me.TextTitle.Name = "TextTitle"
        Me.TextTitle.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextTitle.ShowCutCopyPasteContextMenu = False
        Me.TextTitle.ShowCutCopyPasteContextMenuStrip = False
        Me.TextTitle.Size = New System.Drawing.Size(436, 100)
        Me.TextTitle.TabIndex = 98
        Me.TextTitle.Text = ""
        Me.TextTitle.UnderlineYOffset = 0
        Me.TextTitle.UseAccurateBaselineOffsetMethod = False
        Me.TextTitle.UseUndoCompatibleTextAccess = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(7, 38)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(31, 13)
        Me.Label2.TabIndex = 99
        Me.Label2.Text = "Text:"
        '
        'MySuperTooltip1
        '
        Me.MySuperTooltip1.CheckTooltipPosition = False
        Me.MySuperTooltip1.DelayTooltipHideDuration = 500
        Me.MySuperTooltip1.HoverDelayMultiplier = 1
        Me.MySuperTooltip1.LicenseKey = "YOUR-LICENSE-KEY"
        Me.MySuperTooltip1.PositionBelowControl = False
        '
        'LabelItemTitle
        '
        Me.LabelItemTitle.AutoSize = True
        Me.LabelItemTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelItemTitle.Location = New System.Drawing.Point(4, 4)
        Me.LabelItemTitle.Name = "LabelItemTitle"
        Me.LabelItemTitle.Size = New System.Drawing.Size(131, 25)
        Me.LabelItemTitle.TabIndex = 222
        Me.LabelItemTitle.Text = "Section Title"
        '
        'UItemSectionTitle
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.Controls.Add(Me.Panel1)
        Me.Name = "UItemSectionTitle"
        Me.Size = New System.Drawing.Size(460, 400)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
