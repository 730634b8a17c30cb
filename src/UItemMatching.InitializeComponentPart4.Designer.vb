Namespace ZallaLor.ValraVo
Partial Public Class UItemMatching
    Inherits ZallaLor.ValraVo.UTextItem

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        '
        'TextRight16
        '
        CType(Me.TextRight16, System.Windows.Forms.RichTextBox).ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        CType(Me.TextRight16, Keyoti.RapidSpell.AYTRichTextBox).ShowCutCopyPasteContextMenu = False
        CType(Me.TextRight16, Keyoti.RapidSpell.AYTRichTextBox).ShowCutCopyPasteContextMenuStrip = False
        Me.TextRight16.Size = New System.Drawing.Size(120, 60)
        Me.TextRight16.TabIndex = 1
        Me.TextRight16.Tag = "0"
        CType(Me.TextRight16, Keyoti.RapidSpell.AYTRichTextBox).Text = ""
        CType(Me.TextRight16, Keyoti.RapidSpell.AYTRichTextBox).UnderlineYOffset = 0
        CType(Me.TextRight16, Keyoti.RapidSpell.AYTRichTextBox).UseAccurateBaselineOffsetMethod = False
        CType(Me.TextRight16, Keyoti.RapidSpell.AYTRichTextBox).UseUndoCompatibleTextAccess = False
        '
        'Label10
        '
        Me.Label10.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label10.Location = New System.Drawing.Point(3, 2)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(21, 15)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "p."
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'SplitContainer14
        '
        Me.SplitContainer14.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer14.IsSplitterFixed = True
        Me.SplitContainer14.Location = New System.Drawing.Point(63, 269)
        Me.SplitContainer14.Name = "SplitContainer14"
        '
        'SplitContainer14.Panel1
        '
        Me.SplitContainer14.Panel1.Controls.Add(Me.TextLeft17)
        '
        'SplitContainer14.Panel2
        '
        Me.SplitContainer14.Panel2.Controls.Add(Me.TextRight17)
        Me.SplitContainer14.Panel2.Controls.Add(Me.Label9)
        Me.SplitContainer14.Size = New System.Drawing.Size(279, 50)
        Me.SplitContainer14.SplitterDistance = 134
        Me.SplitContainer14.TabIndex = 18
        '
        'TextLeft17
        '
        CType(Me.TextLeft17, System.Windows.Forms.RichTextBox).AutoWordSelection = True
        CType(Me.TextLeft17, System.Windows.Forms.TextBoxBase).BorderStyle = System.Windows.Forms.BorderStyle.None
        CType(Me.TextLeft17, Keyoti.RapidSpell.AYTRichTextBox).ContextMenuDefault = Nothing
        CType(Me.TextLeft17, Keyoti.RapidSpell.AYTRichTextBox).ContextMenuStripDefault = Nothing
        Me.TextLeft17.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextLeft17.Location = New System.Drawing.Point(0, 0)
        CType(Me.TextLeft17, System.Windows.Forms.RichTextBox).MaxLength = 500
        Me.TextLeft17.Name = "TextLeft17"
        CType(Me.TextLeft17, System.Windows.Forms.RichTextBox).ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        CType(Me.TextLeft17, Keyoti.RapidSpell.AYTRichTextBox).ShowCutCopyPasteContextMenu = False
        CType(Me.TextLeft17, Keyoti.RapidSpell.AYTRichTextBox).ShowCutCopyPasteContextMenuStrip = False
        Me.TextLeft17.Size = New System.Drawing.Size(134, 50)
        Me.TextLeft17.TabIndex = 0
        Me.TextLeft17.Tag = "0"
        CType(Me.TextLeft17, Keyoti.RapidSpell.AYTRichTextBox).Text = ""
        CType(Me.TextLeft17, Keyoti.RapidSpell.AYTRichTextBox).UnderlineYOffset = 0
        CType(Me.TextLeft17, Keyoti.RapidSpell.AYTRichTextBox).UseAccurateBaselineOffsetMethod = False
        CType(Me.TextLeft17, Keyoti.RapidSpell.AYTRichTextBox).UseUndoCompatibleTextAccess = False
        '
        'TextRight17
        '
        Me.TextRight17.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        CType(Me.TextRight17, System.Windows.Forms.RichTextBox).AutoWordSelection = True
        CType(Me.TextRight17, System.Windows.Forms.TextBoxBase).BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextRight17.Dock = System.Windows.Forms.DockStyle.Fill
        CType(Me.TextRight17, Keyoti.RapidSpell.AYTRichTextBox).ContextMenuDefault = Nothing
        CType(Me.TextRight17, Keyoti.RapidSpell.AYTRichTextBox).ContextMenuStripDefault = Nothing
        Me.TextRight17.Location = New System.Drawing.Point(22, 0)
        CType(Me.TextRight17, System.Windows.Forms.RichTextBox).MaxLength = 500
        Me.TextRight17.Name = "TextRight17"
        CType(Me.TextRight17, System.Windows.Forms.RichTextBox).ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        CType(Me.TextRight17, Keyoti.RapidSpell.AYTRichTextBox).ShowCutCopyPasteContextMenu = False
        CType(Me.TextRight17, Keyoti.RapidSpell.AYTRichTextBox).ShowCutCopyPasteContextMenuStrip = False
        Me.TextRight17.Size = New System.Drawing.Size(120, 60)
        Me.TextRight17.TabIndex = 1
        Me.TextRight17.Tag = "0"
        CType(Me.TextRight17, Keyoti.RapidSpell.AYTRichTextBox).Text = ""
        CType(Me.TextRight17, Keyoti.RapidSpell.AYTRichTextBox).UnderlineYOffset = 0
        CType(Me.TextRight17, Keyoti.RapidSpell.AYTRichTextBox).UseAccurateBaselineOffsetMethod = False
        CType(Me.TextRight17, Keyoti.RapidSpell.AYTRichTextBox).UseUndoCompatibleTextAccess = False
        '
        'Label9
        '
        Me.Label9.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label9.Location = New System.Drawing.Point(3, 2)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(21, 15)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "q."
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'SplitContainer13
        '
        Me.SplitContainer13.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer13.IsSplitterFixed = True
        Me.SplitContainer13.Location = New System.Drawing.Point(63, 335)
        Me.SplitContainer13.Name = "SplitContainer13"
        '
        'SplitContainer13.Panel1
        '
        Me.SplitContainer13.Panel1.Controls.Add(Me.TextLeft18)
        '
        'SplitContainer13.Panel2
        '
        Me.SplitContainer13.Panel2.Controls.Add(Me.TextRight18)
        Me.SplitContainer13.Panel2.Controls.Add(Me.Label8)
        Me.SplitContainer13.Size = New System.Drawing.Size(279, 50)
        Me.SplitContainer13.SplitterDistance = 134
        Me.SplitContainer13.TabIndex = 22
        '
        'TextLeft18
        '
        CType(Me.TextLeft18, System.Windows.Forms.RichTextBox).AutoWordSelection = True
        CType(Me.TextLeft18, System.Windows.Forms.TextBoxBase).BorderStyle = System.Windows.Forms.BorderStyle.None
        CType(Me.TextLeft18, Keyoti.RapidSpell.AYTRichTextBox).ContextMenuDefault = Nothing
        CType(Me.TextLeft18, Keyoti.RapidSpell.AYTRichTextBox).ContextMenuStripDefault = Nothing
        Me.TextLeft18.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextLeft18.Location = New System.Drawing.Point(0, 0)
        CType(Me.TextLeft18, System.Windows.Forms.RichTextBox).MaxLength = 500
        Me.TextLeft18.Name = "TextLeft18"
        CType(Me.TextLeft18, System.Windows.Forms.RichTextBox).ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        CType(Me.TextLeft18, Keyoti.RapidSpell.AYTRichTextBox).ShowCutCopyPasteContextMenu = False
        CType(Me.TextLeft18, Keyoti.RapidSpell.AYTRichTextBox).ShowCutCopyPasteContextMenuStrip = False
        Me.TextLeft18.Size = New System.Drawing.Size(134, 50)
        Me.TextLeft18.TabIndex = 0
        Me.TextLeft18.Tag = "0"
        CType(Me.TextLeft18, Keyoti.RapidSpell.AYTRichTextBox).Text = ""
        CType(Me.TextLeft18, Keyoti.RapidSpell.AYTRichTextBox).UnderlineYOffset = 0
        CType(Me.TextLeft18, Keyoti.RapidSpell.AYTRichTextBox).UseAccurateBaselineOffsetMethod = False
        CType(Me.TextLeft18, Keyoti.RapidSpell.AYTRichTextBox).UseUndoCompatibleTextAccess = False
        '
        'TextRight18
        '
        Me.TextRight18.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        CType(Me.TextRight18, System.Windows.Forms.RichTextBox).AutoWordSelection = True
        CType(Me.TextRight18, System.Windows.Forms.TextBoxBase).BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextRight18.Dock = System.Windows.Forms.DockStyle.Fill
        CType(Me.TextRight18, Keyoti.RapidSpell.AYTRichTextBox).ContextMenuDefault = Nothing
        CType(Me.TextRight18, Keyoti.RapidSpell.AYTRichTextBox).ContextMenuStripDefault = Nothing
        Me.TextRight18.Location = New System.Drawing.Point(22, 0)
        CType(Me.TextRight18, System.Windows.Forms.RichTextBox).MaxLength = 500
        Me.TextRight18.Name = "TextRight18"
        CType(Me.TextRight18, System.Windows.Forms.RichTextBox).ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        CType(Me.TextRight18, Keyoti.RapidSpell.AYTRichTextBox).ShowCutCopyPasteContextMenu = False
        CType(Me.TextRight18, Keyoti.RapidSpell.AYTRichTextBox).ShowCutCopyPasteContextMenuStrip = False
        Me.TextRight18.Size = New System.Drawing.Size(120, 60)
        Me.TextRight18.TabIndex = 1
        Me.TextRight18.Tag = "0"
        CType(Me.TextRight18, Keyoti.RapidSpell.AYTRichTextBox).Text = ""
        CType(Me.TextRight18, Keyoti.RapidSpell.AYTRichTextBox).UnderlineYOffset = 0
        CType(Me.TextRight18, Keyoti.RapidSpell.AYTRichTextBox).UseAccurateBaselineOffsetMethod = False
        CType(Me.TextRight18, Keyoti.RapidSpell.AYTRichTextBox).UseUndoCompatibleTextAccess = False
        '
        'Label8
        '
        Me.Label8.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label8.Location = New System.Drawing.Point(3, 2)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(21, 15)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "r."
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'SplitContainer12
        '
        Me.SplitContainer12.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer12.IsSplitterFixed = True
        Me.SplitContainer12.Location = New System.Drawing.Point(63, 401)
        Me.SplitContainer12.Name = "SplitContainer12"
        '
        'SplitContainer12.Panel1
        '
        Me.SplitContainer12.Panel1.Controls.Add(Me.TextLeft19)
        '
        'SplitContainer12.Panel2
        '
        Me.SplitContainer12.Panel2.Controls.Add(Me.TextRight19)
        Me.SplitContainer12.Panel2.Controls.Add(Me.Label7)
        Me.SplitContainer12.Size = New System.Drawing.Size(279, 50)
        Me.SplitContainer12.SplitterDistance = 134
        Me.SplitContainer12.TabIndex = 26
        '
        'TextLeft19
        '
        CType(Me.TextLeft19, System.Windows.Forms.RichTextBox).AutoWordSelection = True
        CType(Me.TextLeft19, System.Windows.Forms.TextBoxBase).BorderStyle = System.Windows.Forms.BorderStyle.None
        CType(Me.TextLeft19, Keyoti.RapidSpell.AYTRichTextBox).ContextMenuDefault = Nothing
        CType(Me.TextLeft19, Keyoti.RapidSpell.AYTRichTextBox).ContextMenuStripDefault = Nothing
        Me.TextLeft19.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextLeft19.Location = New System.Drawing.Point(0, 0)
        CType(Me.TextLeft19, System.Windows.Forms.RichTextBox).MaxLength = 500
        Me.TextLeft19.Name = "TextLeft19"
        CType(Me.TextLeft19, System.Windows.Forms.RichTextBox).ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        CType(Me.TextLeft19, Keyoti.RapidSpell.AYTRichTextBox).ShowCutCopyPasteContextMenu = False
        CType(Me.TextLeft19, Keyoti.RapidSpell.AYTRichTextBox).ShowCutCopyPasteContextMenuStrip = False
        Me.TextLeft19.Size = New System.Drawing.Size(134, 50)
        Me.TextLeft19.TabIndex = 0
        Me.TextLeft19.Tag = "0"
        CType(Me.TextLeft19, Keyoti.RapidSpell.AYTRichTextBox).Text = ""
        CType(Me.TextLeft19, Keyoti.RapidSpell.AYTRichTextBox).UnderlineYOffset = 0
        CType(Me.TextLeft19, Keyoti.RapidSpell.AYTRichTextBox).UseAccurateBaselineOffsetMethod = False
        CType(Me.TextLeft19, Keyoti.RapidSpell.AYTRichTextBox).UseUndoCompatibleTextAccess = False
        '
        'TextRight19
        '
        Me.TextRight19.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        CType(Me.TextRight19, System.Windows.Forms.RichTextBox).AutoWordSelection = True
        CType(Me.TextRight19, System.Windows.Forms.TextBoxBase).BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextRight19.Dock = System.Windows.Forms.DockStyle.Fill
        CType(Me.TextRight19, Keyoti.RapidSpell.AYTRichTextBox).ContextMenuDefault = Nothing
        CType(Me.TextRight19, Keyoti.RapidSpell.AYTRichTextBox).ContextMenuStripDefault = Nothing
        Me.TextRight19.Location = New System.Drawing.Point(22, 0)
        CType(Me.TextRight19, System.Windows.Forms.RichTextBox).MaxLength = 500
        Me.TextRight19.Name = "TextRight19"
        CType(Me.TextRight19, System.Windows.Forms.RichTextBox).ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        CType(Me.TextRight19, Keyoti.RapidSpell.AYTRichTextBox).ShowCutCopyPasteContextMenu = False
        CType(Me.TextRight19, Keyoti.RapidSpell.AYTRichTextBox).ShowCutCopyPasteContextMenuStrip = False
        Me.TextRight19.Size = New System.Drawing.Size(120, 60)
        Me.TextRight19.TabIndex = 1
        Me.TextRight19.Tag = "0"
        CType(Me.TextRight19, Keyoti.RapidSpell.AYTRichTextBox).Text = ""
        CType(Me.TextRight19, Keyoti.RapidSpell.AYTRichTextBox).UnderlineYOffset = 0
        CType(Me.TextRight19, Keyoti.RapidSpell.AYTRichTextBox).UseAccurateBaselineOffsetMethod = False
        CType(Me.TextRight19, Keyoti.RapidSpell.AYTRichTextBox).UseUndoCompatibleTextAccess = False
        '
        'Label7
        '
        Me.Label7.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label7.Location = New System.Drawing.Point(3, 2)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(21, 15)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "s."
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'SplitContainer11
        '
        Me.SplitContainer11.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer11.IsSplitterFixed = True
        Me.SplitContainer11.Location = New System.Drawing.Point(63, 467)
        Me.SplitContainer11.Name = "SplitContainer11"
        '
        'SplitContainer11.Panel1
        '
        Me.SplitContainer11.Panel1.Controls.Add(Me.TextLeft20)
        '
        'SplitContainer11.Panel2
        '
        Me.SplitContainer11.Panel2.Controls.Add(Me.TextRight20)
        Me.SplitContainer11.Panel2.Controls.Add(Me.Label6)
        Me.SplitContainer11.Size = New System.Drawing.Size(279, 50)
        Me.SplitContainer11.SplitterDistance = 134
        Me.SplitContainer11.TabIndex = 30
        '
        'TextLeft20
        '
        CType(Me.TextLeft20, System.Windows.Forms.RichTextBox).AutoWordSelection = True
        CType(Me.TextLeft20, System.Windows.Forms.TextBoxBase).BorderStyle = System.Windows.Forms.BorderStyle.None
        CType(Me.TextLeft20, Keyoti.RapidSpell.AYTRichTextBox).ContextMenuDefault = Nothing
        CType(Me.TextLeft20, Keyoti.RapidSpell.AYTRichTextBox).ContextMenuStripDefault = Nothing
        Me.TextLeft20.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextLeft20.Location = New System.Drawing.Point(0, 0)
        CType(Me.TextLeft20, System.Windows.Forms.RichTextBox).MaxLength = 500
        Me.TextLeft20.Name = "TextLeft20"
        CType(Me.TextLeft20, System.Windows.Forms.RichTextBox).ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        CType(Me.TextLeft20, Keyoti.RapidSpell.AYTRichTextBox).ShowCutCopyPasteContextMenu = False
        CType(Me.TextLeft20, Keyoti.RapidSpell.AYTRichTextBox).ShowCutCopyPasteContextMenuStrip = False
        Me.TextLeft20.Size = New System.Drawing.Size(134, 50)
        Me.TextLeft20.TabIndex = 0
        Me.TextLeft20.Tag = "0"
        CType(Me.TextLeft20, Keyoti.RapidSpell.AYTRichTextBox).Text = ""
        CType(Me.TextLeft20, Keyoti.RapidSpell.AYTRichTextBox).UnderlineYOffset = 0
        CType(Me.TextLeft20, Keyoti.RapidSpell.AYTRichTextBox).UseAccurateBaselineOffsetMethod = False
        CType(Me.TextLeft20, Keyoti.RapidSpell.AYTRichTextBox).UseUndoCompatibleTextAccess = False
        '
        'TextRight20
        '
        Me.TextRight20.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        CType(Me.TextRight20, System.Windows.Forms.RichTextBox).AutoWordSelection = True
        CType(Me.TextRight20, System.Windows.Forms.TextBoxBase).BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextRight20.Dock = System.Windows.Forms.DockStyle.Fill
        CType(Me.TextRight20, Keyoti.RapidSpell.AYTRichTextBox).ContextMenuDefault = Nothing
        CType(Me.TextRight20, Keyoti.RapidSpell.AYTRichTextBox).ContextMenuStripDefault = Nothing
        Me.TextRight20.Location = New System.Drawing.Point(22, 0)
        CType(Me.TextRight20, System.Windows.Forms.RichTextBox).MaxLength = 500
        Me.TextRight20.Name = "TextRight20"
        CType(Me.TextRight20, System.Windows.Forms.RichTextBox).ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        CType(Me.TextRight20, Keyoti.RapidSpell.AYTRichTextBox).ShowCutCopyPasteContextMenu = False
        CType(Me.TextRight20, Keyoti.RapidSpell.AYTRichTextBox).ShowCutCopyPasteContextMenuStrip = False
        Me.TextRight20.Size = New System.Drawing.Size(120, 60)
        Me.TextRight20.TabIndex = 1
        Me.TextRight20.Tag = "0"
        CType(Me.TextRight20, Keyoti.RapidSpell.AYTRichTextBox).Text = ""
        CType(Me.TextRight20, Keyoti.RapidSpell.AYTRichTextBox).UnderlineYOffset = 0
        CType(Me.TextRight20, Keyoti.RapidSpell.AYTRichTextBox).UseAccurateBaselineOffsetMethod = False
        CType(Me.TextRight20, Keyoti.RapidSpell.AYTRichTextBox).UseUndoCompatibleTextAccess = False
        '
        'Label6
        '
        Me.Label6.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label6.Location = New System.Drawing.Point(3, 2)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(21, 15)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "t."
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'SplitContainer20
        '
        Me.SplitContainer20.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer20.IsSplitterFixed = True
        Me.SplitContainer20.Location = New System.Drawing.Point(63, 927)
        Me.SplitContainer20.Name = "SplitContainer20"
        '
        'SplitContainer20.Panel1
        '
        Me.SplitContainer20.Panel1.Controls.Add(Me.TextLeft11)
        '
        'SplitContainer20.Panel2
        '
        Me.SplitContainer20.Panel2.Controls.Add(Me.TextRight11)
        Me.SplitContainer20.Panel2.Controls.Add(Me.Label15)
        Me.SplitContainer20.Size = New System.Drawing.Size(279, 50)
        Me.SplitContainer20.SplitterDistance = 134
        Me.SplitContainer20.TabIndex = 59
        '
        'TextLeft11
        '
        CType(Me.TextLeft11, System.Windows.Forms.RichTextBox).AutoWordSelection = True
        CType(Me.TextLeft11, System.Windows.Forms.TextBoxBase).BorderStyle = System.Windows.Forms.BorderStyle.None
        CType(Me.TextLeft11, Keyoti.RapidSpell.AYTRichTextBox).ContextMenuDefault = Nothing
        CType(Me.TextLeft11, Keyoti.RapidSpell.AYTRichTextBox).ContextMenuStripDefault = Nothing
        Me.TextLeft11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextLeft11.Location = New System.Drawing.Point(0, 0)
        CType(Me.TextLeft11, System.Windows.Forms.RichTextBox).MaxLength = 500
        Me.TextLeft11.Name = "TextLeft11"
        CType(Me.TextLeft11, System.Windows.Forms.RichTextBox).ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        CType(Me.TextLeft11, Keyoti.RapidSpell.AYTRichTextBox).ShowCutCopyPasteContextMenu = False
        CType(Me.TextLeft11, Keyoti.RapidSpell.AYTRichTextBox).ShowCutCopyPasteContextMenuStrip = False
        Me.TextLeft11.Size = New System.Drawing.Size(134, 50)
        Me.TextLeft11.TabIndex = 0
        Me.TextLeft11.Tag = "0"
        CType(Me.TextLeft11, Keyoti.RapidSpell.AYTRichTextBox).Text = ""
        CType(Me.TextLeft11, Keyoti.RapidSpell.AYTRichTextBox).UnderlineYOffset = 0
        CType(Me.TextLeft11, Keyoti.RapidSpell.AYTRichTextBox).UseAccurateBaselineOffsetMethod = False
        CType(Me.TextLeft11, Keyoti.RapidSpell.AYTRichTextBox).UseUndoCompatibleTextAccess = False
        '
        'TextRight11
        '
        Me.TextRight11.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        CType(Me.TextRight11, System.Windows.Forms.RichTextBox).AutoWordSelection = True
        CType(Me.TextRight11, System.Windows.Forms.TextBoxBase).BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextRight11.Dock = System.Windows.Forms.DockStyle.Fill
        CType(Me.TextRight11, Keyoti.RapidSpell.AYTRichTextBox).ContextMenuDefault = Nothing
        CType(Me.TextRight11, Keyoti.RapidSpell.AYTRichTextBox).ContextMenuStripDefault = Nothing
        Me.TextRight11.Location = New System.Drawing.Point(22, 0)
        CType(Me.TextRight11, System.Windows.Forms.RichTextBox).MaxLength = 500
        Me.TextRight11.Name = "TextRight11"
        CType(Me.TextRight11, System.Windows.Forms.RichTextBox).ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        CType(Me.TextRight11, Keyoti.RapidSpell.AYTRichTextBox).ShowCutCopyPasteContextMenu = False
        CType(Me.TextRight11, Keyoti.RapidSpell.AYTRichTextBox).ShowCutCopyPasteContextMenuStrip = False
        Me.TextRight11.Size = New System.Drawing.Size(120, 60)
        Me.TextRight11.TabIndex = 1
        Me.TextRight11.Tag = "0"
        CType(Me.TextRight11, Keyoti.RapidSpell.AYTRichTextBox).Text = ""
        CType(Me.TextRight11, Keyoti.RapidSpell.AYTRichTextBox).UnderlineYOffset = 0
        CType(Me.TextRight11, Keyoti.RapidSpell.AYTRichTextBox).UseAccurateBaselineOffsetMethod = False
        CType(Me.TextRight11, Keyoti.RapidSpell.AYTRichTextBox).UseUndoCompatibleTextAccess = False
        '
        'Label15
        '
        Me.Label15.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label15.Location = New System.Drawing.Point(3, 2)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(21, 15)
        Me.Label15.TabIndex = 0
        Me.Label15.Text = "k."
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'SplitContainer24
        '
        Me.SplitContainer24.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer24.IsSplitterFixed = True
        Me.SplitContainer24.Location = New System.Drawing.Point(63, 599)
        Me.SplitContainer24.Name = "SplitContainer24"
        '
        'SplitContainer24.Panel1
        '
        Me.SplitContainer24.Panel1.Controls.Add(Me.TextLeft22)
        '
        'SplitContainer24.Panel2
        '
        Me.SplitContainer24.Panel2.Controls.Add(Me.TextRight22)
        Me.SplitContainer24.Panel2.Controls.Add(Me.Label19)
        Me.SplitContainer24.Size = New System.Drawing.Size(279, 50)
        Me.SplitContainer24.SplitterDistance = 134
        Me.SplitContainer24.TabIndex = 38
        '
        'TextLeft22
        '
        CType(Me.TextLeft22, System.Windows.Forms.RichTextBox).AutoWordSelection = True
        CType(Me.TextLeft22, System.Windows.Forms.TextBoxBase).BorderStyle = System.Windows.Forms.BorderStyle.None
        CType(Me.TextLeft22, Keyoti.RapidSpell.AYTRichTextBox).ContextMenuDefault = Nothing
        CType(Me.TextLeft22, Keyoti.RapidSpell.AYTRichTextBox).ContextMenuStripDefault = Nothing
        Me.TextLeft22.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextLeft22.Location = New System.Drawing.Point(0, 0)
        CType(Me.TextLeft22, System.Windows.Forms.RichTextBox).MaxLength = 500
        Me.TextLeft22.Name = "TextLeft22"
        CType(Me.TextLeft22, System.Windows.Forms.RichTextBox).ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        CType(Me.TextLeft22, Keyoti.RapidSpell.AYTRichTextBox).ShowCutCopyPasteContextMenu = False
        CType(Me.TextLeft22, Keyoti.RapidSpell.AYTRichTextBox).ShowCutCopyPasteContextMenuStrip = False
        Me.TextLeft22.Size = New System.Drawing.Size(134, 50)
        Me.TextLeft22.TabIndex = 0
        Me.TextLeft22.Tag = "0"
        CType(Me.TextLeft22, Keyoti.RapidSpell.AYTRichTextBox).Text = ""
        CType(Me.TextLeft22, Keyoti.RapidSpell.AYTRichTextBox).UnderlineYOffset = 0
        CType(Me.TextLeft22, Keyoti.RapidSpell.AYTRichTextBox).UseAccurateBaselineOffsetMethod = False
        CType(Me.TextLeft22, Keyoti.RapidSpell.AYTRichTextBox).UseUndoCompatibleTextAccess = False
        '
        'TextRight22
        '
        Me.TextRight22.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        CType(Me.TextRight22, System.Windows.Forms.RichTextBox).AutoWordSelection = True
        CType(Me.TextRight22, System.Windows.Forms.TextBoxBase).BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextRight22.Dock = System.Windows.Forms.DockStyle.Fill
        CType(Me.TextRight22, Keyoti.RapidSpell.AYTRichTextBox).ContextMenuDefault = Nothing
        CType(Me.TextRight22, Keyoti.RapidSpell.AYTRichTextBox).ContextMenuStripDefault = Nothing
        Me.TextRight22.Location = New System.Drawing.Point(22, 0)
        CType(Me.TextRight22, System.Windows.Forms.RichTextBox).MaxLength = 500
        Me.TextRight22.Name = "TextRight22"
        CType(Me.TextRight22, System.Windows.Forms.RichTextBox).ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        CType(Me.TextRight22, Keyoti.RapidSpell.AYTRichTextBox).ShowCutCopyPasteContextMenu = False
        CType(Me.TextRight22, Keyoti.RapidSpell.AYTRichTextBox).ShowCutCopyPasteContextMenuStrip = False
        Me.TextRight22.Size = New System.Drawing.Size(120, 60)
        Me.TextRight22.TabIndex = 1
        Me.TextRight22.Tag = "0"
        CType(Me.TextRight22, Keyoti.RapidSpell.AYTRichTextBox).Text = ""
        CType(Me.TextRight22, Keyoti.RapidSpell.AYTRichTextBox).UnderlineYOffset = 0
        CType(Me.TextRight22, Keyoti.RapidSpell.AYTRichTextBox).UseAccurateBaselineOffsetMethod = False
        CType(Me.TextRight22, Keyoti.RapidSpell.AYTRichTextBox).UseUndoCompatibleTextAccess = False
        '
        'Label19
        '
        Me.Label19.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label19.Location = New System.Drawing.Point(3, 2)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(21, 15)
        Me.Label19.TabIndex = 0
        Me.Label19.Text = "v."
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'SplitContainer19
        '
        Me.SplitContainer19.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer19.IsSplitterFixed = True
        Me.SplitContainer19.Location = New System.Drawing.Point(63, 993)
        Me.SplitContainer19.Name = "SplitContainer19"
        '
        'SplitContainer19.Panel1
        '
        Me.SplitContainer19.Panel1.Controls.Add(Me.TextLeft12)
        '
        'SplitContainer19.Panel2
        '
        Me.SplitContainer19.Panel2.Controls.Add(Me.TextRight12)
        Me.SplitContainer19.Panel2.Controls.Add(Me.Label14)
        Me.SplitContainer19.Size = New System.Drawing.Size(279, 50)
        Me.SplitContainer19.SplitterDistance = 134
        Me.SplitContainer19.TabIndex = 63
        '
        'TextLeft12
        '
        CType(Me.TextLeft12, System.Windows.Forms.RichTextBox).AutoWordSelection = True
        CType(Me.TextLeft12, System.Windows.Forms.TextBoxBase).BorderStyle = System.Windows.Forms.BorderStyle.None
        CType(Me.TextLeft12, Keyoti.RapidSpell.AYTRichTextBox).ContextMenuDefault = Nothing
        CType(Me.TextLeft12, Keyoti.RapidSpell.AYTRichTextBox).ContextMenuStripDefault = Nothing
        Me.TextLeft12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextLeft12.Location = New System.Drawing.Point(0, 0)
        CType(Me.TextLeft12, System.Windows.Forms.RichTextBox).MaxLength = 500
        Me.TextLeft12.Name = "TextLeft12"
        CType(Me.TextLeft12, System.Windows.Forms.RichTextBox).ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        CType(Me.TextLeft12, Keyoti.RapidSpell.AYTRichTextBox).ShowCutCopyPasteContextMenu = False
        CType(Me.TextLeft12, Keyoti.RapidSpell.AYTRichTextBox).ShowCutCopyPasteContextMenuStrip = False
        Me.TextLeft12.Size = New System.Drawing.Size(134, 50)
        Me.TextLeft12.TabIndex = 0
        Me.TextLeft12.Tag = "0"
        CType(Me.TextLeft12, Keyoti.RapidSpell.AYTRichTextBox).Text = ""
        CType(Me.TextLeft12, Keyoti.RapidSpell.AYTRichTextBox).UnderlineYOffset = 0
        CType(Me.TextLeft12, Keyoti.RapidSpell.AYTRichTextBox).UseAccurateBaselineOffsetMethod = False
        CType(Me.TextLeft12, Keyoti.RapidSpell.AYTRichTextBox).UseUndoCompatibleTextAccess = False
        '
        'TextRight12
        '
        Me.TextRight12.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        CType(Me.TextRight12, System.Windows.Forms.RichTextBox).AutoWordSelection = True
        CType(Me.TextRight12, System.Windows.Forms.TextBoxBase).BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextRight12.Dock = System.Windows.Forms.DockStyle.Fill
        CType(Me.TextRight12, Keyoti.RapidSpell.AYTRichTextBox).ContextMenuDefault = Nothing
        CType(Me.TextRight12, Keyoti.RapidSpell.AYTRichTextBox).ContextMenuStripDefault = Nothing
        Me.TextRight12.Location = New System.Drawing.Point(22, 0)
        CType(Me.TextRight12, System.Windows.Forms.RichTextBox).MaxLength = 500
        Me.TextRight12.Name = "TextRight12"
        CType(Me.TextRight12, System.Windows.Forms.RichTextBox).ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        CType(Me.TextRight12, Keyoti.RapidSpell.AYTRichTextBox).ShowCutCopyPasteContextMenu = False
        CType(Me.TextRight12, Keyoti.RapidSpell.AYTRichTextBox).ShowCutCopyPasteContextMenuStrip = False
        Me.TextRight12.Size = New System.Drawing.Size(120, 60)
        Me.TextRight12.TabIndex = 1
        Me.TextRight12.Tag = "0"
        CType(Me.TextRight12, Keyoti.RapidSpell.AYTRichTextBox).Text = ""
        CType(Me.TextRight12, Keyoti.RapidSpell.AYTRichTextBox).UnderlineYOffset = 0
        CType(Me.TextRight12, Keyoti.RapidSpell.AYTRichTextBox).UseAccurateBaselineOffsetMethod = False
        CType(Me.TextRight12, Keyoti.RapidSpell.AYTRichTextBox).UseUndoCompatibleTextAccess = False
        '
        'Label14
        '
        Me.Label14.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label14.Location = New System.Drawing.Point(3, 2)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(21, 15)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "l."
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'SplitContainer23
        '
        Me.SplitContainer23.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer23.IsSplitterFixed = True
        Me.SplitContainer23.Location = New System.Drawing.Point(63, 665)
        Me.SplitContainer23.Name = "SplitContainer23"
        '
        'SplitContainer23.Panel1
        '
        Me.SplitContainer23.Panel1.Controls.Add(Me.TextLeft23)
        '
        'SplitContainer23.Panel2
        '
        Me.SplitContainer23.Panel2.Controls.Add(Me.TextRight23)
        Me.SplitContainer23.Panel2.Controls.Add(Me.Label18)
        Me.SplitContainer23.Size = New System.Drawing.Size(279, 50)
        Me.SplitContainer23.SplitterDistance = 134
        Me.SplitContainer23.TabIndex = 42
        '
        'TextLeft23
        '
        CType(Me.TextLeft23, System.Windows.Forms.RichTextBox).AutoWordSelection = True
        CType(Me.TextLeft23, System.Windows.Forms.TextBoxBase).BorderStyle = System.Windows.Forms.BorderStyle.None
        CType(Me.TextLeft23, Keyoti.RapidSpell.AYTRichTextBox).ContextMenuDefault = Nothing
        CType(Me.TextLeft23, Keyoti.RapidSpell.AYTRichTextBox).ContextMenuStripDefault = Nothing
        Me.TextLeft23.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextLeft23.Location = New System.Drawing.Point(0, 0)
        CType(Me.TextLeft23, System.Windows.Forms.RichTextBox).MaxLength = 500
        Me.TextLeft23.Name = "TextLeft23"
        CType(Me.TextLeft23, System.Windows.Forms.RichTextBox).ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        CType(Me.TextLeft23, Keyoti.RapidSpell.AYTRichTextBox).ShowCutCopyPasteContextMenu = False
        CType(Me.TextLeft23, Keyoti.RapidSpell.AYTRichTextBox).ShowCutCopyPasteContextMenuStrip = False
        Me.TextLeft23.Size = New System.Drawing.Size(134, 50)
        Me.TextLeft23.TabIndex = 0
        Me.TextLeft23.Tag = "0"
        CType(Me.TextLeft23, Keyoti.RapidSpell.AYTRichTextBox).Text = ""
        CType(Me.TextLeft23, Keyoti.RapidSpell.AYTRichTextBox).UnderlineYOffset = 0
        CType(Me.TextLeft23, Keyoti.RapidSpell.AYTRichTextBox).UseAccurateBaselineOffsetMethod = False
        CType(Me.TextLeft23, Keyoti.RapidSpell.AYTRichTextBox).UseUndoCompatibleTextAccess = False
        '
        'TextRight23
        '
        Me.TextRight23.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        CType(Me.TextRight23, System.Windows.Forms.RichTextBox).AutoWordSelection = True
        CType(Me.TextRight23, System.Windows.Forms.TextBoxBase).BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextRight23.Dock = System.Windows.Forms.DockStyle.Fill
        CType(Me.TextRight23, Keyoti.RapidSpell.AYTRichTextBox).ContextMenuDefault = Nothing
        CType(Me.TextRight23, Keyoti.RapidSpell.AYTRichTextBox).ContextMenuStripDefault = Nothing
        Me.TextRight23.Location = New System.Drawing.Point(22, 0)
        CType(Me.TextRight23, System.Windows.Forms.RichTextBox).MaxLength = 500
        Me.TextRight23.Name = "TextRight23"
        CType(Me.TextRight23, System.Windows.Forms.RichTextBox).ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        CType(Me.TextRight23, Keyoti.RapidSpell.AYTRichTextBox).ShowCutCopyPasteContextMenu = False
        CType(Me.TextRight23, Keyoti.RapidSpell.AYTRichTextBox).ShowCutCopyPasteContextMenuStrip = False
        Me.TextRight23.Size = New System.Drawing.Size(120, 60)
        Me.TextRight23.TabIndex = 1
        Me.TextRight23.Tag = "0"
        CType(Me.TextRight23, Keyoti.RapidSpell.AYTRichTextBox).Text = ""
        CType(Me.TextRight23, Keyoti.RapidSpell.AYTRichTextBox).UnderlineYOffset = 0
        CType(Me.TextRight23, Keyoti.RapidSpell.AYTRichTextBox).UseAccurateBaselineOffsetMethod = False
        CType(Me.TextRight23, Keyoti.RapidSpell.AYTRichTextBox).UseUndoCompatibleTextAccess = False
        '
        'Label18
        '
        Me.Label18.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label18.Location = New System.Drawing.Point(3, 2)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(21, 15)
        Me.Label18.TabIndex = 0
        Me.Label18.Text = "w."
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'SplitContainer25
        '
        Me.SplitContainer25.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer25.IsSplitterFixed = True
        Me.SplitContainer25.Location = New System.Drawing.Point(63, 533)
        Me.SplitContainer25.Name = "SplitContainer25"
        '
        'SplitContainer25.Panel1
        '
        Me.SplitContainer25.Panel1.Controls.Add(Me.TextLeft21)
        '
        'SplitContainer25.Panel2
        '
        Me.SplitContainer25.Panel2.Controls.Add(Me.TextRight21)
        Me.SplitContainer25.Panel2.Controls.Add(Me.Label20)
        Me.SplitContainer25.Size = New System.Drawing.Size(279, 50)
        Me.SplitContainer25.SplitterDistance = 134
        Me.SplitContainer25.TabIndex = 34
        '
        'TextLeft21
        '
        CType(Me.TextLeft21, System.Windows.Forms.RichTextBox).AutoWordSelection = True
        CType(Me.TextLeft21, System.Windows.Forms.TextBoxBase).BorderStyle = System.Windows.Forms.BorderStyle.None
        CType(Me.TextLeft21, Keyoti.RapidSpell.AYTRichTextBox).ContextMenuDefault = Nothing
        CType(Me.TextLeft21, Keyoti.RapidSpell.AYTRichTextBox).ContextMenuStripDefault = Nothing
        Me.TextLeft21.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextLeft21.Location = New System.Drawing.Point(0, 0)
        CType(Me.TextLeft21, System.Windows.Forms.RichTextBox).MaxLength = 500
        Me.TextLeft21.Name = "TextLeft21"
        CType(Me.TextLeft21, System.Windows.Forms.RichTextBox).ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        CType(Me.TextLeft21, Keyoti.RapidSpell.AYTRichTextBox).ShowCutCopyPasteContextMenu = False
        CType(Me.TextLeft21, Keyoti.RapidSpell.AYTRichTextBox).ShowCutCopyPasteContextMenuStrip = False
        Me.TextLeft21.Size = New System.Drawing.Size(134, 50)
        Me.TextLeft21.TabIndex = 0
        Me.TextLeft21.Tag = "0"
        CType(Me.TextLeft21, Keyoti.RapidSpell.AYTRichTextBox).Text = ""
        CType(Me.TextLeft21, Keyoti.RapidSpell.AYTRichTextBox).UnderlineYOffset = 0
        CType(Me.TextLeft21, Keyoti.RapidSpell.AYTRichTextBox).UseAccurateBaselineOffsetMethod = False
        CType(Me.TextLeft21, Keyoti.RapidSpell.AYTRichTextBox).UseUndoCompatibleTextAccess = False
        '
        'TextRight21
        '
        Me.TextRight21.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        CType(Me.TextRight21, System.Windows.Forms.RichTextBox).AutoWordSelection = True
        CType(Me.TextRight21, System.Windows.Forms.TextBoxBase).BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextRight21.Dock = System.Windows.Forms.DockStyle.Fill
        CType(Me.TextRight21, Keyoti.RapidSpell.AYTRichTextBox).ContextMenuDefault = Nothing
        CType(Me.TextRight21, Keyoti.RapidSpell.AYTRichTextBox).ContextMenuStripDefault = Nothing
        Me.TextRight21.Location = New System.Drawing.Point(22, 0)
        CType(Me.TextRight21, System.Windows.Forms.RichTextBox).MaxLength = 500
        Me.TextRight21.Name = "TextRight21"
        CType(Me.TextRight21, System.Windows.Forms.RichTextBox).ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        CType(Me.TextRight21, Keyoti.RapidSpell.AYTRichTextBox).ShowCutCopyPasteContextMenu = False
        CType(Me.TextRight21, Keyoti.RapidSpell.AYTRichTextBox).ShowCutCopyPasteContextMenuStrip = False
        Me.TextRight21.Size = New System.Drawing.Size(120, 60)
        Me.TextRight21.TabIndex = 1
        Me.TextRight21.Tag = "0"
        CType(Me.TextRight21, Keyoti.RapidSpell.AYTRichTextBox).Text = ""
        CType(Me.TextRight21, Keyoti.RapidSpell.AYTRichTextBox).UnderlineYOffset = 0
        CType(Me.TextRight21, Keyoti.RapidSpell.AYTRichTextBox).UseAccurateBaselineOffsetMethod = False
        CType(Me.TextRight21, Keyoti.RapidSpell.AYTRichTextBox).UseUndoCompatibleTextAccess = False
        '
        'Label20
        '
        Me.Label20.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label20.Location = New System.Drawing.Point(3, 2)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(21, 15)
        Me.Label20.TabIndex = 0
        Me.Label20.Text = "u."
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'SplitContainer18
        '
        Me.SplitContainer18.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer18.IsSplitterFixed = True
        Me.SplitContainer18.Location = New System.Drawing.Point(63, 5)
        Me.SplitContainer18.Name = "SplitContainer18"
        '
        'SplitContainer18.Panel1
        '
        Me.SplitContainer18.Panel1.Controls.Add(Me.TextLeft13)
        '
        'SplitContainer18.Panel2
        '
        Me.SplitContainer18.Panel2.Controls.Add(Me.TextRight13)
        Me.SplitContainer18.Panel2.Controls.Add(Me.Label13)
        Me.SplitContainer18.Size = New System.Drawing.Size(279, 50)
        Me.SplitContainer18.SplitterDistance = 134
        Me.SplitContainer18.TabIndex = 2
        '
        'TextLeft13
        '
        CType(Me.TextLeft13, System.Windows.Forms.RichTextBox).AutoWordSelection = True
        CType(Me.TextLeft13, System.Windows.Forms.TextBoxBase).BorderStyle = System.Windows.Forms.BorderStyle.None
        CType(Me.TextLeft13, Keyoti.RapidSpell.AYTRichTextBox).ContextMenuDefault = Nothing
        CType(Me.TextLeft13, Keyoti.RapidSpell.AYTRichTextBox).ContextMenuStripDefault = Nothing
        Me.TextLeft13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextLeft13.Location = New System.Drawing.Point(0, 0)
        CType(Me.TextLeft13, System.Windows.Forms.RichTextBox).MaxLength = 500
        Me.TextLeft13.Name = "TextLeft13"
        CType(Me.TextLeft13, System.Windows.Forms.RichTextBox).ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        CType(Me.TextLeft13, Keyoti.RapidSpell.AYTRichTextBox).ShowCutCopyPasteContextMenu = False
        CType(Me.TextLeft13, Keyoti.RapidSpell.AYTRichTextBox).ShowCutCopyPasteContextMenuStrip = False
        Me.TextLeft13.Size = New System.Drawing.Size(134, 50)
        Me.TextLeft13.TabIndex = 0
        Me.TextLeft13.Tag = "0"
        CType(Me.TextLeft13, Keyoti.RapidSpell.AYTRichTextBox).Text = ""
        CType(Me.TextLeft13, Keyoti.RapidSpell.AYTRichTextBox).UnderlineYOffset = 0
        CType(Me.TextLeft13, Keyoti.RapidSpell.AYTRichTextBox).UseAccurateBaselineOffsetMethod = False
        CType(Me.TextLeft13, Keyoti.RapidSpell.AYTRichTextBox).UseUndoCompatibleTextAccess = False
        '
        'TextRight13
        '
        Me.TextRight13.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        CType(Me.TextRight13, System.Windows.Forms.RichTextBox).AutoWordSelection = True
        CType(Me.TextRight13, System.Windows.Forms.TextBoxBase).BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextRight13.Dock = System.Windows.Forms.DockStyle.Fill
        CType(Me.TextRight13, Keyoti.RapidSpell.AYTRichTextBox).ContextMenuDefault = Nothing
        CType(Me.TextRight13, Keyoti.RapidSpell.AYTRichTextBox).ContextMenuStripDefault = Nothing
        Me.TextRight13.Location = New System.Drawing.Point(22, 0)
        CType(Me.TextRight13, System.Windows.Forms.RichTextBox).MaxLength = 500
        Me.TextRight13.Name = "TextRight13"
        CType(Me.TextRight13, System.Windows.Forms.RichTextBox).ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        CType(Me.TextRight13, Keyoti.RapidSpell.AYTRichTextBox).ShowCutCopyPasteContextMenu = False
        CType(Me.TextRight13, Keyoti.RapidSpell.AYTRichTextBox).ShowCutCopyPasteContextMenuStrip = False
        Me.TextRight13.Size = New System.Drawing.Size(120, 60)
        Me.TextRight13.TabIndex = 1
        Me.TextRight13.Tag = "0"
        CType(Me.TextRight13, Keyoti.RapidSpell.AYTRichTextBox).Text = ""
        CType(Me.TextRight13, Keyoti.RapidSpell.AYTRichTextBox).UnderlineYOffset = 0
        CType(Me.TextRight13, Keyoti.RapidSpell.AYTRichTextBox).UseAccurateBaselineOffsetMethod = False
        CType(Me.TextRight13, Keyoti.RapidSpell.AYTRichTextBox).UseUndoCompatibleTextAccess = False
        '
        'Label13
        '
        Me.Label13.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label13.Location = New System.Drawing.Point(3, 2)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(21, 15)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "m."
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'SplitContainer22
        '
        Me.SplitContainer22.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer22.IsSplitterFixed = True
        Me.SplitContainer22.Location = New System.Drawing.Point(63, 731)
        Me.SplitContainer22.Name = "SplitContainer22"
        '
        'SplitContainer22.Panel1
        '
        Me.SplitContainer22.Panel1.Controls.Add(Me.TextLeft24)
        '
        'SplitContainer22.Panel2
        '
        Me.SplitContainer22.Panel2.Controls.Add(Me.TextRight24)
        Me.SplitContainer22.Panel2.Controls.Add(Me.Label17)
        Me.SplitContainer22.Size = New System.Drawing.Size(279, 50)
        Me.SplitContainer22.SplitterDistance = 134
        Me.SplitContainer22.TabIndex = 46
        '
        'TextLeft24
        '
        CType(Me.TextLeft24, System.Windows.Forms.RichTextBox).AutoWordSelection = True
        CType(Me.TextLeft24, System.Windows.Forms.TextBoxBase).BorderStyle = System.Windows.Forms.BorderStyle.None
        CType(Me.TextLeft24, Keyoti.RapidSpell.AYTRichTextBox).ContextMenuDefault = Nothing
        CType(Me.TextLeft24, Keyoti.RapidSpell.AYTRichTextBox).ContextMenuStripDefault = Nothing
        Me.TextLeft24.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextLeft24.Location = New System.Drawing.Point(0, 0)
        CType(Me.TextLeft24, System.Windows.Forms.RichTextBox).MaxLength = 500
        Me.TextLeft24.Name = "TextLeft24"
        CType(Me.TextLeft24, System.Windows.Forms.RichTextBox).ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        CType(Me.TextLeft24, Keyoti.RapidSpell.AYTRichTextBox).ShowCutCopyPasteContextMenu = False
        CType(Me.TextLeft24, Keyoti.RapidSpell.AYTRichTextBox).ShowCutCopyPasteContextMenuStrip = False
        Me.TextLeft24.Size = New System.Drawing.Size(134, 50)
        Me.TextLeft24.TabIndex = 0
        Me.TextLeft24.Tag = "0"
        CType(Me.TextLeft24, Keyoti.RapidSpell.AYTRichTextBox).Text = ""
        CType(Me.TextLeft24, Keyoti.RapidSpell.AYTRichTextBox).UnderlineYOffset = 0
        CType(Me.TextLeft24, Keyoti.RapidSpell.AYTRichTextBox).UseAccurateBaselineOffsetMethod = False
        CType(Me.TextLeft24, Keyoti.RapidSpell.AYTRichTextBox).UseUndoCompatibleTextAccess = False
        '
        'TextRight24
        '
        Me.TextRight24.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        CType(Me.TextRight24, System.Windows.Forms.RichTextBox).AutoWordSelection = True
        CType(Me.TextRight24, System.Windows.Forms.TextBoxBase).BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextRight24.Dock = System.Windows.Forms.DockStyle.Fill
        CType(Me.TextRight24, Keyoti.RapidSpell.AYTRichTextBox).ContextMenuDefault = Nothing
        CType(Me.TextRight24, Keyoti.RapidSpell.AYTRichTextBox).ContextMenuStripDefault = Nothing
        Me.TextRight24.Location = New System.Drawing.Point(22, 0)
        CType(Me.TextRight24, System.Windows.Forms.RichTextBox).MaxLength = 500
        Me.TextRight24.Name = "TextRight24"
        CType(Me.TextRight24, System.Windows.Forms.RichTextBox).ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        CType(Me.TextRight24, Keyoti.RapidSpell.AYTRichTextBox).ShowCutCopyPasteContextMenu = False

    End Sub

End Class
End Namespace
