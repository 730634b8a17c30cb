Namespace ZallaLor.ValraVo
Partial Class UItemMatching
    Inherits ZallaLor.ValraVo.UTextItem

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        '
        'ButtonPictureItem25
        '
        Me.ButtonPictureItem25.Size = New System.Drawing.Size(24, 24)
        Me.ButtonPictureItem25.Style = CType(8, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.ButtonPictureItem25.TabIndex = 51
        Me.ButtonPictureItem25.Tag = "24"
        '
        'ButtonPictureItem26
        '
        Me.ButtonPictureItem26.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonPictureItem26.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonPictureItem26.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.ButtonPictureItem26.Image = My.Resources.Resources.Image16
        Me.ButtonPictureItem26.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonPictureItem26.Location = New System.Drawing.Point(424, 889)
        Me.ButtonPictureItem26.Name = "ButtonPictureItem26"
        Me.ButtonPictureItem26.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(2)
        Me.ButtonPictureItem26.Size = New System.Drawing.Size(24, 24)
        Me.ButtonPictureItem26.Style = CType(8, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.ButtonPictureItem26.TabIndex = 55
        Me.ButtonPictureItem26.Tag = "25"
        '
        'ButtonRandomize
        '
        Me.ButtonRandomize.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonRandomize.Location = New System.Drawing.Point(269, 235)
        Me.ButtonRandomize.Name = "ButtonRandomize"
        Me.ButtonRandomize.Size = New System.Drawing.Size(75, 23)
        Me.ButtonRandomize.TabIndex = 16
        Me.ButtonRandomize.Text = "Randomize"
        Me.ButtonRandomize.UseVisualStyleBackColor = True
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer1.IsSplitterFixed = True
        Me.SplitContainer1.Location = New System.Drawing.Point(63, 267)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.TextLeft1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.TextRight1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.LabelIndex1)
        Me.SplitContainer1.Size = New System.Drawing.Size(279, 50)
        Me.SplitContainer1.SplitterDistance = 134
        Me.SplitContainer1.TabIndex = 19
        '
        'TextLeft1
        '
        Me.TextLeft1.AutoWordSelection = True
        Me.TextLeft1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextLeft1.ContextMenuDefault = Nothing
        Me.TextLeft1.ContextMenuStripDefault = Nothing
        Me.TextLeft1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextLeft1.Location = New System.Drawing.Point(0, 0)
        Me.TextLeft1.MaxLength = 500
        Me.TextLeft1.Name = "TextLeft1"
        Me.TextLeft1.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextLeft1.ShowCutCopyPasteContextMenu = False
        Me.TextLeft1.ShowCutCopyPasteContextMenuStrip = False
        Me.TextLeft1.Size = New System.Drawing.Size(134, 50)
        Me.TextLeft1.TabIndex = 0
        Me.TextLeft1.Tag = "0"
        Me.TextLeft1.Text = ""
        Me.TextLeft1.UnderlineYOffset = 0
        Me.TextLeft1.UseAccurateBaselineOffsetMethod = False
        Me.TextLeft1.UseUndoCompatibleTextAccess = False
        '
        'TextRight1
        '
        Me.TextRight1.AutoWordSelection = True
        Me.TextRight1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextRight1.ContextMenuDefault = Nothing
        Me.TextRight1.ContextMenuStripDefault = Nothing
        Me.TextRight1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextRight1.Location = New System.Drawing.Point(21, 0)
        Me.TextRight1.MaxLength = 500
        Me.TextRight1.Name = "TextRight1"
        Me.TextRight1.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextRight1.ShowCutCopyPasteContextMenu = False
        Me.TextRight1.ShowCutCopyPasteContextMenuStrip = False
        Me.TextRight1.Size = New System.Drawing.Size(120, 50)
        Me.TextRight1.TabIndex = 1
        Me.TextRight1.Tag = "0"
        Me.TextRight1.Text = ""
        Me.TextRight1.UnderlineYOffset = 0
        Me.TextRight1.UseAccurateBaselineOffsetMethod = False
        Me.TextRight1.UseUndoCompatibleTextAccess = False
        '
        'LabelIndex1
        '
        Me.LabelIndex1.Dock = System.Windows.Forms.DockStyle.Left
        Me.LabelIndex1.Location = New System.Drawing.Point(0, 0)
        Me.LabelIndex1.Name = "LabelIndex1"
        Me.LabelIndex1.Size = New System.Drawing.Size(21, 50)
        Me.LabelIndex1.TabIndex = 0
        Me.LabelIndex1.Text = "a."
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer2.IsSplitterFixed = True
        Me.SplitContainer2.Location = New System.Drawing.Point(63, 333)
        Me.SplitContainer2.Name = "SplitContainer2"
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.TextLeft2)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.TextRight2)
        Me.SplitContainer2.Panel2.Controls.Add(Me.LabelIndex2)
        Me.SplitContainer2.Size = New System.Drawing.Size(279, 50)
        Me.SplitContainer2.SplitterDistance = 134
        Me.SplitContainer2.TabIndex = 23
        '
        'TextLeft2
        '
        Me.TextLeft2.AutoWordSelection = True
        Me.TextLeft2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextLeft2.ContextMenuDefault = Nothing
        Me.TextLeft2.ContextMenuStripDefault = Nothing
        Me.TextLeft2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextLeft2.Location = New System.Drawing.Point(0, 0)
        Me.TextLeft2.MaxLength = 500
        Me.TextLeft2.Name = "TextLeft2"
        Me.TextLeft2.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextLeft2.ShowCutCopyPasteContextMenu = False
        Me.TextLeft2.ShowCutCopyPasteContextMenuStrip = False
        Me.TextLeft2.Size = New System.Drawing.Size(134, 50)
        Me.TextLeft2.TabIndex = 0
        Me.TextLeft2.Tag = "0"
        Me.TextLeft2.Text = ""
        Me.TextLeft2.UnderlineYOffset = 0
        Me.TextLeft2.UseAccurateBaselineOffsetMethod = False
        Me.TextLeft2.UseUndoCompatibleTextAccess = False
        '
        'TextRight2
        '
        Me.TextRight2.AutoWordSelection = True
        Me.TextRight2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextRight2.ContextMenuDefault = Nothing
        Me.TextRight2.ContextMenuStripDefault = Nothing
        Me.TextRight2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextRight2.Location = New System.Drawing.Point(21, 0)
        Me.TextRight2.MaxLength = 500
        Me.TextRight2.Name = "TextRight2"
        Me.TextRight2.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextRight2.ShowCutCopyPasteContextMenu = False
        Me.TextRight2.ShowCutCopyPasteContextMenuStrip = False
        Me.TextRight2.Size = New System.Drawing.Size(120, 50)
        Me.TextRight2.TabIndex = 1
        Me.TextRight2.Tag = "0"
        Me.TextRight2.Text = ""
        Me.TextRight2.UnderlineYOffset = 0
        Me.TextRight2.UseAccurateBaselineOffsetMethod = False
        Me.TextRight2.UseUndoCompatibleTextAccess = False
        '
        'LabelIndex2
        '
        Me.LabelIndex2.Dock = System.Windows.Forms.DockStyle.Left
        Me.LabelIndex2.Location = New System.Drawing.Point(0, 0)
        Me.LabelIndex2.Name = "LabelIndex2"
        Me.LabelIndex2.Size = New System.Drawing.Size(21, 50)
        Me.LabelIndex2.TabIndex = 0
        Me.LabelIndex2.Text = "b."
        Me.LabelIndex2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'SplitContainer3
        '
        Me.SplitContainer3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer3.IsSplitterFixed = True
        Me.SplitContainer3.Location = New System.Drawing.Point(63, 399)
        Me.SplitContainer3.Name = "SplitContainer3"
        '
        'SplitContainer3.Panel1
        '
        Me.SplitContainer3.Panel1.Controls.Add(Me.TextLeft3)
        '
        'SplitContainer3.Panel2
        '
        Me.SplitContainer3.Panel2.Controls.Add(Me.TextRight3)
        Me.SplitContainer3.Panel2.Controls.Add(Me.LabelIndex3)
        Me.SplitContainer3.Size = New System.Drawing.Size(279, 50)
        Me.SplitContainer3.SplitterDistance = 134
        Me.SplitContainer3.TabIndex = 27
        '
        'TextLeft3
        '
        Me.TextLeft3.AutoWordSelection = True
        Me.TextLeft3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextLeft3.ContextMenuDefault = Nothing
        Me.TextLeft3.ContextMenuStripDefault = Nothing
        Me.TextLeft3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextLeft3.Location = New System.Drawing.Point(0, 0)
        Me.TextLeft3.MaxLength = 500
        Me.TextLeft3.Name = "TextLeft3"
        Me.TextLeft3.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextLeft3.ShowCutCopyPasteContextMenu = False
        Me.TextLeft3.ShowCutCopyPasteContextMenuStrip = False
        Me.TextLeft3.Size = New System.Drawing.Size(134, 50)
        Me.TextLeft3.TabIndex = 0
        Me.TextLeft3.Tag = "0"
        Me.TextLeft3.Text = ""
        Me.TextLeft3.UnderlineYOffset = 0
        Me.TextLeft3.UseAccurateBaselineOffsetMethod = False
        Me.TextLeft3.UseUndoCompatibleTextAccess = False
        '
        'TextRight3
        '
        Me.TextRight3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextRight3.AutoWordSelection = True
        Me.TextRight3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextRight3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextRight3.ContextMenuDefault = Nothing
        Me.TextRight3.ContextMenuStripDefault = Nothing
        Me.TextRight3.Location = New System.Drawing.Point(22, 0)
        Me.TextRight3.MaxLength = 500
        Me.TextRight3.Name = "TextRight3"
        Me.TextRight3.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextRight3.ShowCutCopyPasteContextMenu = False
        Me.TextRight3.ShowCutCopyPasteContextMenuStrip = False
        Me.TextRight3.Size = New System.Drawing.Size(120, 50)
        Me.TextRight3.TabIndex = 1
        Me.TextRight3.Tag = "0"
        Me.TextRight3.Text = ""
        Me.TextRight3.UnderlineYOffset = 0
        Me.TextRight3.UseAccurateBaselineOffsetMethod = False
        Me.TextRight3.UseUndoCompatibleTextAccess = False
        '
        'LabelIndex3
        '
        Me.LabelIndex3.Dock = System.Windows.Forms.DockStyle.Left
        Me.LabelIndex3.Location = New System.Drawing.Point(3, 2)
        Me.LabelIndex3.Name = "LabelIndex3"
        Me.LabelIndex3.Size = New System.Drawing.Size(21, 15)
        Me.LabelIndex3.TabIndex = 0
        Me.LabelIndex3.Text = "c."
        Me.LabelIndex3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'SplitContainer4
        '
        Me.SplitContainer4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer4.IsSplitterFixed = True
        Me.SplitContainer4.Location = New System.Drawing.Point(63, 465)
        Me.SplitContainer4.Name = "SplitContainer4"
        '
        'SplitContainer4.Panel1
        '
        Me.SplitContainer4.Panel1.Controls.Add(Me.TextLeft4)
        '
        'SplitContainer4.Panel2
        '
        Me.SplitContainer4.Panel2.Controls.Add(Me.TextRight4)
        Me.SplitContainer4.Panel2.Controls.Add(Me.LabelIndex4)
        Me.SplitContainer4.Size = New System.Drawing.Size(279, 50)
        Me.SplitContainer4.SplitterDistance = 134
        Me.SplitContainer4.TabIndex = 31
        '
        'TextLeft4
        '
        Me.TextLeft4.AutoWordSelection = True
        Me.TextLeft4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextLeft4.ContextMenuDefault = Nothing
        Me.TextLeft4.ContextMenuStripDefault = Nothing
        Me.TextLeft4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextLeft4.Location = New System.Drawing.Point(0, 0)
        Me.TextLeft4.MaxLength = 500
        Me.TextLeft4.Name = "TextLeft4"
        Me.TextLeft4.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextLeft4.ShowCutCopyPasteContextMenu = False
        Me.TextLeft4.ShowCutCopyPasteContextMenuStrip = False
        Me.TextLeft4.Size = New System.Drawing.Size(134, 50)
        Me.TextLeft4.TabIndex = 0
        Me.TextLeft4.Tag = "0"
        Me.TextLeft4.Text = ""
        Me.TextLeft4.UnderlineYOffset = 0
        Me.TextLeft4.UseAccurateBaselineOffsetMethod = False
        Me.TextLeft4.UseUndoCompatibleTextAccess = False
        '
        'TextRight4
        '
        Me.TextRight4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextRight4.AutoWordSelection = True
        Me.TextRight4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextRight4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextRight4.ContextMenuDefault = Nothing
        Me.TextRight4.ContextMenuStripDefault = Nothing
        Me.TextRight4.Location = New System.Drawing.Point(22, 0)
        Me.TextRight4.MaxLength = 500
        Me.TextRight4.Name = "TextRight4"
        Me.TextRight4.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextRight4.ShowCutCopyPasteContextMenu = False
        Me.TextRight4.ShowCutCopyPasteContextMenuStrip = False
        Me.TextRight4.Size = New System.Drawing.Size(120, 50)
        Me.TextRight4.TabIndex = 1
        Me.TextRight4.Tag = "0"
        Me.TextRight4.Text = ""
        Me.TextRight4.UnderlineYOffset = 0
        Me.TextRight4.UseAccurateBaselineOffsetMethod = False
        Me.TextRight4.UseUndoCompatibleTextAccess = False
        '
        'LabelIndex4
        '
        Me.LabelIndex4.Dock = System.Windows.Forms.DockStyle.Left
        Me.LabelIndex4.Location = New System.Drawing.Point(3, 2)
        Me.LabelIndex4.Name = "LabelIndex4"
        Me.LabelIndex4.Size = New System.Drawing.Size(21, 15)
        Me.LabelIndex4.TabIndex = 0
        Me.LabelIndex4.Text = "d."
        Me.LabelIndex4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'SplitContainer5
        '
        Me.SplitContainer5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer5.IsSplitterFixed = True
        Me.SplitContainer5.Location = New System.Drawing.Point(63, 531)
        Me.SplitContainer5.Name = "SplitContainer5"
        '
        'SplitContainer5.Panel1
        '
        Me.SplitContainer5.Panel1.Controls.Add(Me.TextLeft5)
        '
        'SplitContainer5.Panel2
        '
        Me.SplitContainer5.Panel2.Controls.Add(Me.TextRight5)
        Me.SplitContainer5.Panel2.Controls.Add(Me.LabelIndex5)
        Me.SplitContainer5.Size = New System.Drawing.Size(279, 50)
        Me.SplitContainer5.SplitterDistance = 134
        Me.SplitContainer5.TabIndex = 35
        '
        'TextLeft5
        '
        Me.TextLeft5.AutoWordSelection = True
        Me.TextLeft5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextLeft5.ContextMenuDefault = Nothing
        Me.TextLeft5.ContextMenuStripDefault = Nothing
        Me.TextLeft5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextLeft5.Location = New System.Drawing.Point(0, 0)
        Me.TextLeft5.MaxLength = 500
        Me.TextLeft5.Name = "TextLeft5"
        Me.TextLeft5.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextLeft5.ShowCutCopyPasteContextMenu = False
        Me.TextLeft5.ShowCutCopyPasteContextMenuStrip = False
        Me.TextLeft5.Size = New System.Drawing.Size(134, 50)
        Me.TextLeft5.TabIndex = 0
        Me.TextLeft5.Tag = "0"
        Me.TextLeft5.Text = ""
        Me.TextLeft5.UnderlineYOffset = 0
        Me.TextLeft5.UseAccurateBaselineOffsetMethod = False
        Me.TextLeft5.UseUndoCompatibleTextAccess = False
        '
        'TextRight5
        '
        Me.TextRight5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextRight5.AutoWordSelection = True
        Me.TextRight5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextRight5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextRight5.ContextMenuDefault = Nothing
        Me.TextRight5.ContextMenuStripDefault = Nothing
        Me.TextRight5.Location = New System.Drawing.Point(22, 0)
        Me.TextRight5.MaxLength = 500
        Me.TextRight5.Name = "TextRight5"
        Me.TextRight5.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextRight5.ShowCutCopyPasteContextMenu = False
        Me.TextRight5.ShowCutCopyPasteContextMenuStrip = False
        Me.TextRight5.Size = New System.Drawing.Size(120, 60)
        Me.TextRight5.TabIndex = 1
        Me.TextRight5.Tag = "0"
        Me.TextRight5.Text = ""
        Me.TextRight5.UnderlineYOffset = 0
        Me.TextRight5.UseAccurateBaselineOffsetMethod = False
        Me.TextRight5.UseUndoCompatibleTextAccess = False
        '
        'LabelIndex5
        '
        Me.LabelIndex5.Dock = System.Windows.Forms.DockStyle.Left
        Me.LabelIndex5.Location = New System.Drawing.Point(3, 2)
        Me.LabelIndex5.Name = "LabelIndex5"
        Me.LabelIndex5.Size = New System.Drawing.Size(21, 15)
        Me.LabelIndex5.TabIndex = 0
        Me.LabelIndex5.Text = "e."
        Me.LabelIndex5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'SplitContainer10
        '
        Me.SplitContainer10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer10.IsSplitterFixed = True
        Me.SplitContainer10.Location = New System.Drawing.Point(63, 597)
        Me.SplitContainer10.Name = "SplitContainer10"
        '
        'SplitContainer10.Panel1
        '
        Me.SplitContainer10.Panel1.Controls.Add(Me.TextLeft6)
        '
        'SplitContainer10.Panel2
        '
        Me.SplitContainer10.Panel2.Controls.Add(Me.TextRight6)
        Me.SplitContainer10.Panel2.Controls.Add(Me.Label5)
        Me.SplitContainer10.Size = New System.Drawing.Size(279, 50)
        Me.SplitContainer10.SplitterDistance = 134
        Me.SplitContainer10.TabIndex = 39
        '
        'TextLeft6
        '
        Me.TextLeft6.AutoWordSelection = True
        Me.TextLeft6.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextLeft6.ContextMenuDefault = Nothing
        Me.TextLeft6.ContextMenuStripDefault = Nothing
        Me.TextLeft6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextLeft6.Location = New System.Drawing.Point(0, 0)
        Me.TextLeft6.MaxLength = 500
        Me.TextLeft6.Name = "TextLeft6"
        Me.TextLeft6.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextLeft6.ShowCutCopyPasteContextMenu = False
        Me.TextLeft6.ShowCutCopyPasteContextMenuStrip = False
        Me.TextLeft6.Size = New System.Drawing.Size(134, 50)
        Me.TextLeft6.TabIndex = 0
        Me.TextLeft6.Tag = "0"
        Me.TextLeft6.Text = ""
        Me.TextLeft6.UnderlineYOffset = 0
        Me.TextLeft6.UseAccurateBaselineOffsetMethod = False
        Me.TextLeft6.UseUndoCompatibleTextAccess = False
        '
        'TextRight6
        '
        Me.TextRight6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextRight6.AutoWordSelection = True
        Me.TextRight6.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextRight6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextRight6.ContextMenuDefault = Nothing
        Me.TextRight6.ContextMenuStripDefault = Nothing
        Me.TextRight6.Location = New System.Drawing.Point(22, 0)
        Me.TextRight6.MaxLength = 500
        Me.TextRight6.Name = "TextRight6"
        Me.TextRight6.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextRight6.ShowCutCopyPasteContextMenu = False
        Me.TextRight6.ShowCutCopyPasteContextMenuStrip = False
        Me.TextRight6.Size = New System.Drawing.Size(120, 60)
        Me.TextRight6.TabIndex = 1
        Me.TextRight6.Tag = "0"
        Me.TextRight6.Text = ""
        Me.TextRight6.UnderlineYOffset = 0
        Me.TextRight6.UseAccurateBaselineOffsetMethod = False
        Me.TextRight6.UseUndoCompatibleTextAccess = False
        '
        'Label5
        '
        Me.Label5.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label5.Location = New System.Drawing.Point(3, 2)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(21, 15)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "f."
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'SplitContainer9
        '
        Me.SplitContainer9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer9.IsSplitterFixed = True
        Me.SplitContainer9.Location = New System.Drawing.Point(63, 663)
        Me.SplitContainer9.Name = "SplitContainer9"
        '
        'SplitContainer9.Panel1
        '
        Me.SplitContainer9.Panel1.Controls.Add(Me.TextLeft7)
        '
        'SplitContainer9.Panel2
        '
        Me.SplitContainer9.Panel2.Controls.Add(Me.TextRight7)
        Me.SplitContainer9.Panel2.Controls.Add(Me.Label4)
        Me.SplitContainer9.Size = New System.Drawing.Size(279, 50)
        Me.SplitContainer9.SplitterDistance = 134
        Me.SplitContainer9.TabIndex = 43
        '
        'TextLeft7
        '
        Me.TextLeft7.AutoWordSelection = True
        Me.TextLeft7.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextLeft7.ContextMenuDefault = Nothing
        Me.TextLeft7.ContextMenuStripDefault = Nothing
        Me.TextLeft7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextLeft7.Location = New System.Drawing.Point(0, 0)
        Me.TextLeft7.MaxLength = 500
        Me.TextLeft7.Name = "TextLeft7"
        Me.TextLeft7.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextLeft7.ShowCutCopyPasteContextMenu = False
        Me.TextLeft7.ShowCutCopyPasteContextMenuStrip = False
        Me.TextLeft7.Size = New System.Drawing.Size(134, 50)
        Me.TextLeft7.TabIndex = 0
        Me.TextLeft7.Tag = "0"
        Me.TextLeft7.Text = ""
        Me.TextLeft7.UnderlineYOffset = 0
        Me.TextLeft7.UseAccurateBaselineOffsetMethod = False
        Me.TextLeft7.UseUndoCompatibleTextAccess = False
        '
        'TextRight7
        '
        Me.TextRight7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextRight7.AutoWordSelection = True
        Me.TextRight7.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextRight7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextRight7.ContextMenuDefault = Nothing
        Me.TextRight7.ContextMenuStripDefault = Nothing
        Me.TextRight7.Location = New System.Drawing.Point(22, 0)
        Me.TextRight7.MaxLength = 500
        Me.TextRight7.Name = "TextRight7"
        Me.TextRight7.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextRight7.ShowCutCopyPasteContextMenu = False
        Me.TextRight7.ShowCutCopyPasteContextMenuStrip = False
        Me.TextRight7.Size = New System.Drawing.Size(120, 60)
        Me.TextRight7.TabIndex = 1
        Me.TextRight7.Tag = "0"
        Me.TextRight7.Text = ""
        Me.TextRight7.UnderlineYOffset = 0
        Me.TextRight7.UseAccurateBaselineOffsetMethod = False
        Me.TextRight7.UseUndoCompatibleTextAccess = False
        '
        'Label4
        '
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label4.Location = New System.Drawing.Point(3, 2)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(21, 15)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "g."
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'SplitContainer8
        '
        Me.SplitContainer8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer8.IsSplitterFixed = True
        Me.SplitContainer8.Location = New System.Drawing.Point(63, 729)
        Me.SplitContainer8.Name = "SplitContainer8"
        '
        'SplitContainer8.Panel1
        '
        Me.SplitContainer8.Panel1.Controls.Add(Me.TextLeft8)
        '
        'SplitContainer8.Panel2
        '
        Me.SplitContainer8.Panel2.Controls.Add(Me.TextRight8)
        Me.SplitContainer8.Panel2.Controls.Add(Me.Label3)
        Me.SplitContainer8.Size = New System.Drawing.Size(279, 50)
        Me.SplitContainer8.SplitterDistance = 134
        Me.SplitContainer8.TabIndex = 47
        '
        'TextLeft8
        '
        Me.TextLeft8.AutoWordSelection = True
        Me.TextLeft8.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextLeft8.ContextMenuDefault = Nothing
        Me.TextLeft8.ContextMenuStripDefault = Nothing
        Me.TextLeft8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextLeft8.Location = New System.Drawing.Point(0, 0)
        Me.TextLeft8.MaxLength = 500
        Me.TextLeft8.Name = "TextLeft8"
        Me.TextLeft8.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextLeft8.ShowCutCopyPasteContextMenu = False
        Me.TextLeft8.ShowCutCopyPasteContextMenuStrip = False
        Me.TextLeft8.Size = New System.Drawing.Size(134, 50)
        Me.TextLeft8.TabIndex = 0
        Me.TextLeft8.Tag = "0"
        Me.TextLeft8.Text = ""
        Me.TextLeft8.UnderlineYOffset = 0
        Me.TextLeft8.UseAccurateBaselineOffsetMethod = False
        Me.TextLeft8.UseUndoCompatibleTextAccess = False
        '
        'TextRight8
        '
        Me.TextRight8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextRight8.AutoWordSelection = True
        Me.TextRight8.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextRight8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextRight8.ContextMenuDefault = Nothing
        Me.TextRight8.ContextMenuStripDefault = Nothing
        Me.TextRight8.Location = New System.Drawing.Point(22, 0)
        Me.TextRight8.MaxLength = 500
        Me.TextRight8.Name = "TextRight8"
        Me.TextRight8.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextRight8.ShowCutCopyPasteContextMenu = False
        Me.TextRight8.ShowCutCopyPasteContextMenuStrip = False
        Me.TextRight8.Size = New System.Drawing.Size(120, 60)
        Me.TextRight8.TabIndex = 1
        Me.TextRight8.Tag = "0"
        Me.TextRight8.Text = ""
        Me.TextRight8.UnderlineYOffset = 0
        Me.TextRight8.UseAccurateBaselineOffsetMethod = False
        Me.TextRight8.UseUndoCompatibleTextAccess = False
        '
        'Label3
        '
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label3.Location = New System.Drawing.Point(3, 2)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(21, 15)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "h."
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'SplitContainer7
        '
        Me.SplitContainer7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer7.IsSplitterFixed = True
        Me.SplitContainer7.Location = New System.Drawing.Point(63, 795)
        Me.SplitContainer7.Name = "SplitContainer7"
        '
        'SplitContainer7.Panel1
        '
        Me.SplitContainer7.Panel1.Controls.Add(Me.TextLeft9)
        '
        'SplitContainer7.Panel2
        '
        Me.SplitContainer7.Panel2.Controls.Add(Me.TextRight9)
        Me.SplitContainer7.Panel2.Controls.Add(Me.Label2)
        Me.SplitContainer7.Size = New System.Drawing.Size(279, 50)
        Me.SplitContainer7.SplitterDistance = 134
        Me.SplitContainer7.TabIndex = 51
        '
        'TextLeft9
        '
        Me.TextLeft9.AutoWordSelection = True
        Me.TextLeft9.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextLeft9.ContextMenuDefault = Nothing
        Me.TextLeft9.ContextMenuStripDefault = Nothing
        Me.TextLeft9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextLeft9.Location = New System.Drawing.Point(0, 0)
        Me.TextLeft9.MaxLength = 500
        Me.TextLeft9.Name = "TextLeft9"
        Me.TextLeft9.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextLeft9.ShowCutCopyPasteContextMenu = False
        Me.TextLeft9.ShowCutCopyPasteContextMenuStrip = False
        Me.TextLeft9.Size = New System.Drawing.Size(134, 50)
        Me.TextLeft9.TabIndex = 0
        Me.TextLeft9.Tag = "0"
        Me.TextLeft9.Text = ""
        Me.TextLeft9.UnderlineYOffset = 0
        Me.TextLeft9.UseAccurateBaselineOffsetMethod = False
        Me.TextLeft9.UseUndoCompatibleTextAccess = False
        '
        'TextRight9
        '
        Me.TextRight9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextRight9.AutoWordSelection = True
        Me.TextRight9.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextRight9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextRight9.ContextMenuDefault = Nothing
        Me.TextRight9.ContextMenuStripDefault = Nothing
        Me.TextRight9.Location = New System.Drawing.Point(22, 0)
        Me.TextRight9.MaxLength = 500
        Me.TextRight9.Name = "TextRight9"
        Me.TextRight9.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextRight9.ShowCutCopyPasteContextMenu = False
        Me.TextRight9.ShowCutCopyPasteContextMenuStrip = False
        Me.TextRight9.Size = New System.Drawing.Size(120, 60)
        Me.TextRight9.TabIndex = 1
        Me.TextRight9.Tag = "0"
        Me.TextRight9.Text = ""
        Me.TextRight9.UnderlineYOffset = 0
        Me.TextRight9.UseAccurateBaselineOffsetMethod = False
        Me.TextRight9.UseUndoCompatibleTextAccess = False
        '
        'Label2
        '
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label2.Location = New System.Drawing.Point(3, 2)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(21, 15)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "i."
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'SplitContainer6
        '
        Me.SplitContainer6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer6.IsSplitterFixed = True
        Me.SplitContainer6.Location = New System.Drawing.Point(63, 861)
        Me.SplitContainer6.Name = "SplitContainer6"
        '
        'SplitContainer6.Panel1
        '
        Me.SplitContainer6.Panel1.Controls.Add(Me.TextLeft10)
        '
        'SplitContainer6.Panel2
        '
        Me.SplitContainer6.Panel2.Controls.Add(Me.TextRight10)
        Me.SplitContainer6.Panel2.Controls.Add(Me.Label1)
        Me.SplitContainer6.Size = New System.Drawing.Size(279, 50)
        Me.SplitContainer6.SplitterDistance = 134
        Me.SplitContainer6.TabIndex = 55
        '
        'TextLeft10
        '
        Me.TextLeft10.AutoWordSelection = True
        Me.TextLeft10.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextLeft10.ContextMenuDefault = Nothing
        Me.TextLeft10.ContextMenuStripDefault = Nothing
        Me.TextLeft10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextLeft10.Location = New System.Drawing.Point(0, 0)
        Me.TextLeft10.MaxLength = 500
        Me.TextLeft10.Name = "TextLeft10"
        Me.TextLeft10.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextLeft10.ShowCutCopyPasteContextMenu = False
        Me.TextLeft10.ShowCutCopyPasteContextMenuStrip = False
        Me.TextLeft10.Size = New System.Drawing.Size(134, 50)
        Me.TextLeft10.TabIndex = 0
        Me.TextLeft10.Tag = "0"
        Me.TextLeft10.Text = ""
        Me.TextLeft10.UnderlineYOffset = 0
        Me.TextLeft10.UseAccurateBaselineOffsetMethod = False
        Me.TextLeft10.UseUndoCompatibleTextAccess = False
        '
        'TextRight10
        '
        Me.TextRight10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextRight10.AutoWordSelection = True
        Me.TextRight10.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextRight10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextRight10.ContextMenuDefault = Nothing
        Me.TextRight10.ContextMenuStripDefault = Nothing
        Me.TextRight10.Location = New System.Drawing.Point(22, 0)
        Me.TextRight10.MaxLength = 500
        Me.TextRight10.Name = "TextRight10"
        Me.TextRight10.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextRight10.ShowCutCopyPasteContextMenu = False
        Me.TextRight10.ShowCutCopyPasteContextMenuStrip = False
        Me.TextRight10.Size = New System.Drawing.Size(120, 60)
        Me.TextRight10.TabIndex = 1
        Me.TextRight10.Tag = "0"
        Me.TextRight10.Text = ""
        Me.TextRight10.UnderlineYOffset = 0
        Me.TextRight10.UseAccurateBaselineOffsetMethod = False
        Me.TextRight10.UseUndoCompatibleTextAccess = False
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label1.Location = New System.Drawing.Point(3, 2)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(21, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "j."
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'SplitContainer15
        '
        Me.SplitContainer15.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer15.IsSplitterFixed = True
        Me.SplitContainer15.Location = New System.Drawing.Point(63, 203)
        Me.SplitContainer15.Name = "SplitContainer15"
        '
        'SplitContainer15.Panel1
        '
        Me.SplitContainer15.Panel1.Controls.Add(Me.TextLeft16)
        '
        'SplitContainer15.Panel2
        '
        Me.SplitContainer15.Panel2.Controls.Add(Me.TextRight16)
        Me.SplitContainer15.Panel2.Controls.Add(Me.Label10)
        Me.SplitContainer15.Size = New System.Drawing.Size(279, 50)
        Me.SplitContainer15.SplitterDistance = 134
        Me.SplitContainer15.TabIndex = 14
        '
        'TextLeft16
        '
        Me.TextLeft16.AutoWordSelection = True
        Me.TextLeft16.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextLeft16.ContextMenuDefault = Nothing
        Me.TextLeft16.ContextMenuStripDefault = Nothing
        Me.TextLeft16.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextLeft16.Location = New System.Drawing.Point(0, 0)
        Me.TextLeft16.MaxLength = 500
        Me.TextLeft16.Name = "TextLeft16"
        Me.TextLeft16.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextLeft16.ShowCutCopyPasteContextMenu = False
        Me.TextLeft16.ShowCutCopyPasteContextMenuStrip = False
        Me.TextLeft16.Size = New System.Drawing.Size(134, 50)
        Me.TextLeft16.TabIndex = 0
        Me.TextLeft16.Tag = "0"
        Me.TextLeft16.Text = ""
        Me.TextLeft16.UnderlineYOffset = 0
        Me.TextLeft16.UseAccurateBaselineOffsetMethod = False
        Me.TextLeft16.UseUndoCompatibleTextAccess = False
        '
        'TextRight16
        '
        Me.TextRight16.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextRight16.AutoWordSelection = True
        Me.TextRight16.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextRight16.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextRight16.ContextMenuDefault = Nothing
        Me.TextRight16.ContextMenuStripDefault = Nothing
        Me.TextRight16.Location = New System.Drawing.Point(22, 0)
        Me.TextRight16.MaxLength = 500
        Me.TextRight16.Name = "TextRight16"

    End Sub

End Class
End Namespace
