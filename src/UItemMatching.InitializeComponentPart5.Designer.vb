Namespace ZallaLor.ValraVo
Partial Public Class UItemMatching
    Inherits ZallaLor.ValraVo.UTextItem

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        '
        'TextRight24
        '
        Me.TextRight24.ShowCutCopyPasteContextMenuStrip = False
        Me.TextRight24.Size = New System.Drawing.Size(120, 60)
        Me.TextRight24.TabIndex = 1
        Me.TextRight24.Tag = "0"
        Me.TextRight24.Text = ""
        Me.TextRight24.UnderlineYOffset = 0
        Me.TextRight24.UseAccurateBaselineOffsetMethod = False
        Me.TextRight24.UseUndoCompatibleTextAccess = False
        '
        'Label17
        '
        Me.Label17.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label17.Location = New System.Drawing.Point(3, 2)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(21, 15)
        Me.Label17.TabIndex = 0
        Me.Label17.Text = "x."
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'SplitContainer17
        '
        Me.SplitContainer17.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer17.IsSplitterFixed = True
        Me.SplitContainer17.Location = New System.Drawing.Point(63, 71)
        Me.SplitContainer17.Name = "SplitContainer17"
        '
        'SplitContainer17.Panel1
        '
        Me.SplitContainer17.Panel1.Controls.Add(Me.TextLeft14)
        '
        'SplitContainer17.Panel2
        '
        Me.SplitContainer17.Panel2.Controls.Add(Me.TextRight14)
        Me.SplitContainer17.Panel2.Controls.Add(Me.Label12)
        Me.SplitContainer17.Size = New System.Drawing.Size(279, 50)
        Me.SplitContainer17.SplitterDistance = 134
        Me.SplitContainer17.TabIndex = 6
        '
        'TextLeft14
        '
        Me.TextLeft14.AutoWordSelection = True
        Me.TextLeft14.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextLeft14.ContextMenuDefault = Nothing
        Me.TextLeft14.ContextMenuStripDefault = Nothing
        Me.TextLeft14.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextLeft14.Location = New System.Drawing.Point(0, 0)
        Me.TextLeft14.MaxLength = 500
        Me.TextLeft14.Name = "TextLeft14"
        Me.TextLeft14.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextLeft14.ShowCutCopyPasteContextMenu = False
        Me.TextLeft14.ShowCutCopyPasteContextMenuStrip = False
        Me.TextLeft14.Size = New System.Drawing.Size(134, 50)
        Me.TextLeft14.TabIndex = 0
        Me.TextLeft14.Tag = "0"
        Me.TextLeft14.Text = ""
        Me.TextLeft14.UnderlineYOffset = 0
        Me.TextLeft14.UseAccurateBaselineOffsetMethod = False
        Me.TextLeft14.UseUndoCompatibleTextAccess = False
        '
        'TextRight14
        '
        Me.TextRight14.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextRight14.AutoWordSelection = True
        Me.TextRight14.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextRight14.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextRight14.ContextMenuDefault = Nothing
        Me.TextRight14.ContextMenuStripDefault = Nothing
        Me.TextRight14.Location = New System.Drawing.Point(22, 0)
        Me.TextRight14.MaxLength = 500
        Me.TextRight14.Name = "TextRight14"
        Me.TextRight14.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextRight14.ShowCutCopyPasteContextMenu = False
        Me.TextRight14.ShowCutCopyPasteContextMenuStrip = False
        Me.TextRight14.Size = New System.Drawing.Size(120, 60)
        Me.TextRight14.TabIndex = 1
        Me.TextRight14.Tag = "0"
        Me.TextRight14.Text = ""
        Me.TextRight14.UnderlineYOffset = 0
        Me.TextRight14.UseAccurateBaselineOffsetMethod = False
        Me.TextRight14.UseUndoCompatibleTextAccess = False
        '
        'Label12
        '
        Me.Label12.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label12.Location = New System.Drawing.Point(3, 2)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(21, 15)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "n."
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'SplitContainer16
        '
        Me.SplitContainer16.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer16.IsSplitterFixed = True
        Me.SplitContainer16.Location = New System.Drawing.Point(63, 137)
        Me.SplitContainer16.Name = "SplitContainer16"
        '
        'SplitContainer16.Panel1
        '
        Me.SplitContainer16.Panel1.Controls.Add(Me.TextLeft15)
        '
        'SplitContainer16.Panel2
        '
        Me.SplitContainer16.Panel2.Controls.Add(Me.TextRight15)
        Me.SplitContainer16.Panel2.Controls.Add(Me.Label11)
        Me.SplitContainer16.Size = New System.Drawing.Size(279, 50)
        Me.SplitContainer16.SplitterDistance = 134
        Me.SplitContainer16.TabIndex = 10
        '
        'TextLeft15
        '
        Me.TextLeft15.AutoWordSelection = True
        Me.TextLeft15.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextLeft15.ContextMenuDefault = Nothing
        Me.TextLeft15.ContextMenuStripDefault = Nothing
        Me.TextLeft15.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextLeft15.Location = New System.Drawing.Point(0, 0)
        Me.TextLeft15.MaxLength = 500
        Me.TextLeft15.Name = "TextLeft15"
        Me.TextLeft15.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextLeft15.ShowCutCopyPasteContextMenu = False
        Me.TextLeft15.ShowCutCopyPasteContextMenuStrip = False
        Me.TextLeft15.Size = New System.Drawing.Size(134, 50)
        Me.TextLeft15.TabIndex = 0
        Me.TextLeft15.Tag = "0"
        Me.TextLeft15.Text = ""
        Me.TextLeft15.UnderlineYOffset = 0
        Me.TextLeft15.UseAccurateBaselineOffsetMethod = False
        Me.TextLeft15.UseUndoCompatibleTextAccess = False
        '
        'TextRight15
        '
        Me.TextRight15.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextRight15.AutoWordSelection = True
        Me.TextRight15.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextRight15.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextRight15.ContextMenuDefault = Nothing
        Me.TextRight15.ContextMenuStripDefault = Nothing
        Me.TextRight15.Location = New System.Drawing.Point(22, 0)
        Me.TextRight15.MaxLength = 500
        Me.TextRight15.Name = "TextRight15"
        Me.TextRight15.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextRight15.ShowCutCopyPasteContextMenu = False
        Me.TextRight15.ShowCutCopyPasteContextMenuStrip = False
        Me.TextRight15.Size = New System.Drawing.Size(120, 60)
        Me.TextRight15.TabIndex = 1
        Me.TextRight15.Tag = "0"
        Me.TextRight15.Text = ""
        Me.TextRight15.UnderlineYOffset = 0
        Me.TextRight15.UseAccurateBaselineOffsetMethod = False
        Me.TextRight15.UseUndoCompatibleTextAccess = False
        '
        'Label11
        '
        Me.Label11.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label11.Location = New System.Drawing.Point(3, 2)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(21, 15)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "o."
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'SplitContainer21
        '
        Me.SplitContainer21.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer21.IsSplitterFixed = True
        Me.SplitContainer21.Location = New System.Drawing.Point(63, 797)
        Me.SplitContainer21.Name = "SplitContainer21"
        '
        'SplitContainer21.Panel1
        '
        Me.SplitContainer21.Panel1.Controls.Add(Me.TextLeft25)
        '
        'SplitContainer21.Panel2
        '
        Me.SplitContainer21.Panel2.Controls.Add(Me.TextRight25)
        Me.SplitContainer21.Panel2.Controls.Add(Me.Label16)
        Me.SplitContainer21.Size = New System.Drawing.Size(279, 50)
        Me.SplitContainer21.SplitterDistance = 134
        Me.SplitContainer21.TabIndex = 50
        '
        'TextLeft25
        '
        Me.TextLeft25.AutoWordSelection = True
        Me.TextLeft25.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextLeft25.ContextMenuDefault = Nothing
        Me.TextLeft25.ContextMenuStripDefault = Nothing
        Me.TextLeft25.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextLeft25.Location = New System.Drawing.Point(0, 0)
        Me.TextLeft25.MaxLength = 500
        Me.TextLeft25.Name = "TextLeft25"
        Me.TextLeft25.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextLeft25.ShowCutCopyPasteContextMenu = False
        Me.TextLeft25.ShowCutCopyPasteContextMenuStrip = False
        Me.TextLeft25.Size = New System.Drawing.Size(134, 50)
        Me.TextLeft25.TabIndex = 0
        Me.TextLeft25.Tag = "0"
        Me.TextLeft25.Text = ""
        Me.TextLeft25.UnderlineYOffset = 0
        Me.TextLeft25.UseAccurateBaselineOffsetMethod = False
        Me.TextLeft25.UseUndoCompatibleTextAccess = False
        '
        'TextRight25
        '
        Me.TextRight25.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextRight25.AutoWordSelection = True
        Me.TextRight25.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextRight25.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextRight25.ContextMenuDefault = Nothing
        Me.TextRight25.ContextMenuStripDefault = Nothing
        Me.TextRight25.Location = New System.Drawing.Point(22, 0)
        Me.TextRight25.MaxLength = 500
        Me.TextRight25.Name = "TextRight25"
        Me.TextRight25.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextRight25.ShowCutCopyPasteContextMenu = False
        Me.TextRight25.ShowCutCopyPasteContextMenuStrip = False
        Me.TextRight25.Size = New System.Drawing.Size(120, 60)
        Me.TextRight25.TabIndex = 1
        Me.TextRight25.Tag = "0"
        Me.TextRight25.Text = ""
        Me.TextRight25.UnderlineYOffset = 0
        Me.TextRight25.UseAccurateBaselineOffsetMethod = False
        Me.TextRight25.UseUndoCompatibleTextAccess = False
        '
        'Label16
        '
        Me.Label16.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label16.Location = New System.Drawing.Point(3, 2)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(21, 15)
        Me.Label16.TabIndex = 0
        Me.Label16.Text = "y."
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'SplitContainer26
        '
        Me.SplitContainer26.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer26.IsSplitterFixed = True
        Me.SplitContainer26.Location = New System.Drawing.Point(63, 863)
        Me.SplitContainer26.Name = "SplitContainer26"
        '
        'SplitContainer26.Panel1
        '
        Me.SplitContainer26.Panel1.Controls.Add(Me.TextLeft26)
        '
        'SplitContainer26.Panel2
        '
        Me.SplitContainer26.Panel2.Controls.Add(Me.TextRight26)
        Me.SplitContainer26.Panel2.Controls.Add(Me.Label21)
        Me.SplitContainer26.Size = New System.Drawing.Size(279, 50)
        Me.SplitContainer26.SplitterDistance = 134
        Me.SplitContainer26.TabIndex = 54
        '
        'TextLeft26
        '
        Me.TextLeft26.AutoWordSelection = True
        Me.TextLeft26.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextLeft26.ContextMenuDefault = Nothing
        Me.TextLeft26.ContextMenuStripDefault = Nothing
        Me.TextLeft26.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextLeft26.Location = New System.Drawing.Point(0, 0)
        Me.TextLeft26.MaxLength = 500
        Me.TextLeft26.Name = "TextLeft26"
        Me.TextLeft26.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextLeft26.ShowCutCopyPasteContextMenu = False
        Me.TextLeft26.ShowCutCopyPasteContextMenuStrip = False
        Me.TextLeft26.Size = New System.Drawing.Size(134, 50)
        Me.TextLeft26.TabIndex = 0
        Me.TextLeft26.Tag = "0"
        Me.TextLeft26.Text = ""
        Me.TextLeft26.UnderlineYOffset = 0
        Me.TextLeft26.UseAccurateBaselineOffsetMethod = False
        Me.TextLeft26.UseUndoCompatibleTextAccess = False
        '
        'TextRight26
        '
        Me.TextRight26.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextRight26.AutoWordSelection = True
        Me.TextRight26.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextRight26.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextRight26.ContextMenuDefault = Nothing
        Me.TextRight26.ContextMenuStripDefault = Nothing
        Me.TextRight26.Location = New System.Drawing.Point(22, 0)
        Me.TextRight26.MaxLength = 500
        Me.TextRight26.Name = "TextRight26"
        Me.TextRight26.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextRight26.ShowCutCopyPasteContextMenu = False
        Me.TextRight26.ShowCutCopyPasteContextMenuStrip = False
        Me.TextRight26.Size = New System.Drawing.Size(120, 60)
        Me.TextRight26.TabIndex = 1
        Me.TextRight26.Tag = "0"
        Me.TextRight26.Text = ""
        Me.TextRight26.UnderlineYOffset = 0
        Me.TextRight26.UseAccurateBaselineOffsetMethod = False
        Me.TextRight26.UseUndoCompatibleTextAccess = False
        '
        'Label21
        '
        Me.Label21.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label21.Location = New System.Drawing.Point(3, 2)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(21, 15)
        Me.Label21.TabIndex = 0
        Me.Label21.Text = "z."
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.AutoScrollMargin = New System.Drawing.Size(0, 20)
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.Panel1.Controls.Add(Me.ButtonShowMore)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Controls.Add(Me.LabelItemTitle)
        Me.Panel1.Controls.Add(Me.LabelTipHiddenText)
        Me.Panel1.Controls.Add(Me.SplitContainer19)
        Me.Panel1.Controls.Add(Me.SplitContainer20)
        Me.Panel1.Controls.Add(Me.SplitContainer6)
        Me.Panel1.Controls.Add(Me.SplitContainer7)
        Me.Panel1.Controls.Add(Me.SplitContainer8)
        Me.Panel1.Controls.Add(Me.SplitContainer9)
        Me.Panel1.Controls.Add(Me.SplitContainer10)
        Me.Panel1.Controls.Add(Me.SplitContainer5)
        Me.Panel1.Controls.Add(Me.SplitContainer4)
        Me.Panel1.Controls.Add(Me.SplitContainer3)
        Me.Panel1.Controls.Add(Me.SplitContainer2)
        Me.Panel1.Controls.Add(Me.SplitContainer1)
        Me.Panel1.Controls.Add(Me.ButtonRandomize)
        Me.Panel1.Controls.Add(Me.ButtonPictureQuestion)
        Me.Panel1.Controls.Add(Me.TextLevel)
        Me.Panel1.Controls.Add(Me.LabelLevel)
        Me.Panel1.Controls.Add(Me.TextCategory)
        Me.Panel1.Controls.Add(Me.LabelCategory)
        Me.Panel1.Controls.Add(Me.ComboBoxAlignment)
        Me.Panel1.Controls.Add(Me.LabelAlignment)
        Me.Panel1.Controls.Add(Me.CheckBoxKeepTogether)
        Me.Panel1.Controls.Add(Me.ButtonPictureItem10)
        Me.Panel1.Controls.Add(Me.TextMarks)
        Me.Panel1.Controls.Add(Me.ButtonPictureItem11)
        Me.Panel1.Controls.Add(Me.LabelPicture)
        Me.Panel1.Controls.Add(Me.ButtonPictureItem12)
        Me.Panel1.Controls.Add(Me.PictureBoxQuestion)
        Me.Panel1.Controls.Add(Me.TextQuestion)
        Me.Panel1.Controls.Add(Me.LabelItems)
        Me.Panel1.Controls.Add(Me.LabelMarks)
        Me.Panel1.Controls.Add(Me.ButtonPictureItem4)
        Me.Panel1.Controls.Add(Me.ButtonPictureItem3)
        Me.Panel1.Controls.Add(Me.ButtonPictureItem5)
        Me.Panel1.Controls.Add(Me.ButtonPictureItem2)
        Me.Panel1.Controls.Add(Me.ButtonPictureItem6)
        Me.Panel1.Controls.Add(Me.LabelQuestion)
        Me.Panel1.Controls.Add(Me.ButtonPictureItem7)
        Me.Panel1.Controls.Add(Me.ButtonPictureItem8)
        Me.Panel1.Controls.Add(Me.ButtonPictureItem9)
        Me.Panel1.Controls.Add(Me.lblMatch1)
        Me.Panel1.Controls.Add(Me.PictureBoxItem4)
        Me.Panel1.Controls.Add(Me.lblRight1)
        Me.Panel1.Controls.Add(Me.PictureBoxItem5)
        Me.Panel1.Controls.Add(Me.PictureBoxItem6)
        Me.Panel1.Controls.Add(Me.PictureBoxItem3)
        Me.Panel1.Controls.Add(Me.PictureBoxItem7)
        Me.Panel1.Controls.Add(Me.PictureBoxItem8)
        Me.Panel1.Controls.Add(Me.PictureBoxItem1)
        Me.Panel1.Controls.Add(Me.PictureBoxItem9)
        Me.Panel1.Controls.Add(Me.PictureBoxItem2)
        Me.Panel1.Controls.Add(Me.PictureBoxItem10)
        Me.Panel1.Controls.Add(Me.ButtonPictureItem1)
        Me.Panel1.Controls.Add(Me.PictureBoxItem11)
        Me.Panel1.Controls.Add(Me.PictureBoxItem12)
        Me.Panel1.Controls.Add(Me.lblMatch2)
        Me.Panel1.Controls.Add(Me.lblRight2)
        Me.Panel1.Controls.Add(Me.lblMatch3)
        Me.Panel1.Controls.Add(Me.lblRight3)
        Me.Panel1.Controls.Add(Me.lblMatch4)
        Me.Panel1.Controls.Add(Me.lblMatch5)
        Me.Panel1.Controls.Add(Me.lblMatch6)
        Me.Panel1.Controls.Add(Me.lblMatch7)
        Me.Panel1.Controls.Add(Me.lblMatch8)
        Me.Panel1.Controls.Add(Me.lblMatch9)
        Me.Panel1.Controls.Add(Me.lblRight12)
        Me.Panel1.Controls.Add(Me.lblRight11)
        Me.Panel1.Controls.Add(Me.lblRight10)
        Me.Panel1.Controls.Add(Me.lblMatch10)
        Me.Panel1.Controls.Add(Me.lblRight4)
        Me.Panel1.Controls.Add(Me.lblRight9)
        Me.Panel1.Controls.Add(Me.lblRight5)
        Me.Panel1.Controls.Add(Me.lblRight8)
        Me.Panel1.Controls.Add(Me.lblMatch12)
        Me.Panel1.Controls.Add(Me.lblMatch11)
        Me.Panel1.Controls.Add(Me.lblRight6)
        Me.Panel1.Controls.Add(Me.lblRight7)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(460, 2030)
        Me.Panel1.TabIndex = 0
        '
        'ButtonShowMore
        '
        Me.ButtonShowMore.Location = New System.Drawing.Point(62, 1053)
        Me.ButtonShowMore.Name = "ButtonShowMore"
        Me.ButtonShowMore.Size = New System.Drawing.Size(75, 23)
        Me.ButtonShowMore.TabIndex = 65
        Me.ButtonShowMore.Text = "Show More"
        Me.ButtonShowMore.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.Controls.Add(Me.SplitContainer26)
        Me.Panel2.Controls.Add(Me.lblMatch13)
        Me.Panel2.Controls.Add(Me.lblRight13)
        Me.Panel2.Controls.Add(Me.lblRight14)
        Me.Panel2.Controls.Add(Me.SplitContainer21)
        Me.Panel2.Controls.Add(Me.lblMatch15)
        Me.Panel2.Controls.Add(Me.SplitContainer16)
        Me.Panel2.Controls.Add(Me.lblRight15)
        Me.Panel2.Controls.Add(Me.SplitContainer17)
        Me.Panel2.Controls.Add(Me.lblMatch14)
        Me.Panel2.Controls.Add(Me.SplitContainer22)
        Me.Panel2.Controls.Add(Me.lblMatch16)
        Me.Panel2.Controls.Add(Me.SplitContainer18)
        Me.Panel2.Controls.Add(Me.lblMatch17)
        Me.Panel2.Controls.Add(Me.SplitContainer25)
        Me.Panel2.Controls.Add(Me.lblMatch18)
        Me.Panel2.Controls.Add(Me.SplitContainer23)
        Me.Panel2.Controls.Add(Me.lblMatch19)
        Me.Panel2.Controls.Add(Me.lblMatch20)
        Me.Panel2.Controls.Add(Me.SplitContainer24)
        Me.Panel2.Controls.Add(Me.lblRight21)
        Me.Panel2.Controls.Add(Me.lblMatch21)
        Me.Panel2.Controls.Add(Me.SplitContainer11)
        Me.Panel2.Controls.Add(Me.lblRight20)
        Me.Panel2.Controls.Add(Me.SplitContainer12)
        Me.Panel2.Controls.Add(Me.lblRight19)
        Me.Panel2.Controls.Add(Me.SplitContainer13)
        Me.Panel2.Controls.Add(Me.lblRight18)
        Me.Panel2.Controls.Add(Me.SplitContainer14)
        Me.Panel2.Controls.Add(Me.lblRight17)
        Me.Panel2.Controls.Add(Me.SplitContainer15)
        Me.Panel2.Controls.Add(Me.lblRight16)
        Me.Panel2.Controls.Add(Me.PictureBoxItem21)
        Me.Panel2.Controls.Add(Me.PictureBoxItem20)
        Me.Panel2.Controls.Add(Me.PictureBoxItem19)
        Me.Panel2.Controls.Add(Me.PictureBoxItem18)
        Me.Panel2.Controls.Add(Me.PictureBoxItem17)
        Me.Panel2.Controls.Add(Me.PictureBoxItem16)
        Me.Panel2.Controls.Add(Me.PictureBoxItem15)
        Me.Panel2.Controls.Add(Me.PictureBoxItem14)
        Me.Panel2.Controls.Add(Me.PictureBoxItem13)
        Me.Panel2.Controls.Add(Me.ButtonPictureItem15)
        Me.Panel2.Controls.Add(Me.ButtonPictureItem14)
        Me.Panel2.Controls.Add(Me.ButtonPictureItem26)
        Me.Panel2.Controls.Add(Me.ButtonPictureItem13)
        Me.Panel2.Controls.Add(Me.ButtonPictureItem25)
        Me.Panel2.Controls.Add(Me.ButtonPictureItem21)
        Me.Panel2.Controls.Add(Me.ButtonPictureItem20)
        Me.Panel2.Controls.Add(Me.ButtonPictureItem22)
        Me.Panel2.Controls.Add(Me.PictureBoxItem26)
        Me.Panel2.Controls.Add(Me.lblMatch25)
        Me.Panel2.Controls.Add(Me.lblRight25)
        Me.Panel2.Controls.Add(Me.ButtonPictureItem16)
        Me.Panel2.Controls.Add(Me.ButtonPictureItem19)
        Me.Panel2.Controls.Add(Me.ButtonPictureItem23)
        Me.Panel2.Controls.Add(Me.lblRight24)
        Me.Panel2.Controls.Add(Me.lblMatch24)
        Me.Panel2.Controls.Add(Me.PictureBoxItem25)
        Me.Panel2.Controls.Add(Me.lblRight23)
        Me.Panel2.Controls.Add(Me.ButtonPictureItem24)
        Me.Panel2.Controls.Add(Me.lblRight22)
        Me.Panel2.Controls.Add(Me.lblMatch23)
        Me.Panel2.Controls.Add(Me.PictureBoxItem24)
        Me.Panel2.Controls.Add(Me.ButtonPictureItem17)
        Me.Panel2.Controls.Add(Me.lblMatch26)
        Me.Panel2.Controls.Add(Me.PictureBoxItem22)
        Me.Panel2.Controls.Add(Me.ButtonPictureItem18)
        Me.Panel2.Controls.Add(Me.lblMatch22)
        Me.Panel2.Controls.Add(Me.PictureBoxItem23)
        Me.Panel2.Controls.Add(Me.lblRight26)
        Me.Panel2.Location = New System.Drawing.Point(0, 1081)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(460, 921)
        Me.Panel2.TabIndex = 66
        Me.Panel2.Visible = False
        '
        'LabelItemTitle
        '
        Me.LabelItemTitle.AutoSize = True
        Me.LabelItemTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelItemTitle.Location = New System.Drawing.Point(4, 4)
        Me.LabelItemTitle.Name = "LabelItemTitle"
        Me.LabelItemTitle.Size = New System.Drawing.Size(100, 25)
        Me.LabelItemTitle.TabIndex = 0
        Me.LabelItemTitle.Text = "Matching"
        '
        'UItemMatching
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.Controls.Add(Me.Panel1)
        Me.Name = "UItemMatching"
        Me.Size = New System.Drawing.Size(460, 2030)
        CType(Me.PictureBoxItem12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxItem11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxItem10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxItem9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxItem8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxItem7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxItem6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxQuestion, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxItem21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxItem20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxItem19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxItem18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxItem17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxItem16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxItem15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxItem14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxItem13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxItem26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxItem25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxItem24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxItem23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxItem22, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        Me.SplitContainer2.ResumeLayout(False)
        Me.SplitContainer3.Panel1.ResumeLayout(False)
        Me.SplitContainer3.Panel2.ResumeLayout(False)
        Me.SplitContainer3.ResumeLayout(False)
        Me.SplitContainer4.Panel1.ResumeLayout(False)
        Me.SplitContainer4.Panel2.ResumeLayout(False)
        Me.SplitContainer4.ResumeLayout(False)
        Me.SplitContainer5.Panel1.ResumeLayout(False)
        Me.SplitContainer5.Panel2.ResumeLayout(False)
        Me.SplitContainer5.ResumeLayout(False)
        Me.SplitContainer10.Panel1.ResumeLayout(False)
        Me.SplitContainer10.Panel2.ResumeLayout(False)
        Me.SplitContainer10.ResumeLayout(False)
        Me.SplitContainer9.Panel1.ResumeLayout(False)
        Me.SplitContainer9.Panel2.ResumeLayout(False)
        Me.SplitContainer9.ResumeLayout(False)
        Me.SplitContainer8.Panel1.ResumeLayout(False)
        Me.SplitContainer8.Panel2.ResumeLayout(False)
        Me.SplitContainer8.ResumeLayout(False)
        Me.SplitContainer7.Panel1.ResumeLayout(False)
        Me.SplitContainer7.Panel2.ResumeLayout(False)
        Me.SplitContainer7.ResumeLayout(False)
        Me.SplitContainer6.Panel1.ResumeLayout(False)
        Me.SplitContainer6.Panel2.ResumeLayout(False)
        Me.SplitContainer6.ResumeLayout(False)
        Me.SplitContainer15.Panel1.ResumeLayout(False)
        Me.SplitContainer15.Panel2.ResumeLayout(False)
        Me.SplitContainer15.ResumeLayout(False)
        Me.SplitContainer14.Panel1.ResumeLayout(False)
        Me.SplitContainer14.Panel2.ResumeLayout(False)
        Me.SplitContainer14.ResumeLayout(False)
        Me.SplitContainer13.Panel1.ResumeLayout(False)
        Me.SplitContainer13.Panel2.ResumeLayout(False)
        Me.SplitContainer13.ResumeLayout(False)
        Me.SplitContainer12.Panel1.ResumeLayout(False)
        Me.SplitContainer12.Panel2.ResumeLayout(False)
        Me.SplitContainer12.ResumeLayout(False)
        Me.SplitContainer11.Panel1.ResumeLayout(False)
        Me.SplitContainer11.Panel2.ResumeLayout(False)
        Me.SplitContainer11.ResumeLayout(False)
        Me.SplitContainer20.Panel1.ResumeLayout(False)
        Me.SplitContainer20.Panel2.ResumeLayout(False)
        Me.SplitContainer20.ResumeLayout(False)
        Me.SplitContainer24.Panel1.ResumeLayout(False)
        Me.SplitContainer24.Panel2.ResumeLayout(False)
        Me.SplitContainer24.ResumeLayout(False)
        Me.SplitContainer19.Panel1.ResumeLayout(False)
        Me.SplitContainer19.Panel2.ResumeLayout(False)
        Me.SplitContainer19.ResumeLayout(False)
        Me.SplitContainer23.Panel1.ResumeLayout(False)
        Me.SplitContainer23.Panel2.ResumeLayout(False)
        Me.SplitContainer23.ResumeLayout(False)
        Me.SplitContainer25.Panel1.ResumeLayout(False)
        Me.SplitContainer25.Panel2.ResumeLayout(False)
        Me.SplitContainer25.ResumeLayout(False)
        Me.SplitContainer18.Panel1.ResumeLayout(False)
        Me.SplitContainer18.Panel2.ResumeLayout(False)
        Me.SplitContainer18.ResumeLayout(False)
        Me.SplitContainer22.Panel1.ResumeLayout(False)
        Me.SplitContainer22.Panel2.ResumeLayout(False)
        Me.SplitContainer22.ResumeLayout(False)
        Me.SplitContainer17.Panel1.ResumeLayout(False)
        Me.SplitContainer17.Panel2.ResumeLayout(False)
        Me.SplitContainer17.ResumeLayout(False)
        Me.SplitContainer16.Panel1.ResumeLayout(False)
        Me.SplitContainer16.Panel2.ResumeLayout(False)
        Me.SplitContainer16.ResumeLayout(False)
        Me.SplitContainer21.Panel1.ResumeLayout(False)
        Me.SplitContainer21.Panel2.ResumeLayout(False)
        Me.SplitContainer21.ResumeLayout(False)
        Me.SplitContainer26.Panel1.ResumeLayout(False)
        Me.SplitContainer26.Panel2.ResumeLayout(False)
        Me.SplitContainer26.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
