Namespace ZallaLor.ValraVo
Partial Class UItemMatching
    Inherits ValraVo.UTextItem

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()

        '
        'lblRight20
        '
        Me.lblRight20.Size = New System.Drawing.Size(22, 13)
        Me.lblRight20.TabIndex = 28
        Me.lblRight20.Text = "20."
        '
        'ButtonPictureItem2
        '
        Me.ButtonPictureItem2.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonPictureItem2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonPictureItem2.ColorTable = CType(2, DevComponents.DotNetBar.eButtonColor)
        Me.ButtonPictureItem2.Image = Global.My.Resources.Resources.Image16
        Me.ButtonPictureItem2.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonPictureItem2.Location = New System.Drawing.Point(424, 359)
        Me.ButtonPictureItem2.Name = "ButtonPictureItem2"
        Me.ButtonPictureItem2.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(2)
        Me.ButtonPictureItem2.Size = New System.Drawing.Size(24, 24)
        Me.ButtonPictureItem2.Style = CType(8, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.ButtonPictureItem2.TabIndex = 24
        Me.ButtonPictureItem2.Tag = "1"
        '
        'ButtonPictureItem5
        '
        Me.ButtonPictureItem5.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonPictureItem5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonPictureItem5.ColorTable = CType(2, DevComponents.DotNetBar.eButtonColor)
        Me.ButtonPictureItem5.Image = Global.My.Resources.Resources.Image16
        Me.ButtonPictureItem5.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonPictureItem5.Location = New System.Drawing.Point(424, 557)
        Me.ButtonPictureItem5.Name = "ButtonPictureItem5"
        Me.ButtonPictureItem5.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(2)
        Me.ButtonPictureItem5.Size = New System.Drawing.Size(24, 24)
        Me.ButtonPictureItem5.Style = CType(8, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.ButtonPictureItem5.TabIndex = 36
        Me.ButtonPictureItem5.Tag = "4"
        '
        'lblRight19
        '
        Me.lblRight19.AutoSize = True
        Me.lblRight19.Location = New System.Drawing.Point(8, 405)
        Me.lblRight19.Name = "lblRight19"
        Me.lblRight19.Size = New System.Drawing.Size(22, 13)
        Me.lblRight19.TabIndex = 24
        Me.lblRight19.Text = "19."
        '
        'ButtonPictureItem3
        '
        Me.ButtonPictureItem3.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonPictureItem3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonPictureItem3.ColorTable = CType(2, DevComponents.DotNetBar.eButtonColor)
        Me.ButtonPictureItem3.Image = Global.My.Resources.Resources.Image16
        Me.ButtonPictureItem3.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonPictureItem3.Location = New System.Drawing.Point(424, 425)
        Me.ButtonPictureItem3.Name = "ButtonPictureItem3"
        Me.ButtonPictureItem3.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(2)
        Me.ButtonPictureItem3.Size = New System.Drawing.Size(24, 24)
        Me.ButtonPictureItem3.Style = CType(8, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.ButtonPictureItem3.TabIndex = 28
        Me.ButtonPictureItem3.Tag = "2"
        '
        'ButtonPictureItem4
        '
        Me.ButtonPictureItem4.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonPictureItem4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonPictureItem4.ColorTable = CType(2, DevComponents.DotNetBar.eButtonColor)
        Me.ButtonPictureItem4.Image = Global.My.Resources.Resources.Image16
        Me.ButtonPictureItem4.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonPictureItem4.Location = New System.Drawing.Point(424, 491)
        Me.ButtonPictureItem4.Name = "ButtonPictureItem4"
        Me.ButtonPictureItem4.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(2)
        Me.ButtonPictureItem4.Size = New System.Drawing.Size(24, 24)
        Me.ButtonPictureItem4.Style = CType(8, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.ButtonPictureItem4.TabIndex = 32
        Me.ButtonPictureItem4.Tag = "3"
        '
        'lblRight18
        '
        Me.lblRight18.AutoSize = True
        Me.lblRight18.Location = New System.Drawing.Point(7, 339)
        Me.lblRight18.Name = "lblRight18"
        Me.lblRight18.Size = New System.Drawing.Size(22, 13)
        Me.lblRight18.TabIndex = 20
        Me.lblRight18.Text = "18."
        '
        'LabelMarks
        '
        Me.LabelMarks.AutoSize = True
        Me.LabelMarks.Location = New System.Drawing.Point(7, 38)
        Me.LabelMarks.Name = "LabelMarks"
        Me.LabelMarks.Size = New System.Drawing.Size(39, 13)
        Me.LabelMarks.TabIndex = 1
        Me.LabelMarks.Text = "Marks:"
        '
        'LabelItems
        '
        Me.LabelItems.AutoSize = True
        Me.LabelItems.Location = New System.Drawing.Point(8, 240)
        Me.LabelItems.Name = "LabelItems"
        Me.LabelItems.Size = New System.Drawing.Size(45, 13)
        Me.LabelItems.TabIndex = 14
        Me.LabelItems.Text = "Answer:"
        '
        'lblRight17
        '
        Me.lblRight17.AutoSize = True
        Me.lblRight17.Location = New System.Drawing.Point(7, 273)
        Me.lblRight17.Name = "lblRight17"
        Me.lblRight17.Size = New System.Drawing.Size(22, 13)
        Me.lblRight17.TabIndex = 16
        Me.lblRight17.Text = "17."
        '
        'TextQuestion
        '
        Me.TextQuestion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextQuestion.AutoWordSelection = True
        Me.TextQuestion.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextQuestion.ContextMenuDefault = Nothing
        Me.TextQuestion.ContextMenuStripDefault = Nothing
        Me.TextQuestion.Location = New System.Drawing.Point(10, 107)
        Me.TextQuestion.MaxLength = 1000
        Me.TextQuestion.Name = "TextQuestion"
        Me.TextQuestion.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextQuestion.ShowCutCopyPasteContextMenu = False
        Me.TextQuestion.ShowCutCopyPasteContextMenuStrip = False
        Me.TextQuestion.Size = New System.Drawing.Size(332, 104)
        Me.TextQuestion.TabIndex = 8
        Me.TextQuestion.Text = ""
        Me.TextQuestion.UnderlineYOffset = 0
        Me.TextQuestion.UseAccurateBaselineOffsetMethod = False
        Me.TextQuestion.UseUndoCompatibleTextAccess = False
        '
        'PictureBoxQuestion
        '
        Me.PictureBoxQuestion.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBoxQuestion.BackColor = System.Drawing.Color.White
        Me.PictureBoxQuestion.Location = New System.Drawing.Point(358, 107)
        Me.PictureBoxQuestion.Name = "PictureBoxQuestion"
        Me.PictureBoxQuestion.Size = New System.Drawing.Size(60, 60)
        Me.PictureBoxQuestion.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxQuestion.TabIndex = 110
        Me.PictureBoxQuestion.TabStop = False
        '
        'lblRight16
        '
        Me.lblRight16.AutoSize = True
        Me.lblRight16.Location = New System.Drawing.Point(7, 207)
        Me.lblRight16.Name = "lblRight16"
        Me.lblRight16.Size = New System.Drawing.Size(22, 13)
        Me.lblRight16.TabIndex = 12
        Me.lblRight16.Text = "16."
        '
        'PictureBoxItem21
        '
        Me.PictureBoxItem21.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBoxItem21.BackColor = System.Drawing.Color.White
        Me.PictureBoxItem21.Location = New System.Drawing.Point(358, 533)
        Me.PictureBoxItem21.Name = "PictureBoxItem21"
        Me.PictureBoxItem21.Size = New System.Drawing.Size(60, 50)
        Me.PictureBoxItem21.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxItem21.TabIndex = 240
        Me.PictureBoxItem21.TabStop = False
        Me.PictureBoxItem21.Tag = "20"
        '
        'ButtonPictureItem12
        '
        Me.ButtonPictureItem12.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonPictureItem12.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonPictureItem12.ColorTable = CType(2, DevComponents.DotNetBar.eButtonColor)
        Me.ButtonPictureItem12.Image = Global.My.Resources.Resources.Image16
        Me.ButtonPictureItem12.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonPictureItem12.Location = New System.Drawing.Point(424, 1019)
        Me.ButtonPictureItem12.Name = "ButtonPictureItem12"
        Me.ButtonPictureItem12.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(2)
        Me.ButtonPictureItem12.Size = New System.Drawing.Size(24, 24)
        Me.ButtonPictureItem12.Style = CType(8, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.ButtonPictureItem12.TabIndex = 64
        Me.ButtonPictureItem12.Tag = "11"
        '
        'PictureBoxItem20
        '
        Me.PictureBoxItem20.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBoxItem20.BackColor = System.Drawing.Color.White
        Me.PictureBoxItem20.Location = New System.Drawing.Point(358, 467)
        Me.PictureBoxItem20.Name = "PictureBoxItem20"
        Me.PictureBoxItem20.Size = New System.Drawing.Size(60, 50)
        Me.PictureBoxItem20.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxItem20.TabIndex = 241
        Me.PictureBoxItem20.TabStop = False
        Me.PictureBoxItem20.Tag = "19"
        '
        'LabelPicture
        '
        Me.LabelPicture.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelPicture.AutoSize = True
        Me.LabelPicture.Location = New System.Drawing.Point(355, 91)
        Me.LabelPicture.Name = "LabelPicture"
        Me.LabelPicture.Size = New System.Drawing.Size(43, 13)
        Me.LabelPicture.TabIndex = 9
        Me.LabelPicture.Text = "Picture:"
        '
        'PictureBoxItem19
        '
        Me.PictureBoxItem19.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBoxItem19.BackColor = System.Drawing.Color.White
        Me.PictureBoxItem19.Location = New System.Drawing.Point(358, 401)
        Me.PictureBoxItem19.Name = "PictureBoxItem19"
        Me.PictureBoxItem19.Size = New System.Drawing.Size(60, 50)
        Me.PictureBoxItem19.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxItem19.TabIndex = 242
        Me.PictureBoxItem19.TabStop = False
        Me.PictureBoxItem19.Tag = "18"
        '
        'ButtonPictureItem11
        '
        Me.ButtonPictureItem11.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonPictureItem11.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonPictureItem11.ColorTable = CType(2, DevComponents.DotNetBar.eButtonColor)
        Me.ButtonPictureItem11.Image = Global.My.Resources.Resources.Image16
        Me.ButtonPictureItem11.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonPictureItem11.Location = New System.Drawing.Point(424, 953)
        Me.ButtonPictureItem11.Name = "ButtonPictureItem11"
        Me.ButtonPictureItem11.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(2)
        Me.ButtonPictureItem11.Size = New System.Drawing.Size(24, 24)
        Me.ButtonPictureItem11.Style = CType(8, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.ButtonPictureItem11.TabIndex = 60
        Me.ButtonPictureItem11.Tag = "10"
        '
        'PictureBoxItem18
        '
        Me.PictureBoxItem18.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBoxItem18.BackColor = System.Drawing.Color.White
        Me.PictureBoxItem18.Location = New System.Drawing.Point(358, 335)
        Me.PictureBoxItem18.Name = "PictureBoxItem18"
        Me.PictureBoxItem18.Size = New System.Drawing.Size(60, 50)
        Me.PictureBoxItem18.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxItem18.TabIndex = 243
        Me.PictureBoxItem18.TabStop = False
        Me.PictureBoxItem18.Tag = "17"
        '
        'TextMarks
        '
        Me.TextMarks.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextMarks.ContextMenuDefault = Nothing
        Me.TextMarks.ContextMenuStripDefault = Nothing
        Me.TextMarks.Location = New System.Drawing.Point(10, 55)
        Me.TextMarks.MaxLength = 3
        Me.TextMarks.Multiline = False
        Me.TextMarks.Name = "TextMarks"
        Me.TextMarks.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.TextMarks.ShowCutCopyPasteContextMenu = False
        Me.TextMarks.ShowCutCopyPasteContextMenuStrip = False
        Me.TextMarks.Size = New System.Drawing.Size(30, 22)
        Me.TextMarks.TabIndex = 2
        Me.TextMarks.Text = "1"
        Me.TextMarks.UnderlineYOffset = 0
        Me.TextMarks.UseAccurateBaselineOffsetMethod = False
        Me.TextMarks.UseUndoCompatibleTextAccess = False
        '
        'PictureBoxItem17
        '
        Me.PictureBoxItem17.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBoxItem17.BackColor = System.Drawing.Color.White
        Me.PictureBoxItem17.Location = New System.Drawing.Point(358, 269)
        Me.PictureBoxItem17.Name = "PictureBoxItem17"
        Me.PictureBoxItem17.Size = New System.Drawing.Size(60, 50)
        Me.PictureBoxItem17.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxItem17.TabIndex = 244
        Me.PictureBoxItem17.TabStop = False
        Me.PictureBoxItem17.Tag = "16"
        '
        'ButtonPictureItem10
        '
        Me.ButtonPictureItem10.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonPictureItem10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonPictureItem10.ColorTable = CType(2, DevComponents.DotNetBar.eButtonColor)
        Me.ButtonPictureItem10.Image = Global.My.Resources.Resources.Image16
        Me.ButtonPictureItem10.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonPictureItem10.Location = New System.Drawing.Point(424, 887)
        Me.ButtonPictureItem10.Name = "ButtonPictureItem10"
        Me.ButtonPictureItem10.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(2)
        Me.ButtonPictureItem10.Size = New System.Drawing.Size(24, 24)
        Me.ButtonPictureItem10.Style = CType(8, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.ButtonPictureItem10.TabIndex = 56
        Me.ButtonPictureItem10.Tag = "9"
        '
        'PictureBoxItem16
        '
        Me.PictureBoxItem16.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBoxItem16.BackColor = System.Drawing.Color.White
        Me.PictureBoxItem16.Location = New System.Drawing.Point(358, 203)
        Me.PictureBoxItem16.Name = "PictureBoxItem16"
        Me.PictureBoxItem16.Size = New System.Drawing.Size(60, 50)
        Me.PictureBoxItem16.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxItem16.TabIndex = 245
        Me.PictureBoxItem16.TabStop = False
        Me.PictureBoxItem16.Tag = "15"
        '
        'PictureBoxItem15
        '
        Me.PictureBoxItem15.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBoxItem15.BackColor = System.Drawing.Color.White
        Me.PictureBoxItem15.Location = New System.Drawing.Point(358, 137)
        Me.PictureBoxItem15.Name = "PictureBoxItem15"
        Me.PictureBoxItem15.Size = New System.Drawing.Size(60, 50)
        Me.PictureBoxItem15.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxItem15.TabIndex = 246
        Me.PictureBoxItem15.TabStop = False
        Me.PictureBoxItem15.Tag = "14"
        '
        'PictureBoxItem14
        '
        Me.PictureBoxItem14.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBoxItem14.BackColor = System.Drawing.Color.White
        Me.PictureBoxItem14.Location = New System.Drawing.Point(358, 71)
        Me.PictureBoxItem14.Name = "PictureBoxItem14"
        Me.PictureBoxItem14.Size = New System.Drawing.Size(60, 50)
        Me.PictureBoxItem14.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxItem14.TabIndex = 247
        Me.PictureBoxItem14.TabStop = False
        Me.PictureBoxItem14.Tag = "13"
        '
        'PictureBoxItem13
        '
        Me.PictureBoxItem13.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBoxItem13.BackColor = System.Drawing.Color.White
        Me.PictureBoxItem13.Location = New System.Drawing.Point(358, 5)
        Me.PictureBoxItem13.Name = "PictureBoxItem13"
        Me.PictureBoxItem13.Size = New System.Drawing.Size(60, 50)
        Me.PictureBoxItem13.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxItem13.TabIndex = 248
        Me.PictureBoxItem13.TabStop = False
        Me.PictureBoxItem13.Tag = "12"
        '
        'ButtonPictureItem15
        '
        Me.ButtonPictureItem15.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonPictureItem15.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonPictureItem15.ColorTable = CType(2, DevComponents.DotNetBar.eButtonColor)
        Me.ButtonPictureItem15.Image = Global.My.Resources.Resources.Image16
        Me.ButtonPictureItem15.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonPictureItem15.Location = New System.Drawing.Point(424, 163)
        Me.ButtonPictureItem15.Name = "ButtonPictureItem15"
        Me.ButtonPictureItem15.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(2)
        Me.ButtonPictureItem15.Size = New System.Drawing.Size(24, 24)
        Me.ButtonPictureItem15.Style = CType(8, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.ButtonPictureItem15.TabIndex = 11
        Me.ButtonPictureItem15.Tag = "14"
        '
        'CheckBoxKeepTogether
        '
        Me.CheckBoxKeepTogether.AutoSize = True
        Me.CheckBoxKeepTogether.Checked = True
        Me.CheckBoxKeepTogether.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxKeepTogether.Location = New System.Drawing.Point(59, 239)
        Me.CheckBoxKeepTogether.Name = "CheckBoxKeepTogether"
        Me.CheckBoxKeepTogether.Size = New System.Drawing.Size(93, 17)
        Me.CheckBoxKeepTogether.TabIndex = 15
        Me.CheckBoxKeepTogether.Text = "Keep together"
        Me.CheckBoxKeepTogether.UseVisualStyleBackColor = True
        '
        'ButtonPictureItem14
        '
        Me.ButtonPictureItem14.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonPictureItem14.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonPictureItem14.ColorTable = CType(2, DevComponents.DotNetBar.eButtonColor)
        Me.ButtonPictureItem14.Image = Global.My.Resources.Resources.Image16
        Me.ButtonPictureItem14.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonPictureItem14.Location = New System.Drawing.Point(424, 97)
        Me.ButtonPictureItem14.Name = "ButtonPictureItem14"
        Me.ButtonPictureItem14.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(2)
        Me.ButtonPictureItem14.Size = New System.Drawing.Size(24, 24)
        Me.ButtonPictureItem14.Style = CType(8, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.ButtonPictureItem14.TabIndex = 7
        Me.ButtonPictureItem14.Tag = "13"
        '
        'ButtonPictureItem13
        '
        Me.ButtonPictureItem13.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonPictureItem13.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonPictureItem13.ColorTable = CType(2, DevComponents.DotNetBar.eButtonColor)
        Me.ButtonPictureItem13.Image = Global.My.Resources.Resources.Image16
        Me.ButtonPictureItem13.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonPictureItem13.Location = New System.Drawing.Point(424, 31)
        Me.ButtonPictureItem13.Name = "ButtonPictureItem13"
        Me.ButtonPictureItem13.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(2)
        Me.ButtonPictureItem13.Size = New System.Drawing.Size(24, 24)
        Me.ButtonPictureItem13.Style = CType(8, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.ButtonPictureItem13.TabIndex = 3
        Me.ButtonPictureItem13.Tag = "12"
        '
        'LabelAlignment
        '
        Me.LabelAlignment.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelAlignment.AutoSize = True
        Me.LabelAlignment.Location = New System.Drawing.Point(355, 174)
        Me.LabelAlignment.Name = "LabelAlignment"
        Me.LabelAlignment.Size = New System.Drawing.Size(68, 13)
        Me.LabelAlignment.TabIndex = 11
        Me.LabelAlignment.Text = "Picture align:"
        '
        'ComboBoxAlignment
        '
        Me.ComboBoxAlignment.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBoxAlignment.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxAlignment.FormattingEnabled = True
        Me.ComboBoxAlignment.Items.AddRange(New Object() {"Top Left", "Top Center", "Top Right", "Left of Text", "Right of Text", "Bottom Left", "Bottom Center", "Bottom Right"})
        Me.ComboBoxAlignment.Location = New System.Drawing.Point(358, 190)
        Me.ComboBoxAlignment.Name = "ComboBoxAlignment"
        Me.ComboBoxAlignment.Size = New System.Drawing.Size(92, 21)
        Me.ComboBoxAlignment.TabIndex = 12
        '
        'ButtonPictureItem21
        '
        Me.ButtonPictureItem21.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonPictureItem21.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonPictureItem21.ColorTable = CType(2, DevComponents.DotNetBar.eButtonColor)
        Me.ButtonPictureItem21.Image = Global.My.Resources.Resources.Image16
        Me.ButtonPictureItem21.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonPictureItem21.Location = New System.Drawing.Point(424, 559)
        Me.ButtonPictureItem21.Name = "ButtonPictureItem21"
        Me.ButtonPictureItem21.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(2)
        Me.ButtonPictureItem21.Size = New System.Drawing.Size(24, 24)
        Me.ButtonPictureItem21.Style = CType(8, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.ButtonPictureItem21.TabIndex = 35
        Me.ButtonPictureItem21.Tag = "20"
        '
        'LabelCategory
        '
        Me.LabelCategory.AutoSize = True
        Me.LabelCategory.Location = New System.Drawing.Point(220, 38)
        Me.LabelCategory.Name = "LabelCategory"
        Me.LabelCategory.Size = New System.Drawing.Size(52, 13)
        Me.LabelCategory.TabIndex = 5
        Me.LabelCategory.Text = "Category:"
        '
        'ButtonPictureItem20
        '
        Me.ButtonPictureItem20.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonPictureItem20.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonPictureItem20.ColorTable = CType(2, DevComponents.DotNetBar.eButtonColor)
        Me.ButtonPictureItem20.Image = Global.My.Resources.Resources.Image16
        Me.ButtonPictureItem20.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonPictureItem20.Location = New System.Drawing.Point(424, 493)
        Me.ButtonPictureItem20.Name = "ButtonPictureItem20"
        Me.ButtonPictureItem20.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(2)
        Me.ButtonPictureItem20.Size = New System.Drawing.Size(24, 24)
        Me.ButtonPictureItem20.Style = CType(8, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.ButtonPictureItem20.TabIndex = 31
        Me.ButtonPictureItem20.Tag = "19"
        '
        'PictureBoxItem26
        '
        Me.PictureBoxItem26.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBoxItem26.BackColor = System.Drawing.Color.White
        Me.PictureBoxItem26.Location = New System.Drawing.Point(358, 863)
        Me.PictureBoxItem26.Name = "PictureBoxItem26"
        Me.PictureBoxItem26.Size = New System.Drawing.Size(60, 50)
        Me.PictureBoxItem26.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxItem26.TabIndex = 235
        Me.PictureBoxItem26.TabStop = False
        Me.PictureBoxItem26.Tag = "25"
        '
        'lblRight25
        '
        Me.lblRight25.AutoSize = True
        Me.lblRight25.Location = New System.Drawing.Point(7, 801)
        Me.lblRight25.Name = "lblRight25"
        Me.lblRight25.Size = New System.Drawing.Size(22, 13)
        Me.lblRight25.TabIndex = 48
        Me.lblRight25.Text = "25."
        '
        'ButtonPictureItem19
        '
        Me.ButtonPictureItem19.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonPictureItem19.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonPictureItem19.ColorTable = CType(2, DevComponents.DotNetBar.eButtonColor)
        Me.ButtonPictureItem19.Image = Global.My.Resources.Resources.Image16
        Me.ButtonPictureItem19.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonPictureItem19.Location = New System.Drawing.Point(424, 424)
        Me.ButtonPictureItem19.Name = "ButtonPictureItem19"
        Me.ButtonPictureItem19.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(2)
        Me.ButtonPictureItem19.Size = New System.Drawing.Size(24, 24)
        Me.ButtonPictureItem19.Style = CType(8, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.ButtonPictureItem19.TabIndex = 27
        Me.ButtonPictureItem19.Tag = "18"
        '
        'lblRight24
        '
        Me.lblRight24.AutoSize = True
        Me.lblRight24.Location = New System.Drawing.Point(7, 735)
        Me.lblRight24.Name = "lblRight24"
        Me.lblRight24.Size = New System.Drawing.Size(22, 13)
        Me.lblRight24.TabIndex = 44
        Me.lblRight24.Text = "24."
        '
        'PictureBoxItem25
        '
        Me.PictureBoxItem25.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBoxItem25.BackColor = System.Drawing.Color.White
        Me.PictureBoxItem25.Location = New System.Drawing.Point(358, 797)
        Me.PictureBoxItem25.Name = "PictureBoxItem25"
        Me.PictureBoxItem25.Size = New System.Drawing.Size(60, 50)
        Me.PictureBoxItem25.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxItem25.TabIndex = 236
        Me.PictureBoxItem25.TabStop = False
        Me.PictureBoxItem25.Tag = "24"
        '
        'lblRight23
        '
        Me.lblRight23.AutoSize = True
        Me.lblRight23.Location = New System.Drawing.Point(7, 669)
        Me.lblRight23.Name = "lblRight23"
        Me.lblRight23.Size = New System.Drawing.Size(22, 13)
        Me.lblRight23.TabIndex = 40
        Me.lblRight23.Text = "23."
        '
        'TextCategory
        '
        Me.TextCategory.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextCategory.ContextMenuDefault = Nothing
        Me.TextCategory.ContextMenuStripDefault = Nothing
        Me.TextCategory.Location = New System.Drawing.Point(222, 55)
        Me.TextCategory.MaxLength = 50
        Me.TextCategory.Multiline = False
        Me.TextCategory.Name = "TextCategory"
        Me.TextCategory.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.TextCategory.ShowCutCopyPasteContextMenu = False
        Me.TextCategory.ShowCutCopyPasteContextMenuStrip = False
        Me.TextCategory.Size = New System.Drawing.Size(224, 22)
        Me.TextCategory.TabIndex = 6
        Me.TextCategory.Text = ""
        Me.TextCategory.UnderlineYOffset = 0
        Me.TextCategory.UseAccurateBaselineOffsetMethod = False
        Me.TextCategory.UseUndoCompatibleTextAccess = False
        '
        'lblRight22
        '
        Me.lblRight22.AutoSize = True
        Me.lblRight22.Location = New System.Drawing.Point(7, 603)
        Me.lblRight22.Name = "lblRight22"
        Me.lblRight22.Size = New System.Drawing.Size(22, 13)
        Me.lblRight22.TabIndex = 36
        Me.lblRight22.Text = "22."
        '
        'PictureBoxItem24
        '
        Me.PictureBoxItem24.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBoxItem24.BackColor = System.Drawing.Color.White
        Me.PictureBoxItem24.Location = New System.Drawing.Point(358, 731)
        Me.PictureBoxItem24.Name = "PictureBoxItem24"
        Me.PictureBoxItem24.Size = New System.Drawing.Size(60, 50)
        Me.PictureBoxItem24.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxItem24.TabIndex = 237
        Me.PictureBoxItem24.TabStop = False
        Me.PictureBoxItem24.Tag = "23"
        '
        'lblMatch26
        '
        Me.lblMatch26.ForeColor = System.Drawing.Color.Red
        Me.lblMatch26.Location = New System.Drawing.Point(34, 866)
        Me.lblMatch26.Name = "lblMatch26"
        Me.lblMatch26.Size = New System.Drawing.Size(24, 17)
        Me.lblMatch26.TabIndex = 53
        Me.lblMatch26.Text = "z"
        Me.lblMatch26.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ButtonPictureItem18
        '
        Me.ButtonPictureItem18.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonPictureItem18.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonPictureItem18.ColorTable = CType(2, DevComponents.DotNetBar.eButtonColor)
        Me.ButtonPictureItem18.Image = Global.My.Resources.Resources.Image16
        Me.ButtonPictureItem18.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonPictureItem18.Location = New System.Drawing.Point(424, 358)
        Me.ButtonPictureItem18.Name = "ButtonPictureItem18"
        Me.ButtonPictureItem18.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(2)
        Me.ButtonPictureItem18.Size = New System.Drawing.Size(24, 24)
        Me.ButtonPictureItem18.Style = CType(8, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.ButtonPictureItem18.TabIndex = 23
        Me.ButtonPictureItem18.Tag = "17"
        '
        'PictureBoxItem23
        '
        Me.PictureBoxItem23.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBoxItem23.BackColor = System.Drawing.Color.White
        Me.PictureBoxItem23.Location = New System.Drawing.Point(358, 665)
        Me.PictureBoxItem23.Name = "PictureBoxItem23"
        Me.PictureBoxItem23.Size = New System.Drawing.Size(60, 50)
        Me.PictureBoxItem23.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxItem23.TabIndex = 238
        Me.PictureBoxItem23.TabStop = False
        Me.PictureBoxItem23.Tag = "22"
        '
        'lblRight26
        '
        Me.lblRight26.AutoSize = True
        Me.lblRight26.Location = New System.Drawing.Point(7, 867)
        Me.lblRight26.Name = "lblRight26"
        Me.lblRight26.Size = New System.Drawing.Size(22, 13)
        Me.lblRight26.TabIndex = 52
        Me.lblRight26.Text = "26."
        '
        'LabelLevel
        '
        Me.LabelLevel.AutoSize = True
        Me.LabelLevel.Location = New System.Drawing.Point(54, 38)
        Me.LabelLevel.Name = "LabelLevel"
        Me.LabelLevel.Size = New System.Drawing.Size(36, 13)
        Me.LabelLevel.TabIndex = 3
        Me.LabelLevel.Text = "Level:"
        '
        'lblMatch22
        '
        Me.lblMatch22.ForeColor = System.Drawing.Color.Red
        Me.lblMatch22.Location = New System.Drawing.Point(34, 602)
        Me.lblMatch22.Name = "lblMatch22"
        Me.lblMatch22.Size = New System.Drawing.Size(24, 17)
        Me.lblMatch22.TabIndex = 37
        Me.lblMatch22.Text = "v"
        Me.lblMatch22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBoxItem22
        '
        Me.PictureBoxItem22.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBoxItem22.BackColor = System.Drawing.Color.White
        Me.PictureBoxItem22.Location = New System.Drawing.Point(358, 599)
        Me.PictureBoxItem22.Name = "PictureBoxItem22"
        Me.PictureBoxItem22.Size = New System.Drawing.Size(60, 50)
        Me.PictureBoxItem22.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxItem22.TabIndex = 239
        Me.PictureBoxItem22.TabStop = False
        Me.PictureBoxItem22.Tag = "21"
        '
        'ButtonPictureItem17
        '
        Me.ButtonPictureItem17.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonPictureItem17.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonPictureItem17.ColorTable = CType(2, DevComponents.DotNetBar.eButtonColor)
        Me.ButtonPictureItem17.Image = Global.My.Resources.Resources.Image16
        Me.ButtonPictureItem17.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonPictureItem17.Location = New System.Drawing.Point(424, 292)
        Me.ButtonPictureItem17.Name = "ButtonPictureItem17"
        Me.ButtonPictureItem17.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(2)
        Me.ButtonPictureItem17.Size = New System.Drawing.Size(24, 24)
        Me.ButtonPictureItem17.Style = CType(8, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.ButtonPictureItem17.TabIndex = 19
        Me.ButtonPictureItem17.Tag = "16"
        '
        'lblMatch23
        '
        Me.lblMatch23.ForeColor = System.Drawing.Color.Red
        Me.lblMatch23.Location = New System.Drawing.Point(34, 668)
        Me.lblMatch23.Name = "lblMatch23"
        Me.lblMatch23.Size = New System.Drawing.Size(24, 17)
        Me.lblMatch23.TabIndex = 41
        Me.lblMatch23.Text = "w"
        Me.lblMatch23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ButtonPictureItem24
        '
        Me.ButtonPictureItem24.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonPictureItem24.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonPictureItem24.ColorTable = CType(2, DevComponents.DotNetBar.eButtonColor)
        Me.ButtonPictureItem24.Image = Global.My.Resources.Resources.Image16
        Me.ButtonPictureItem24.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonPictureItem24.Location = New System.Drawing.Point(424, 756)
        Me.ButtonPictureItem24.Name = "ButtonPictureItem24"
        Me.ButtonPictureItem24.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(2)
        Me.ButtonPictureItem24.Size = New System.Drawing.Size(24, 24)
        Me.ButtonPictureItem24.Style = CType(8, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.ButtonPictureItem24.TabIndex = 47
        Me.ButtonPictureItem24.Tag = "23"
        '
        'TextLevel
        '
        Me.TextLevel.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextLevel.ContextMenuDefault = Nothing
        Me.TextLevel.ContextMenuStripDefault = Nothing
        Me.TextLevel.Location = New System.Drawing.Point(56, 55)
        Me.TextLevel.MaxLength = 20
        Me.TextLevel.Multiline = False
        Me.TextLevel.Name = "TextLevel"
        Me.TextLevel.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.TextLevel.ShowCutCopyPasteContextMenu = False
        Me.TextLevel.ShowCutCopyPasteContextMenuStrip = False
        Me.TextLevel.Size = New System.Drawing.Size(150, 22)
        Me.TextLevel.TabIndex = 4
        Me.TextLevel.Text = ""
        Me.TextLevel.UnderlineYOffset = 0
        Me.TextLevel.UseAccurateBaselineOffsetMethod = False
        Me.TextLevel.UseUndoCompatibleTextAccess = False
        '
        'lblMatch24
        '
        Me.lblMatch24.ForeColor = System.Drawing.Color.Red
        Me.lblMatch24.Location = New System.Drawing.Point(34, 734)
        Me.lblMatch24.Name = "lblMatch24"
        Me.lblMatch24.Size = New System.Drawing.Size(24, 17)
        Me.lblMatch24.TabIndex = 45
        Me.lblMatch24.Text = "x"
        Me.lblMatch24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ButtonPictureItem23
        '
        Me.ButtonPictureItem23.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonPictureItem23.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonPictureItem23.ColorTable = CType(2, DevComponents.DotNetBar.eButtonColor)
        Me.ButtonPictureItem23.Image = Global.My.Resources.Resources.Image16
        Me.ButtonPictureItem23.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonPictureItem23.Location = New System.Drawing.Point(424, 691)
        Me.ButtonPictureItem23.Name = "ButtonPictureItem23"
        Me.ButtonPictureItem23.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(2)
        Me.ButtonPictureItem23.Size = New System.Drawing.Size(24, 24)
        Me.ButtonPictureItem23.Style = CType(8, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.ButtonPictureItem23.TabIndex = 43
        Me.ButtonPictureItem23.Tag = "22"
        '
        'ButtonPictureItem16
        '
        Me.ButtonPictureItem16.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonPictureItem16.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonPictureItem16.ColorTable = CType(2, DevComponents.DotNetBar.eButtonColor)
        Me.ButtonPictureItem16.Image = Global.My.Resources.Resources.Image16
        Me.ButtonPictureItem16.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonPictureItem16.Location = New System.Drawing.Point(424, 229)
        Me.ButtonPictureItem16.Name = "ButtonPictureItem16"
        Me.ButtonPictureItem16.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(2)
        Me.ButtonPictureItem16.Size = New System.Drawing.Size(24, 24)
        Me.ButtonPictureItem16.Style = CType(8, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.ButtonPictureItem16.TabIndex = 15
        Me.ButtonPictureItem16.Tag = "15"
        '
        'lblMatch25
        '
        Me.lblMatch25.ForeColor = System.Drawing.Color.Red
        Me.lblMatch25.Location = New System.Drawing.Point(34, 800)
        Me.lblMatch25.Name = "lblMatch25"
        Me.lblMatch25.Size = New System.Drawing.Size(24, 17)
        Me.lblMatch25.TabIndex = 49
        Me.lblMatch25.Text = "y"
        Me.lblMatch25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ButtonPictureItem22
        '
        Me.ButtonPictureItem22.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonPictureItem22.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonPictureItem22.ColorTable = CType(2, DevComponents.DotNetBar.eButtonColor)
        Me.ButtonPictureItem22.Image = Global.My.Resources.Resources.Image16
        Me.ButtonPictureItem22.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonPictureItem22.Location = New System.Drawing.Point(424, 625)
        Me.ButtonPictureItem22.Name = "ButtonPictureItem22"
        Me.ButtonPictureItem22.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(2)
        Me.ButtonPictureItem22.Size = New System.Drawing.Size(24, 24)
        Me.ButtonPictureItem22.Style = CType(8, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.ButtonPictureItem22.TabIndex = 39
        Me.ButtonPictureItem22.Tag = "21"
        '
        'ButtonPictureQuestion
        '
        Me.ButtonPictureQuestion.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonPictureQuestion.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonPictureQuestion.ColorTable = CType(2, DevComponents.DotNetBar.eButtonColor)
        Me.ButtonPictureQuestion.Image = Global.My.Resources.Resources.Image16
        Me.ButtonPictureQuestion.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonPictureQuestion.Location = New System.Drawing.Point(424, 143)
        Me.ButtonPictureQuestion.Name = "ButtonPictureQuestion"
        Me.ButtonPictureQuestion.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(2)
        Me.ButtonPictureQuestion.Size = New System.Drawing.Size(24, 24)
        Me.ButtonPictureQuestion.Style = CType(8, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.ButtonPictureQuestion.TabIndex = 10
        '
        'ButtonPictureItem25
        '
        Me.ButtonPictureItem25.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonPictureItem25.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonPictureItem25.ColorTable = CType(2, DevComponents.DotNetBar.eButtonColor)
        Me.ButtonPictureItem25.Image = Global.My.Resources.Resources.Image16
        Me.ButtonPictureItem25.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonPictureItem25.Location = New System.Drawing.Point(424, 823)
        Me.ButtonPictureItem25.Name = "ButtonPictureItem25"
        Me.ButtonPictureItem25.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(2)

    End Sub

End Class
End Namespace
