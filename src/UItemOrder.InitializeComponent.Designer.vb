Namespace ZallaLor.ValraVo
Partial Class UItemOrder
    Inherits ZallaLor.ValraVo.UTextItem

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(UItemOrder))
        Me.btnRandomize = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.ButtonShowMore = New System.Windows.Forms.Button
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.TextItem13 = New AYTRichTextBoxPrintControl.RichTextBoxControl
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.TextOrder16 = New AYTRichTextBoxPrintControl.RichTextBoxControl
        Me.Label11 = New System.Windows.Forms.Label
        Me.TextOrder17 = New AYTRichTextBoxPrintControl.RichTextBoxControl
        Me.TextItem14 = New AYTRichTextBoxPrintControl.RichTextBoxControl
        Me.TextOrder18 = New AYTRichTextBoxPrintControl.RichTextBoxControl
        Me.TextItem15 = New AYTRichTextBoxPrintControl.RichTextBoxControl
        Me.TextOrder19 = New AYTRichTextBoxPrintControl.RichTextBoxControl
        Me.PictureBoxItem15 = New System.Windows.Forms.PictureBox
        Me.TextOrder20 = New AYTRichTextBoxPrintControl.RichTextBoxControl
        Me.PictureBoxItem14 = New System.Windows.Forms.PictureBox
        Me.ButtonPictureItem16 = New DevComponents.DotNetBar.ButtonX
        Me.PictureBoxItem13 = New System.Windows.Forms.PictureBox
        Me.ButtonPictureItem17 = New DevComponents.DotNetBar.ButtonX
        Me.ButtonPictureItem15 = New DevComponents.DotNetBar.ButtonX
        Me.ButtonPictureItem18 = New DevComponents.DotNetBar.ButtonX
        Me.ButtonPictureItem14 = New DevComponents.DotNetBar.ButtonX
        Me.ButtonPictureItem19 = New DevComponents.DotNetBar.ButtonX
        Me.ButtonPictureItem13 = New DevComponents.DotNetBar.ButtonX
        Me.ButtonPictureItem20 = New DevComponents.DotNetBar.ButtonX
        Me.TextOrder15 = New AYTRichTextBoxPrintControl.RichTextBoxControl
        Me.PictureBoxItem16 = New System.Windows.Forms.PictureBox
        Me.TextOrder14 = New AYTRichTextBoxPrintControl.RichTextBoxControl
        Me.PictureBoxItem17 = New System.Windows.Forms.PictureBox
        Me.TextOrder13 = New AYTRichTextBoxPrintControl.RichTextBoxControl
        Me.PictureBoxItem18 = New System.Windows.Forms.PictureBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.PictureBoxItem19 = New System.Windows.Forms.PictureBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.PictureBoxItem20 = New System.Windows.Forms.PictureBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.TextItem20 = New AYTRichTextBoxPrintControl.RichTextBoxControl
        Me.Label21 = New System.Windows.Forms.Label
        Me.TextItem19 = New AYTRichTextBoxPrintControl.RichTextBoxControl
        Me.Label17 = New System.Windows.Forms.Label
        Me.TextItem18 = New AYTRichTextBoxPrintControl.RichTextBoxControl
        Me.TextItem16 = New AYTRichTextBoxPrintControl.RichTextBoxControl
        Me.TextItem17 = New AYTRichTextBoxPrintControl.RichTextBoxControl
        Me.LabelItemTitle = New System.Windows.Forms.Label
        Me.LabelTipHiddenText = New System.Windows.Forms.Label
        Me.TextOrder2 = New AYTRichTextBoxPrintControl.RichTextBoxControl
        Me.TextOrder3 = New AYTRichTextBoxPrintControl.RichTextBoxControl
        Me.TextOrder4 = New AYTRichTextBoxPrintControl.RichTextBoxControl
        Me.TextOrder5 = New AYTRichTextBoxPrintControl.RichTextBoxControl
        Me.TextOrder6 = New AYTRichTextBoxPrintControl.RichTextBoxControl
        Me.TextOrder7 = New AYTRichTextBoxPrintControl.RichTextBoxControl
        Me.TextOrder8 = New AYTRichTextBoxPrintControl.RichTextBoxControl
        Me.TextOrder9 = New AYTRichTextBoxPrintControl.RichTextBoxControl
        Me.TextOrder10 = New AYTRichTextBoxPrintControl.RichTextBoxControl
        Me.TextOrder11 = New AYTRichTextBoxPrintControl.RichTextBoxControl
        Me.TextOrder12 = New AYTRichTextBoxPrintControl.RichTextBoxControl
        Me.TextOrder1 = New AYTRichTextBoxPrintControl.RichTextBoxControl
        Me.Label1 = New System.Windows.Forms.Label
        Me.ButtonPictureItem11 = New DevComponents.DotNetBar.ButtonX
        Me.ButtonPictureItem12 = New DevComponents.DotNetBar.ButtonX
        Me.ButtonPictureItem2 = New DevComponents.DotNetBar.ButtonX
        Me.ButtonPictureItem3 = New DevComponents.DotNetBar.ButtonX
        Me.ButtonPictureItem4 = New DevComponents.DotNetBar.ButtonX
        Me.ButtonPictureItem5 = New DevComponents.DotNetBar.ButtonX
        Me.ButtonPictureItem6 = New DevComponents.DotNetBar.ButtonX
        Me.ButtonPictureItem7 = New DevComponents.DotNetBar.ButtonX
        Me.ButtonPictureItem8 = New DevComponents.DotNetBar.ButtonX
        Me.ButtonPictureItem9 = New DevComponents.DotNetBar.ButtonX
        Me.ButtonPictureItem10 = New DevComponents.DotNetBar.ButtonX
        Me.ButtonPictureItem1 = New DevComponents.DotNetBar.ButtonX
        Me.ButtonPictureQuestion = New DevComponents.DotNetBar.ButtonX
        Me.PictureBoxItem2 = New System.Windows.Forms.PictureBox
        Me.PictureBoxItem3 = New System.Windows.Forms.PictureBox
        Me.PictureBoxItem4 = New System.Windows.Forms.PictureBox
        Me.PictureBoxItem5 = New System.Windows.Forms.PictureBox
        Me.PictureBoxItem6 = New System.Windows.Forms.PictureBox
        Me.PictureBoxItem7 = New System.Windows.Forms.PictureBox
        Me.PictureBoxItem8 = New System.Windows.Forms.PictureBox
        Me.PictureBoxItem9 = New System.Windows.Forms.PictureBox
        Me.PictureBoxItem10 = New System.Windows.Forms.PictureBox
        Me.PictureBoxItem11 = New System.Windows.Forms.PictureBox
        Me.PictureBoxItem12 = New System.Windows.Forms.PictureBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.ComboBoxAlignment = New System.Windows.Forms.ComboBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.PictureBoxQuestion = New System.Windows.Forms.PictureBox
        Me.PictureBoxItem1 = New System.Windows.Forms.PictureBox
        Me.TextLevel = New AYTRichTextBoxPrintControl.RichTextBoxControl
        Me.LabelLevel = New System.Windows.Forms.Label
        Me.TextCategory = New AYTRichTextBoxPrintControl.RichTextBoxControl
        Me.LabelCategory = New System.Windows.Forms.Label
        Me.CheckBoxKeepTogether = New System.Windows.Forms.CheckBox
        Me.TextItem12 = New AYTRichTextBoxPrintControl.RichTextBoxControl
        Me.TextItem11 = New AYTRichTextBoxPrintControl.RichTextBoxControl
        Me.TextItem10 = New AYTRichTextBoxPrintControl.RichTextBoxControl
        Me.TextItem9 = New AYTRichTextBoxPrintControl.RichTextBoxControl
        Me.TextItem8 = New AYTRichTextBoxPrintControl.RichTextBoxControl
        Me.TextItem6 = New AYTRichTextBoxPrintControl.RichTextBoxControl
        Me.TextItem7 = New AYTRichTextBoxPrintControl.RichTextBoxControl
        Me.TextItem5 = New AYTRichTextBoxPrintControl.RichTextBoxControl
        Me.TextItem4 = New AYTRichTextBoxPrintControl.RichTextBoxControl
        Me.TextItem3 = New AYTRichTextBoxPrintControl.RichTextBoxControl
        Me.TextItem2 = New AYTRichTextBoxPrintControl.RichTextBoxControl
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.TextItem1 = New AYTRichTextBoxPrintControl.RichTextBoxControl
        Me.TextMarks = New AYTRichTextBoxPrintControl.RichTextBoxControl
        Me.TextQuestion = New AYTRichTextBoxPrintControl.RichTextBoxControl
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.MySuperTooltip1 = New ZallaLor.ValraVo.MySuperTooltip
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.PictureBoxItem15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxItem14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxItem13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxItem16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxItem17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxItem18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxItem19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxItem20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxItem6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxItem7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxItem8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxItem9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxItem10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxItem11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxItem12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxQuestion, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RapidSpell1
        '
        Me.RapidSpell1.AutoCorrectEnabled = False
        Me.RapidSpell1.IgnoreIncorrectSentenceCapitalization = True
        '
        'btnRandomize
        '
        Me.btnRandomize.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRandomize.BackColor = System.Drawing.SystemColors.Control
        Me.btnRandomize.ImageIndex = 6
        Me.btnRandomize.Location = New System.Drawing.Point(263, 235)
        Me.btnRandomize.Name = "btnRandomize"
        Me.btnRandomize.Size = New System.Drawing.Size(79, 23)
        Me.btnRandomize.TabIndex = 16
        Me.btnRandomize.Text = "&Randomize"
        Me.btnRandomize.UseVisualStyleBackColor = True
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
        Me.Panel1.Controls.Add(Me.TextOrder2)
        Me.Panel1.Controls.Add(Me.TextOrder3)
        Me.Panel1.Controls.Add(Me.TextOrder4)
        Me.Panel1.Controls.Add(Me.TextOrder5)
        Me.Panel1.Controls.Add(Me.TextOrder6)
        Me.Panel1.Controls.Add(Me.TextOrder7)
        Me.Panel1.Controls.Add(Me.TextOrder8)
        Me.Panel1.Controls.Add(Me.TextOrder9)
        Me.Panel1.Controls.Add(Me.TextOrder10)
        Me.Panel1.Controls.Add(Me.TextOrder11)
        Me.Panel1.Controls.Add(Me.TextOrder12)
        Me.Panel1.Controls.Add(Me.TextOrder1)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.ButtonPictureItem11)
        Me.Panel1.Controls.Add(Me.ButtonPictureItem12)
        Me.Panel1.Controls.Add(Me.ButtonPictureItem2)
        Me.Panel1.Controls.Add(Me.ButtonPictureItem3)
        Me.Panel1.Controls.Add(Me.ButtonPictureItem4)
        Me.Panel1.Controls.Add(Me.ButtonPictureItem5)
        Me.Panel1.Controls.Add(Me.ButtonPictureItem6)
        Me.Panel1.Controls.Add(Me.ButtonPictureItem7)
        Me.Panel1.Controls.Add(Me.ButtonPictureItem8)
        Me.Panel1.Controls.Add(Me.ButtonPictureItem9)
        Me.Panel1.Controls.Add(Me.ButtonPictureItem10)
        Me.Panel1.Controls.Add(Me.ButtonPictureItem1)
        Me.Panel1.Controls.Add(Me.ButtonPictureQuestion)
        Me.Panel1.Controls.Add(Me.PictureBoxItem2)
        Me.Panel1.Controls.Add(Me.PictureBoxItem3)
        Me.Panel1.Controls.Add(Me.PictureBoxItem4)
        Me.Panel1.Controls.Add(Me.PictureBoxItem5)
        Me.Panel1.Controls.Add(Me.PictureBoxItem6)
        Me.Panel1.Controls.Add(Me.PictureBoxItem7)
        Me.Panel1.Controls.Add(Me.PictureBoxItem8)
        Me.Panel1.Controls.Add(Me.PictureBoxItem9)
        Me.Panel1.Controls.Add(Me.PictureBoxItem10)
        Me.Panel1.Controls.Add(Me.PictureBoxItem11)
        Me.Panel1.Controls.Add(Me.PictureBoxItem12)
        Me.Panel1.Controls.Add(Me.Label16)
        Me.Panel1.Controls.Add(Me.ComboBoxAlignment)
        Me.Panel1.Controls.Add(Me.Label22)
        Me.Panel1.Controls.Add(Me.PictureBoxQuestion)
        Me.Panel1.Controls.Add(Me.PictureBoxItem1)
        Me.Panel1.Controls.Add(Me.TextLevel)
        Me.Panel1.Controls.Add(Me.LabelLevel)
        Me.Panel1.Controls.Add(Me.TextCategory)
        Me.Panel1.Controls.Add(Me.LabelCategory)
        Me.Panel1.Controls.Add(Me.CheckBoxKeepTogether)
        Me.Panel1.Controls.Add(Me.TextItem12)
        Me.Panel1.Controls.Add(Me.TextItem11)
        Me.Panel1.Controls.Add(Me.TextItem10)
        Me.Panel1.Controls.Add(Me.TextItem9)
        Me.Panel1.Controls.Add(Me.TextItem8)
        Me.Panel1.Controls.Add(Me.TextItem6)
        Me.Panel1.Controls.Add(Me.TextItem7)
        Me.Panel1.Controls.Add(Me.TextItem5)
        Me.Panel1.Controls.Add(Me.TextItem4)
        Me.Panel1.Controls.Add(Me.TextItem3)
        Me.Panel1.Controls.Add(Me.TextItem2)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label14)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label15)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.Label19)
        Me.Panel1.Controls.Add(Me.TextItem1)
        Me.Panel1.Controls.Add(Me.TextMarks)
        Me.Panel1.Controls.Add(Me.TextQuestion)
        Me.Panel1.Controls.Add(Me.Label18)
        Me.Panel1.Controls.Add(Me.Label20)
        Me.Panel1.Controls.Add(Me.btnRandomize)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(460, 1640)
        Me.Panel1.TabIndex = 0
        '
        'ButtonShowMore
        '
        Me.ButtonShowMore.Location = New System.Drawing.Point(99, 1054)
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
        Me.Panel2.Controls.Add(Me.TextItem13)
        Me.Panel2.Controls.Add(Me.Label13)
        Me.Panel2.Controls.Add(Me.Label12)
        Me.Panel2.Controls.Add(Me.TextOrder16)
        Me.Panel2.Controls.Add(Me.Label11)
        Me.Panel2.Controls.Add(Me.TextOrder17)
        Me.Panel2.Controls.Add(Me.TextItem14)
        Me.Panel2.Controls.Add(Me.TextOrder18)
        Me.Panel2.Controls.Add(Me.TextItem15)
        Me.Panel2.Controls.Add(Me.TextOrder19)
        Me.Panel2.Controls.Add(Me.PictureBoxItem15)
        Me.Panel2.Controls.Add(Me.TextOrder20)
        Me.Panel2.Controls.Add(Me.PictureBoxItem14)
        Me.Panel2.Controls.Add(Me.ButtonPictureItem16)
        Me.Panel2.Controls.Add(Me.PictureBoxItem13)
        Me.Panel2.Controls.Add(Me.ButtonPictureItem17)
        Me.Panel2.Controls.Add(Me.ButtonPictureItem15)
        Me.Panel2.Controls.Add(Me.ButtonPictureItem18)
        Me.Panel2.Controls.Add(Me.ButtonPictureItem14)
        Me.Panel2.Controls.Add(Me.ButtonPictureItem19)
        Me.Panel2.Controls.Add(Me.ButtonPictureItem13)
        Me.Panel2.Controls.Add(Me.ButtonPictureItem20)
        Me.Panel2.Controls.Add(Me.TextOrder15)
        Me.Panel2.Controls.Add(Me.PictureBoxItem16)
        Me.Panel2.Controls.Add(Me.TextOrder14)
        Me.Panel2.Controls.Add(Me.PictureBoxItem17)
        Me.Panel2.Controls.Add(Me.TextOrder13)
        Me.Panel2.Controls.Add(Me.PictureBoxItem18)
        Me.Panel2.Controls.Add(Me.Label25)
        Me.Panel2.Controls.Add(Me.PictureBoxItem19)
        Me.Panel2.Controls.Add(Me.Label24)
        Me.Panel2.Controls.Add(Me.PictureBoxItem20)
        Me.Panel2.Controls.Add(Me.Label23)
        Me.Panel2.Controls.Add(Me.TextItem20)
        Me.Panel2.Controls.Add(Me.Label21)
        Me.Panel2.Controls.Add(Me.TextItem19)
        Me.Panel2.Controls.Add(Me.Label17)
        Me.Panel2.Controls.Add(Me.TextItem18)
        Me.Panel2.Controls.Add(Me.TextItem16)
        Me.Panel2.Controls.Add(Me.TextItem17)
        Me.Panel2.Location = New System.Drawing.Point(0, 1081)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(460, 532)
        Me.Panel2.TabIndex = 66
        Me.Panel2.Visible = False
        '
        'TextItem13
        '
        Me.TextItem13.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextItem13.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextItem13.ContextMenuDefault = Nothing
        Me.TextItem13.ContextMenuStripDefault = Nothing
        Me.TextItem13.Location = New System.Drawing.Point(99, 7)
        Me.TextItem13.MaxLength = 500
        Me.TextItem13.Name = "TextItem13"
        Me.TextItem13.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextItem13.ShowCutCopyPasteContextMenu = False
        Me.TextItem13.ShowCutCopyPasteContextMenuStrip = False
        Me.TextItem13.Size = New System.Drawing.Size(242, 50)
        Me.TextItem13.TabIndex = 2
        Me.TextItem13.Text = ""
        Me.TextItem13.UnderlineYOffset = 0
        Me.TextItem13.UseAccurateBaselineOffsetMethod = False
        Me.TextItem13.UseUndoCompatibleTextAccess = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(12, 6)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(18, 13)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "m."
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(13, 72)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(16, 13)
        Me.Label12.TabIndex = 4
        Me.Label12.Text = "n."
        '
        'TextOrder16
        '
        Me.TextOrder16.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextOrder16.ContextMenuDefault = Nothing
        Me.TextOrder16.ContextMenuStripDefault = Nothing
        Me.TextOrder16.ForeColor = System.Drawing.Color.Red
        Me.TextOrder16.Location = New System.Drawing.Point(35, 205)
        Me.TextOrder16.MaxLength = 6
        Me.TextOrder16.Multiline = False
        Me.TextOrder16.Name = "TextOrder16"
        Me.TextOrder16.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.TextOrder16.ShowCutCopyPasteContextMenu = False
        Me.TextOrder16.ShowCutCopyPasteContextMenuStrip = False
        Me.TextOrder16.Size = New System.Drawing.Size(48, 22)
        Me.TextOrder16.TabIndex = 13
        Me.TextOrder16.Tag = "16"
        Me.TextOrder16.Text = "16"
        Me.TextOrder16.UnderlineYOffset = 0
        Me.TextOrder16.UseAccurateBaselineOffsetMethod = False
        Me.TextOrder16.UseUndoCompatibleTextAccess = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(13, 138)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(16, 13)
        Me.Label11.TabIndex = 8
        Me.Label11.Text = "o."
        '
        'TextOrder17
        '
        Me.TextOrder17.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextOrder17.ContextMenuDefault = Nothing
        Me.TextOrder17.ContextMenuStripDefault = Nothing
        Me.TextOrder17.ForeColor = System.Drawing.Color.Red
        Me.TextOrder17.Location = New System.Drawing.Point(35, 271)
        Me.TextOrder17.MaxLength = 6
        Me.TextOrder17.Multiline = False
        Me.TextOrder17.Name = "TextOrder17"
        Me.TextOrder17.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.TextOrder17.ShowCutCopyPasteContextMenu = False
        Me.TextOrder17.ShowCutCopyPasteContextMenuStrip = False
        Me.TextOrder17.Size = New System.Drawing.Size(48, 22)
        Me.TextOrder17.TabIndex = 17
        Me.TextOrder17.Tag = "17"
        Me.TextOrder17.Text = "17"
        Me.TextOrder17.UnderlineYOffset = 0
        Me.TextOrder17.UseAccurateBaselineOffsetMethod = False
        Me.TextOrder17.UseUndoCompatibleTextAccess = False
        '
        'TextItem14
        '
        Me.TextItem14.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextItem14.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextItem14.ContextMenuDefault = Nothing
        Me.TextItem14.ContextMenuStripDefault = Nothing
        Me.TextItem14.Location = New System.Drawing.Point(99, 73)
        Me.TextItem14.MaxLength = 500
        Me.TextItem14.Name = "TextItem14"
        Me.TextItem14.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextItem14.ShowCutCopyPasteContextMenu = False
        Me.TextItem14.ShowCutCopyPasteContextMenuStrip = False
        Me.TextItem14.Size = New System.Drawing.Size(242, 50)
        Me.TextItem14.TabIndex = 6
        Me.TextItem14.Text = ""
        Me.TextItem14.UnderlineYOffset = 0
        Me.TextItem14.UseAccurateBaselineOffsetMethod = False
        Me.TextItem14.UseUndoCompatibleTextAccess = False
        '
        'TextOrder18
        '
        Me.TextOrder18.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextOrder18.ContextMenuDefault = Nothing
        Me.TextOrder18.ContextMenuStripDefault = Nothing
        Me.TextOrder18.ForeColor = System.Drawing.Color.Red
        Me.TextOrder18.Location = New System.Drawing.Point(35, 337)
        Me.TextOrder18.MaxLength = 6
        Me.TextOrder18.Multiline = False
        Me.TextOrder18.Name = "TextOrder18"
        Me.TextOrder18.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.TextOrder18.ShowCutCopyPasteContextMenu = False
        Me.TextOrder18.ShowCutCopyPasteContextMenuStrip = False
        Me.TextOrder18.Size = New System.Drawing.Size(48, 22)
        Me.TextOrder18.TabIndex = 21
        Me.TextOrder18.Tag = "18"
        Me.TextOrder18.Text = "18"
        Me.TextOrder18.UnderlineYOffset = 0
        Me.TextOrder18.UseAccurateBaselineOffsetMethod = False
        Me.TextOrder18.UseUndoCompatibleTextAccess = False
        '
        'TextItem15
        '
        Me.TextItem15.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextItem15.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextItem15.ContextMenuDefault = Nothing
        Me.TextItem15.ContextMenuStripDefault = Nothing
        Me.TextItem15.Location = New System.Drawing.Point(99, 139)
        Me.TextItem15.MaxLength = 500
        Me.TextItem15.Name = "TextItem15"
        Me.TextItem15.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextItem15.ShowCutCopyPasteContextMenu = False
        Me.TextItem15.ShowCutCopyPasteContextMenuStrip = False
        Me.TextItem15.Size = New System.Drawing.Size(242, 50)
        Me.TextItem15.TabIndex = 10
        Me.TextItem15.Text = ""
        Me.TextItem15.UnderlineYOffset = 0
        Me.TextItem15.UseAccurateBaselineOffsetMethod = False
        Me.TextItem15.UseUndoCompatibleTextAccess = False
        '
        'TextOrder19
        '
        Me.TextOrder19.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextOrder19.ContextMenuDefault = Nothing
        Me.TextOrder19.ContextMenuStripDefault = Nothing
        Me.TextOrder19.ForeColor = System.Drawing.Color.Red
        Me.TextOrder19.Location = New System.Drawing.Point(35, 403)
        Me.TextOrder19.MaxLength = 6
        Me.TextOrder19.Multiline = False
        Me.TextOrder19.Name = "TextOrder19"
        Me.TextOrder19.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.TextOrder19.ShowCutCopyPasteContextMenu = False
        Me.TextOrder19.ShowCutCopyPasteContextMenuStrip = False
        Me.TextOrder19.Size = New System.Drawing.Size(48, 22)
        Me.TextOrder19.TabIndex = 25
        Me.TextOrder19.Tag = "19"
        Me.TextOrder19.Text = "19"
        Me.TextOrder19.UnderlineYOffset = 0
        Me.TextOrder19.UseAccurateBaselineOffsetMethod = False
        Me.TextOrder19.UseUndoCompatibleTextAccess = False
        '
        'PictureBoxItem15
        '
        Me.PictureBoxItem15.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBoxItem15.BackColor = System.Drawing.Color.White
        Me.PictureBoxItem15.Location = New System.Drawing.Point(358, 139)
        Me.PictureBoxItem15.Name = "PictureBoxItem15"
        Me.PictureBoxItem15.Size = New System.Drawing.Size(60, 50)
        Me.PictureBoxItem15.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxItem15.TabIndex = 238
        Me.PictureBoxItem15.TabStop = False
        Me.PictureBoxItem15.Tag = "14"
        '
        'TextOrder20
        '
        Me.TextOrder20.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextOrder20.ContextMenuDefault = Nothing
        Me.TextOrder20.ContextMenuStripDefault = Nothing
        Me.TextOrder20.ForeColor = System.Drawing.Color.Red
        Me.TextOrder20.Location = New System.Drawing.Point(35, 469)
        Me.TextOrder20.MaxLength = 6
        Me.TextOrder20.Multiline = False
        Me.TextOrder20.Name = "TextOrder20"
        Me.TextOrder20.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.TextOrder20.ShowCutCopyPasteContextMenu = False
        Me.TextOrder20.ShowCutCopyPasteContextMenuStrip = False
        Me.TextOrder20.Size = New System.Drawing.Size(48, 22)
        Me.TextOrder20.TabIndex = 29
        Me.TextOrder20.Tag = "20"
        Me.TextOrder20.Text = "20"
        Me.TextOrder20.UnderlineYOffset = 0
        Me.TextOrder20.UseAccurateBaselineOffsetMethod = False
        Me.TextOrder20.UseUndoCompatibleTextAccess = False
        '
        'PictureBoxItem14
        '
        Me.PictureBoxItem14.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBoxItem14.BackColor = System.Drawing.Color.White
        Me.PictureBoxItem14.Location = New System.Drawing.Point(358, 73)
        Me.PictureBoxItem14.Name = "PictureBoxItem14"
        Me.PictureBoxItem14.Size = New System.Drawing.Size(60, 50)
        Me.PictureBoxItem14.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxItem14.TabIndex = 239
        Me.PictureBoxItem14.TabStop = False
        Me.PictureBoxItem14.Tag = "13"
        '
        'ButtonPictureItem16
        '
        Me.ButtonPictureItem16.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonPictureItem16.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonPictureItem16.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.ButtonPictureItem16.Image = My.Resources.Resources.Image16
        Me.ButtonPictureItem16.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonPictureItem16.Location = New System.Drawing.Point(424, 232)
        Me.ButtonPictureItem16.Name = "ButtonPictureItem16"
        Me.ButtonPictureItem16.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(2)
        Me.ButtonPictureItem16.Size = New System.Drawing.Size(24, 24)
        Me.ButtonPictureItem16.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ButtonPictureItem16.TabIndex = 15
        Me.ButtonPictureItem16.Tag = "15"
        '
        'PictureBoxItem13
        '
        Me.PictureBoxItem13.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBoxItem13.BackColor = System.Drawing.Color.White
        Me.PictureBoxItem13.Location = New System.Drawing.Point(358, 7)
        Me.PictureBoxItem13.Name = "PictureBoxItem13"
        Me.PictureBoxItem13.Size = New System.Drawing.Size(60, 50)
        Me.PictureBoxItem13.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxItem13.TabIndex = 240
        Me.PictureBoxItem13.TabStop = False
        Me.PictureBoxItem13.Tag = "12"
        '
        'ButtonPictureItem17
        '
        Me.ButtonPictureItem17.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonPictureItem17.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonPictureItem17.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.ButtonPictureItem17.Image = My.Resources.Resources.Image16
        Me.ButtonPictureItem17.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonPictureItem17.Location = New System.Drawing.Point(424, 298)
        Me.ButtonPictureItem17.Name = "ButtonPictureItem17"
        Me.ButtonPictureItem17.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(2)
        Me.ButtonPictureItem17.Size = New System.Drawing.Size(24, 24)
        Me.ButtonPictureItem17.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ButtonPictureItem17.TabIndex = 19
        Me.ButtonPictureItem17.Tag = "16"
        '
        'ButtonPictureItem15
        '
        Me.ButtonPictureItem15.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonPictureItem15.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonPictureItem15.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.ButtonPictureItem15.Image = My.Resources.Resources.Image16
        Me.ButtonPictureItem15.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonPictureItem15.Location = New System.Drawing.Point(424, 165)
        Me.ButtonPictureItem15.Name = "ButtonPictureItem15"
        Me.ButtonPictureItem15.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(2)
        Me.ButtonPictureItem15.Size = New System.Drawing.Size(24, 24)
        Me.ButtonPictureItem15.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ButtonPictureItem15.TabIndex = 11
        Me.ButtonPictureItem15.Tag = "14"
        '
        'ButtonPictureItem18
        '
        Me.ButtonPictureItem18.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonPictureItem18.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonPictureItem18.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.ButtonPictureItem18.Image = My.Resources.Resources.Image16
        Me.ButtonPictureItem18.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonPictureItem18.Location = New System.Drawing.Point(424, 364)
        Me.ButtonPictureItem18.Name = "ButtonPictureItem18"
        Me.ButtonPictureItem18.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(2)
        Me.ButtonPictureItem18.Size = New System.Drawing.Size(24, 24)
        Me.ButtonPictureItem18.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ButtonPictureItem18.TabIndex = 23
        Me.ButtonPictureItem18.Tag = "17"
        '
        'ButtonPictureItem14
        '
        Me.ButtonPictureItem14.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonPictureItem14.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonPictureItem14.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.ButtonPictureItem14.Image = My.Resources.Resources.Image16
        Me.ButtonPictureItem14.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonPictureItem14.Location = New System.Drawing.Point(424, 100)
        Me.ButtonPictureItem14.Name = "ButtonPictureItem14"
        Me.ButtonPictureItem14.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(2)
        Me.ButtonPictureItem14.Size = New System.Drawing.Size(24, 24)
        Me.ButtonPictureItem14.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ButtonPictureItem14.TabIndex = 7
        Me.ButtonPictureItem14.Tag = "13"
        '
        'ButtonPictureItem19
        '
        Me.ButtonPictureItem19.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonPictureItem19.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonPictureItem19.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.ButtonPictureItem19.Image = My.Resources.Resources.Image16
        Me.ButtonPictureItem19.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonPictureItem19.Location = New System.Drawing.Point(424, 430)
        Me.ButtonPictureItem19.Name = "ButtonPictureItem19"
        Me.ButtonPictureItem19.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(2)
        Me.ButtonPictureItem19.Size = New System.Drawing.Size(24, 24)
        Me.ButtonPictureItem19.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ButtonPictureItem19.TabIndex = 27
        Me.ButtonPictureItem19.Tag = "18"
        '
        'ButtonPictureItem13
        '
        Me.ButtonPictureItem13.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonPictureItem13.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonPictureItem13.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.ButtonPictureItem13.Image = My.Resources.Resources.Image16
        Me.ButtonPictureItem13.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonPictureItem13.Location = New System.Drawing.Point(424, 34)
        Me.ButtonPictureItem13.Name = "ButtonPictureItem13"
        Me.ButtonPictureItem13.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(2)
        Me.ButtonPictureItem13.Size = New System.Drawing.Size(24, 24)
        Me.ButtonPictureItem13.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ButtonPictureItem13.TabIndex = 3
        Me.ButtonPictureItem13.Tag = "12"
        '
        'ButtonPictureItem20
        '
        Me.ButtonPictureItem20.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonPictureItem20.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonPictureItem20.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.ButtonPictureItem20.Image = My.Resources.Resources.Image16
        Me.ButtonPictureItem20.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonPictureItem20.Location = New System.Drawing.Point(424, 495)
        Me.ButtonPictureItem20.Name = "ButtonPictureItem20"
        Me.ButtonPictureItem20.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(2)
        Me.ButtonPictureItem20.Size = New System.Drawing.Size(24, 24)
        Me.ButtonPictureItem20.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ButtonPictureItem20.TabIndex = 31
        Me.ButtonPictureItem20.Tag = "19"
        '
        'TextOrder15
        '
        Me.TextOrder15.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextOrder15.ContextMenuDefault = Nothing
        Me.TextOrder15.ContextMenuStripDefault = Nothing
        Me.TextOrder15.ForeColor = System.Drawing.Color.Red
        Me.TextOrder15.Location = New System.Drawing.Point(35, 139)
        Me.TextOrder15.MaxLength = 6
        Me.TextOrder15.Multiline = False
        Me.TextOrder15.Name = "TextOrder15"
        Me.TextOrder15.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.TextOrder15.ShowCutCopyPasteContextMenu = False
        Me.TextOrder15.ShowCutCopyPasteContextMenuStrip = False
        Me.TextOrder15.Size = New System.Drawing.Size(48, 22)
        Me.TextOrder15.TabIndex = 9
        Me.TextOrder15.Tag = "15"
        Me.TextOrder15.Text = "15"
        Me.TextOrder15.UnderlineYOffset = 0
        Me.TextOrder15.UseAccurateBaselineOffsetMethod = False
        Me.TextOrder15.UseUndoCompatibleTextAccess = False
        '
        'PictureBoxItem16
        '
        Me.PictureBoxItem16.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBoxItem16.BackColor = System.Drawing.Color.White
        Me.PictureBoxItem16.Location = New System.Drawing.Point(358, 205)
        Me.PictureBoxItem16.Name = "PictureBoxItem16"
        Me.PictureBoxItem16.Size = New System.Drawing.Size(60, 50)
        Me.PictureBoxItem16.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxItem16.TabIndex = 276
        Me.PictureBoxItem16.TabStop = False
        Me.PictureBoxItem16.Tag = "15"
        '
        'TextOrder14
        '
        Me.TextOrder14.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextOrder14.ContextMenuDefault = Nothing
        Me.TextOrder14.ContextMenuStripDefault = Nothing
        Me.TextOrder14.ForeColor = System.Drawing.Color.Red
        Me.TextOrder14.Location = New System.Drawing.Point(35, 73)
        Me.TextOrder14.MaxLength = 6
        Me.TextOrder14.Multiline = False
        Me.TextOrder14.Name = "TextOrder14"
        Me.TextOrder14.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.TextOrder14.ShowCutCopyPasteContextMenu = False
        Me.TextOrder14.ShowCutCopyPasteContextMenuStrip = False
        Me.TextOrder14.Size = New System.Drawing.Size(48, 22)
        Me.TextOrder14.TabIndex = 5
        Me.TextOrder14.Tag = "14"
        Me.TextOrder14.Text = "14"
        Me.TextOrder14.UnderlineYOffset = 0
        Me.TextOrder14.UseAccurateBaselineOffsetMethod = False
        Me.TextOrder14.UseUndoCompatibleTextAccess = False
        '
        'PictureBoxItem17
        '
        Me.PictureBoxItem17.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBoxItem17.BackColor = System.Drawing.Color.White
        Me.PictureBoxItem17.Location = New System.Drawing.Point(358, 271)
        Me.PictureBoxItem17.Name = "PictureBoxItem17"
        Me.PictureBoxItem17.Size = New System.Drawing.Size(60, 50)
        Me.PictureBoxItem17.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxItem17.TabIndex = 275
        Me.PictureBoxItem17.TabStop = False
        Me.PictureBoxItem17.Tag = "16"
        '
        'TextOrder13
        '
        Me.TextOrder13.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextOrder13.ContextMenuDefault = Nothing
        Me.TextOrder13.ContextMenuStripDefault = Nothing
        Me.TextOrder13.ForeColor = System.Drawing.Color.Red
        Me.TextOrder13.Location = New System.Drawing.Point(35, 7)
        Me.TextOrder13.MaxLength = 6
        Me.TextOrder13.Multiline = False
        Me.TextOrder13.Name = "TextOrder13"
        Me.TextOrder13.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.TextOrder13.ShowCutCopyPasteContextMenu = False
        Me.TextOrder13.ShowCutCopyPasteContextMenuStrip = False
        Me.TextOrder13.Size = New System.Drawing.Size(48, 22)
        Me.TextOrder13.TabIndex = 1
        Me.TextOrder13.Tag = "13"
        Me.TextOrder13.Text = "13"
        Me.TextOrder13.UnderlineYOffset = 0
        Me.TextOrder13.UseAccurateBaselineOffsetMethod = False
        Me.TextOrder13.UseUndoCompatibleTextAccess = False
        '
        'PictureBoxItem18
        '
        Me.PictureBoxItem18.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBoxItem18.BackColor = System.Drawing.Color.White
        Me.PictureBoxItem18.Location = New System.Drawing.Point(358, 337)
        Me.PictureBoxItem18.Name = "PictureBoxItem18"
        Me.PictureBoxItem18.Size = New System.Drawing.Size(60, 50)
        Me.PictureBoxItem18.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxItem18.TabIndex = 274
        Me.PictureBoxItem18.TabStop = False
        Me.PictureBoxItem18.Tag = "17"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(13, 204)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(16, 13)
        Me.Label25.TabIndex = 12
        Me.Label25.Text = "p."
        '
        'PictureBoxItem19
        '
        Me.PictureBoxItem19.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBoxItem19.BackColor = System.Drawing.Color.White
        Me.PictureBoxItem19.Location = New System.Drawing.Point(358, 403)
        Me.PictureBoxItem19.Name = "PictureBoxItem19"
        Me.PictureBoxItem19.Size = New System.Drawing.Size(60, 50)
        Me.PictureBoxItem19.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxItem19.TabIndex = 273
        Me.PictureBoxItem19.TabStop = False
        Me.PictureBoxItem19.Tag = "18"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(15, 336)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(13, 13)
        Me.Label24.TabIndex = 20
        Me.Label24.Text = "r."
        '
        'PictureBoxItem20
        '
        Me.PictureBoxItem20.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBoxItem20.BackColor = System.Drawing.Color.White
        Me.PictureBoxItem20.Location = New System.Drawing.Point(358, 469)
        Me.PictureBoxItem20.Name = "PictureBoxItem20"
        Me.PictureBoxItem20.Size = New System.Drawing.Size(60, 50)
        Me.PictureBoxItem20.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxItem20.TabIndex = 272
        Me.PictureBoxItem20.TabStop = False
        Me.PictureBoxItem20.Tag = "19"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(14, 402)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(15, 13)
        Me.Label23.TabIndex = 24
        Me.Label23.Text = "s."
        '
        'TextItem20
        '
        Me.TextItem20.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextItem20.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextItem20.ContextMenuDefault = Nothing
        Me.TextItem20.ContextMenuStripDefault = Nothing
        Me.TextItem20.Location = New System.Drawing.Point(99, 469)
        Me.TextItem20.MaxLength = 500
        Me.TextItem20.Name = "TextItem20"
        Me.TextItem20.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextItem20.ShowCutCopyPasteContextMenu = False
        Me.TextItem20.ShowCutCopyPasteContextMenuStrip = False
        Me.TextItem20.Size = New System.Drawing.Size(242, 50)
        Me.TextItem20.TabIndex = 30
        Me.TextItem20.Text = ""
        Me.TextItem20.UnderlineYOffset = 0
        Me.TextItem20.UseAccurateBaselineOffsetMethod = False
        Me.TextItem20.UseUndoCompatibleTextAccess = False
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(13, 270)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(16, 13)
        Me.Label21.TabIndex = 16
        Me.Label21.Text = "q."
        '
        'TextItem19
        '
        Me.TextItem19.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextItem19.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextItem19.ContextMenuDefault = Nothing
        Me.TextItem19.ContextMenuStripDefault = Nothing
        Me.TextItem19.Location = New System.Drawing.Point(99, 403)
        Me.TextItem19.MaxLength = 500
        Me.TextItem19.Name = "TextItem19"
        Me.TextItem19.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextItem19.ShowCutCopyPasteContextMenu = False
        Me.TextItem19.ShowCutCopyPasteContextMenuStrip = False
        Me.TextItem19.Size = New System.Drawing.Size(242, 50)
        Me.TextItem19.TabIndex = 26
        Me.TextItem19.Text = ""
        Me.TextItem19.UnderlineYOffset = 0
        Me.TextItem19.UseAccurateBaselineOffsetMethod = False
        Me.TextItem19.UseUndoCompatibleTextAccess = False
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(15, 468)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(13, 13)
        Me.Label17.TabIndex = 28
        Me.Label17.Text = "t."
        '
        'TextItem18
        '
        Me.TextItem18.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextItem18.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextItem18.ContextMenuDefault = Nothing
        Me.TextItem18.ContextMenuStripDefault = Nothing
        Me.TextItem18.Location = New System.Drawing.Point(99, 337)
        Me.TextItem18.MaxLength = 500
        Me.TextItem18.Name = "TextItem18"
        Me.TextItem18.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextItem18.ShowCutCopyPasteContextMenu = False
        Me.TextItem18.ShowCutCopyPasteContextMenuStrip = False
        Me.TextItem18.Size = New System.Drawing.Size(242, 50)
        Me.TextItem18.TabIndex = 22
        Me.TextItem18.Text = ""
        Me.TextItem18.UnderlineYOffset = 0
        Me.TextItem18.UseAccurateBaselineOffsetMethod = False
        Me.TextItem18.UseUndoCompatibleTextAccess = False
        '
        'TextItem16
        '
        Me.TextItem16.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextItem16.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextItem16.ContextMenuDefault = Nothing
        Me.TextItem16.ContextMenuStripDefault = Nothing
        Me.TextItem16.Location = New System.Drawing.Point(99, 205)
        Me.TextItem16.MaxLength = 500
        Me.TextItem16.Name = "TextItem16"
        Me.TextItem16.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextItem16.ShowCutCopyPasteContextMenu = False
        Me.TextItem16.ShowCutCopyPasteContextMenuStrip = False
        Me.TextItem16.Size = New System.Drawing.Size(242, 50)
        Me.TextItem16.TabIndex = 14
        Me.TextItem16.Text = ""
        Me.TextItem16.UnderlineYOffset = 0
        Me.TextItem16.UseAccurateBaselineOffsetMethod = False
        Me.TextItem16.UseUndoCompatibleTextAccess = False
        '
        'TextItem17
        '
        Me.TextItem17.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextItem17.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextItem17.ContextMenuDefault = Nothing
        Me.TextItem17.ContextMenuStripDefault = Nothing
        Me.TextItem17.Location = New System.Drawing.Point(99, 271)
        Me.TextItem17.MaxLength = 500
        Me.TextItem17.Name = "TextItem17"
        Me.TextItem17.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextItem17.ShowCutCopyPasteContextMenu = False
        Me.TextItem17.ShowCutCopyPasteContextMenuStrip = False
        Me.TextItem17.Size = New System.Drawing.Size(242, 50)
        Me.TextItem17.TabIndex = 18
        Me.TextItem17.Text = ""
        Me.TextItem17.UnderlineYOffset = 0
        Me.TextItem17.UseAccurateBaselineOffsetMethod = False
        Me.TextItem17.UseUndoCompatibleTextAccess = False
        '
        'LabelItemTitle
        '
        Me.LabelItemTitle.AutoSize = True
        Me.LabelItemTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelItemTitle.Location = New System.Drawing.Point(4, 4)
        Me.LabelItemTitle.Name = "LabelItemTitle"
        Me.LabelItemTitle.Size = New System.Drawing.Size(66, 25)
        Me.LabelItemTitle.TabIndex = 0
        Me.LabelItemTitle.Text = "Order"
        '
        'LabelTipHiddenText
        '
        Me.LabelTipHiddenText.AutoSize = True
        Me.LabelTipHiddenText.BackColor = System.Drawing.Color.Transparent
        Me.LabelTipHiddenText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelTipHiddenText.ForeColor = System.Drawing.Color.RoyalBlue
        Me.LabelTipHiddenText.Location = New System.Drawing.Point(7, 215)
        Me.LabelTipHiddenText.Name = "LabelTipHiddenText"
        Me.LabelTipHiddenText.Size = New System.Drawing.Size(102, 13)
        Me.MySuperTooltip1.SetSuperTooltip(Me.LabelTipHiddenText, New DevComponents.DotNetBar.SuperTooltipInfo("Hidden Text", "<a href=""Header"">Click here </a>for more help.", "To hide text on test document and show on answer key, wrap the text in double curl" & _
                "y braces." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Example: {{text}}", Nothing, CType(resources.GetObject("LabelTipHiddenText.SuperTooltip"), System.Drawing.Image), DevComponents.DotNetBar.eTooltipColor.Office2007, True, False, New System.Drawing.Size(0, 0)))
        Me.LabelTipHiddenText.TabIndex = 13
        Me.LabelTipHiddenText.Text = "Tip: Hidden Text"
        Me.LabelTipHiddenText.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextOrder2
        '
        Me.TextOrder2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextOrder2.ContextMenuDefault = Nothing
        Me.TextOrder2.ContextMenuStripDefault = Nothing
        Me.TextOrder2.ForeColor = System.Drawing.Color.Red
        Me.TextOrder2.Location = New System.Drawing.Point(35, 331)
        Me.TextOrder2.MaxLength = 6
        Me.TextOrder2.Multiline = False
        Me.TextOrder2.Name = "TextOrder2"
        Me.TextOrder2.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.TextOrder2.ShowCutCopyPasteContextMenu = False
        Me.TextOrder2.ShowCutCopyPasteContextMenuStrip = False
        Me.TextOrder2.Size = New System.Drawing.Size(48, 22)
        Me.TextOrder2.TabIndex = 22
        Me.TextOrder2.Tag = "2"
        Me.TextOrder2.Text = "2"
        Me.TextOrder2.UnderlineYOffset = 0
        Me.TextOrder2.UseAccurateBaselineOffsetMethod = False
        Me.TextOrder2.UseUndoCompatibleTextAccess = False
        '
        'TextOrder3
        '
        Me.TextOrder3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextOrder3.ContextMenuDefault = Nothing
        Me.TextOrder3.ContextMenuStripDefault = Nothing
        Me.TextOrder3.ForeColor = System.Drawing.Color.Red
        Me.TextOrder3.Location = New System.Drawing.Point(35, 397)
        Me.TextOrder3.MaxLength = 6
        Me.TextOrder3.Multiline = False
        Me.TextOrder3.Name = "TextOrder3"
        Me.TextOrder3.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.TextOrder3.ShowCutCopyPasteContextMenu = False
        Me.TextOrder3.ShowCutCopyPasteContextMenuStrip = False
        Me.TextOrder3.Size = New System.Drawing.Size(48, 22)
        Me.TextOrder3.TabIndex = 26
        Me.TextOrder3.Tag = "3"
        Me.TextOrder3.Text = "3"
        Me.TextOrder3.UnderlineYOffset = 0
        Me.TextOrder3.UseAccurateBaselineOffsetMethod = False
        Me.TextOrder3.UseUndoCompatibleTextAccess = False
        '
        'TextOrder4
        '
        Me.TextOrder4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextOrder4.ContextMenuDefault = Nothing
        Me.TextOrder4.ContextMenuStripDefault = Nothing
        Me.TextOrder4.ForeColor = System.Drawing.Color.Red
        Me.TextOrder4.Location = New System.Drawing.Point(35, 463)
        Me.TextOrder4.MaxLength = 6
        Me.TextOrder4.Multiline = False
        Me.TextOrder4.Name = "TextOrder4"
        Me.TextOrder4.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.TextOrder4.ShowCutCopyPasteContextMenu = False
        Me.TextOrder4.ShowCutCopyPasteContextMenuStrip = False
        Me.TextOrder4.Size = New System.Drawing.Size(48, 22)
        Me.TextOrder4.TabIndex = 30
        Me.TextOrder4.Tag = "4"
        Me.TextOrder4.Text = "4"
        Me.TextOrder4.UnderlineYOffset = 0
        Me.TextOrder4.UseAccurateBaselineOffsetMethod = False
        Me.TextOrder4.UseUndoCompatibleTextAccess = False
        '
        'TextOrder5
        '
        Me.TextOrder5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextOrder5.ContextMenuDefault = Nothing
        Me.TextOrder5.ContextMenuStripDefault = Nothing
        Me.TextOrder5.ForeColor = System.Drawing.Color.Red
        Me.TextOrder5.Location = New System.Drawing.Point(35, 529)
        Me.TextOrder5.MaxLength = 6
        Me.TextOrder5.Multiline = False
        Me.TextOrder5.Name = "TextOrder5"
        Me.TextOrder5.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.TextOrder5.ShowCutCopyPasteContextMenu = False
        Me.TextOrder5.ShowCutCopyPasteContextMenuStrip = False
        Me.TextOrder5.Size = New System.Drawing.Size(48, 22)
        Me.TextOrder5.TabIndex = 34
        Me.TextOrder5.Tag = "5"
        Me.TextOrder5.Text = "5"
        Me.TextOrder5.UnderlineYOffset = 0
        Me.TextOrder5.UseAccurateBaselineOffsetMethod = False
        Me.TextOrder5.UseUndoCompatibleTextAccess = False
        '
        'TextOrder6
        '
        Me.TextOrder6.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextOrder6.ContextMenuDefault = Nothing
        Me.TextOrder6.ContextMenuStripDefault = Nothing
        Me.TextOrder6.ForeColor = System.Drawing.Color.Red
        Me.TextOrder6.Location = New System.Drawing.Point(35, 595)
        Me.TextOrder6.MaxLength = 6
        Me.TextOrder6.Multiline = False
        Me.TextOrder6.Name = "TextOrder6"
        Me.TextOrder6.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.TextOrder6.ShowCutCopyPasteContextMenu = False
        Me.TextOrder6.ShowCutCopyPasteContextMenuStrip = False
        Me.TextOrder6.Size = New System.Drawing.Size(48, 22)
        Me.TextOrder6.TabIndex = 38
        Me.TextOrder6.Tag = "6"
        Me.TextOrder6.Text = "6"
        Me.TextOrder6.UnderlineYOffset = 0
        Me.TextOrder6.UseAccurateBaselineOffsetMethod = False
        Me.TextOrder6.UseUndoCompatibleTextAccess = False
        '
        'TextOrder7
        '
        Me.TextOrder7.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextOrder7.ContextMenuDefault = Nothing
        Me.TextOrder7.ContextMenuStripDefault = Nothing
        Me.TextOrder7.ForeColor = System.Drawing.Color.Red
        Me.TextOrder7.Location = New System.Drawing.Point(35, 661)
        Me.TextOrder7.MaxLength = 6
        Me.TextOrder7.Multiline = False
        Me.TextOrder7.Name = "TextOrder7"
        Me.TextOrder7.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.TextOrder7.ShowCutCopyPasteContextMenu = False
        Me.TextOrder7.ShowCutCopyPasteContextMenuStrip = False
        Me.TextOrder7.Size = New System.Drawing.Size(48, 22)
        Me.TextOrder7.TabIndex = 42
        Me.TextOrder7.Tag = "7"
        Me.TextOrder7.Text = "7"
        Me.TextOrder7.UnderlineYOffset = 0
        Me.TextOrder7.UseAccurateBaselineOffsetMethod = False
        Me.TextOrder7.UseUndoCompatibleTextAccess = False
        '
        'TextOrder8
        '
        Me.TextOrder8.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextOrder8.ContextMenuDefault = Nothing
        Me.TextOrder8.ContextMenuStripDefault = Nothing
        Me.TextOrder8.ForeColor = System.Drawing.Color.Red
        Me.TextOrder8.Location = New System.Drawing.Point(35, 727)
        Me.TextOrder8.MaxLength = 6
        Me.TextOrder8.Multiline = False
        Me.TextOrder8.Name = "TextOrder8"
        Me.TextOrder8.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.TextOrder8.ShowCutCopyPasteContextMenu = False
        Me.TextOrder8.ShowCutCopyPasteContextMenuStrip = False
        Me.TextOrder8.Size = New System.Drawing.Size(48, 22)
        Me.TextOrder8.TabIndex = 46
        Me.TextOrder8.Tag = "8"
        Me.TextOrder8.Text = "8"
        Me.TextOrder8.UnderlineYOffset = 0
        Me.TextOrder8.UseAccurateBaselineOffsetMethod = False
        Me.TextOrder8.UseUndoCompatibleTextAccess = False
        '
        'TextOrder9
        '
        Me.TextOrder9.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextOrder9.ContextMenuDefault = Nothing
        Me.TextOrder9.ContextMenuStripDefault = Nothing
        Me.TextOrder9.ForeColor = System.Drawing.Color.Red
        Me.TextOrder9.Location = New System.Drawing.Point(35, 793)
        Me.TextOrder9.MaxLength = 6
        Me.TextOrder9.Multiline = False
        Me.TextOrder9.Name = "TextOrder9"
        Me.TextOrder9.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.TextOrder9.ShowCutCopyPasteContextMenu = False
        Me.TextOrder9.ShowCutCopyPasteContextMenuStrip = False
        Me.TextOrder9.Size = New System.Drawing.Size(48, 22)
        Me.TextOrder9.TabIndex = 50
        Me.TextOrder9.Tag = "9"
        Me.TextOrder9.Text = "9"
        Me.TextOrder9.UnderlineYOffset = 0
        Me.TextOrder9.UseAccurateBaselineOffsetMethod = False
        Me.TextOrder9.UseUndoCompatibleTextAccess = False
        '
        'TextOrder10
        '
        Me.TextOrder10.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextOrder10.ContextMenuDefault = Nothing
        Me.TextOrder10.ContextMenuStripDefault = Nothing
        Me.TextOrder10.ForeColor = System.Drawing.Color.Red
        Me.TextOrder10.Location = New System.Drawing.Point(35, 859)
        Me.TextOrder10.MaxLength = 6
        Me.TextOrder10.Multiline = False
        Me.TextOrder10.Name = "TextOrder10"
        Me.TextOrder10.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.TextOrder10.ShowCutCopyPasteContextMenu = False
        Me.TextOrder10.ShowCutCopyPasteContextMenuStrip = False
        Me.TextOrder10.Size = New System.Drawing.Size(48, 22)
        Me.TextOrder10.TabIndex = 54
        Me.TextOrder10.Tag = "10"
        Me.TextOrder10.Text = "10"
        Me.TextOrder10.UnderlineYOffset = 0
        Me.TextOrder10.UseAccurateBaselineOffsetMethod = False
        Me.TextOrder10.UseUndoCompatibleTextAccess = False
        '
        'TextOrder11
        '
        Me.TextOrder11.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextOrder11.ContextMenuDefault = Nothing
        Me.TextOrder11.ContextMenuStripDefault = Nothing
        Me.TextOrder11.ForeColor = System.Drawing.Color.Red
        Me.TextOrder11.Location = New System.Drawing.Point(35, 925)
        Me.TextOrder11.MaxLength = 6
        Me.TextOrder11.Multiline = False
        Me.TextOrder11.Name = "TextOrder11"
        Me.TextOrder11.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.TextOrder11.ShowCutCopyPasteContextMenu = False
        Me.TextOrder11.ShowCutCopyPasteContextMenuStrip = False
        Me.TextOrder11.Size = New System.Drawing.Size(48, 22)
        Me.TextOrder11.TabIndex = 58
        Me.TextOrder11.Tag = "11"
        Me.TextOrder11.Text = "11"
        Me.TextOrder11.UnderlineYOffset = 0
        Me.TextOrder11.UseAccurateBaselineOffsetMethod = False
        Me.TextOrder11.UseUndoCompatibleTextAccess = False
        '
        'TextOrder12
        '
        Me.TextOrder12.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextOrder12.ContextMenuDefault = Nothing
        Me.TextOrder12.ContextMenuStripDefault = Nothing
        Me.TextOrder12.ForeColor = System.Drawing.Color.Red
        Me.TextOrder12.Location = New System.Drawing.Point(35, 991)
        Me.TextOrder12.MaxLength = 6
        Me.TextOrder12.Multiline = False
        Me.TextOrder12.Name = "TextOrder12"
        Me.TextOrder12.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.TextOrder12.ShowCutCopyPasteContextMenu = False
        Me.TextOrder12.ShowCutCopyPasteContextMenuStrip = False
        Me.TextOrder12.Size = New System.Drawing.Size(48, 22)
        Me.TextOrder12.TabIndex = 62
        Me.TextOrder12.Tag = "12"
        Me.TextOrder12.Text = "12"
        Me.TextOrder12.UnderlineYOffset = 0
        Me.TextOrder12.UseAccurateBaselineOffsetMethod = False
        Me.TextOrder12.UseUndoCompatibleTextAccess = False
        '
        'TextOrder1
        '
        Me.TextOrder1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextOrder1.ContextMenuDefault = Nothing
        Me.TextOrder1.ContextMenuStripDefault = Nothing
        Me.TextOrder1.ForeColor = System.Drawing.Color.Red
        Me.TextOrder1.Location = New System.Drawing.Point(35, 265)
        Me.TextOrder1.MaxLength = 6
        Me.TextOrder1.Multiline = False
        Me.TextOrder1.Name = "TextOrder1"
        Me.TextOrder1.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.TextOrder1.ShowCutCopyPasteContextMenu = False
        Me.TextOrder1.ShowCutCopyPasteContextMenuStrip = False
        Me.TextOrder1.Size = New System.Drawing.Size(48, 22)
        Me.TextOrder1.TabIndex = 18
        Me.TextOrder1.Tag = "1"
        Me.TextOrder1.Text = "1"
        Me.TextOrder1.UnderlineYOffset = 0
        Me.TextOrder1.UseAccurateBaselineOffsetMethod = False
        Me.TextOrder1.UseUndoCompatibleTextAccess = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(7, 240)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(45, 13)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "Answer:"
        '
        'ButtonPictureItem11
        '
        Me.ButtonPictureItem11.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonPictureItem11.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonPictureItem11.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.ButtonPictureItem11.Image = My.Resources.Resources.Image16
        Me.ButtonPictureItem11.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonPictureItem11.Location = New System.Drawing.Point(424, 952)
        Me.ButtonPictureItem11.Name = "ButtonPictureItem11"
        Me.ButtonPictureItem11.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(2)
        Me.ButtonPictureItem11.Size = New System.Drawing.Size(24, 24)
        Me.ButtonPictureItem11.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ButtonPictureItem11.TabIndex = 60
        Me.ButtonPictureItem11.Tag = "10"
        '
        'ButtonPictureItem12
        '
        Me.ButtonPictureItem12.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonPictureItem12.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonPictureItem12.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.ButtonPictureItem12.Image = My.Resources.Resources.Image16
        Me.ButtonPictureItem12.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonPictureItem12.Location = New System.Drawing.Point(424, 1018)
        Me.ButtonPictureItem12.Name = "ButtonPictureItem12"
        Me.ButtonPictureItem12.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(2)
        Me.ButtonPictureItem12.Size = New System.Drawing.Size(24, 24)
        Me.ButtonPictureItem12.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ButtonPictureItem12.TabIndex = 64
        Me.ButtonPictureItem12.Tag = "11"
        '
        'ButtonPictureItem2
        '
        Me.ButtonPictureItem2.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonPictureItem2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonPictureItem2.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.ButtonPictureItem2.Image = My.Resources.Resources.Image16
        Me.ButtonPictureItem2.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonPictureItem2.Location = New System.Drawing.Point(424, 357)
        Me.ButtonPictureItem2.Name = "ButtonPictureItem2"
        Me.ButtonPictureItem2.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(2)
        Me.ButtonPictureItem2.Size = New System.Drawing.Size(24, 24)
        Me.ButtonPictureItem2.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ButtonPictureItem2.TabIndex = 24
        Me.ButtonPictureItem2.Tag = "1"
        '
        'ButtonPictureItem3
        '
        Me.ButtonPictureItem3.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonPictureItem3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonPictureItem3.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.ButtonPictureItem3.Image = My.Resources.Resources.Image16
        Me.ButtonPictureItem3.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonPictureItem3.Location = New System.Drawing.Point(424, 423)
        Me.ButtonPictureItem3.Name = "ButtonPictureItem3"
        Me.ButtonPictureItem3.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(2)
        Me.ButtonPictureItem3.Size = New System.Drawing.Size(24, 24)
        Me.ButtonPictureItem3.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ButtonPictureItem3.TabIndex = 28
        Me.ButtonPictureItem3.Tag = "2"
        '
        'ButtonPictureItem4
        '
        Me.ButtonPictureItem4.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonPictureItem4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonPictureItem4.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.ButtonPictureItem4.Image = My.Resources.Resources.Image16
        Me.ButtonPictureItem4.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonPictureItem4.Location = New System.Drawing.Point(424, 489)
        Me.ButtonPictureItem4.Name = "ButtonPictureItem4"
        Me.ButtonPictureItem4.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(2)
        Me.ButtonPictureItem4.Size = New System.Drawing.Size(24, 24)
        Me.ButtonPictureItem4.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ButtonPictureItem4.TabIndex = 32
        Me.ButtonPictureItem4.Tag = "3"
        '
        'ButtonPictureItem5
        '
        Me.ButtonPictureItem5.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonPictureItem5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonPictureItem5.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.ButtonPictureItem5.Image = My.Resources.Resources.Image16
        Me.ButtonPictureItem5.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonPictureItem5.Location = New System.Drawing.Point(424, 555)
        Me.ButtonPictureItem5.Name = "ButtonPictureItem5"
        Me.ButtonPictureItem5.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(2)
        Me.ButtonPictureItem5.Size = New System.Drawing.Size(24, 24)
        Me.ButtonPictureItem5.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ButtonPictureItem5.TabIndex = 36
        Me.ButtonPictureItem5.Tag = "4"
        '
        'ButtonPictureItem6
        '
        Me.ButtonPictureItem6.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonPictureItem6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonPictureItem6.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.ButtonPictureItem6.Image = My.Resources.Resources.Image16
        Me.ButtonPictureItem6.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonPictureItem6.Location = New System.Drawing.Point(424, 621)
        Me.ButtonPictureItem6.Name = "ButtonPictureItem6"
        Me.ButtonPictureItem6.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(2)
        Me.ButtonPictureItem6.Size = New System.Drawing.Size(24, 24)
        Me.ButtonPictureItem6.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ButtonPictureItem6.TabIndex = 40
        Me.ButtonPictureItem6.Tag = "5"
        '
        'ButtonPictureItem7
        '
        Me.ButtonPictureItem7.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonPictureItem7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonPictureItem7.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.ButtonPictureItem7.Image = My.Resources.Resources.Image16
        Me.ButtonPictureItem7.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonPictureItem7.Location = New System.Drawing.Point(424, 690)
        Me.ButtonPictureItem7.Name = "ButtonPictureItem7"
        Me.ButtonPictureItem7.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(2)
        Me.ButtonPictureItem7.Size = New System.Drawing.Size(24, 24)
        Me.ButtonPictureItem7.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ButtonPictureItem7.TabIndex = 44
        Me.ButtonPictureItem7.Tag = "6"
        '
        'ButtonPictureItem8
        '
        Me.ButtonPictureItem8.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonPictureItem8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonPictureItem8.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.ButtonPictureItem8.Image = My.Resources.Resources.Image16
        Me.ButtonPictureItem8.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonPictureItem8.Location = New System.Drawing.Point(424, 753)
        Me.ButtonPictureItem8.Name = "ButtonPictureItem8"
        Me.ButtonPictureItem8.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(2)
        Me.ButtonPictureItem8.Size = New System.Drawing.Size(24, 24)
        Me.ButtonPictureItem8.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ButtonPictureItem8.TabIndex = 48
        Me.ButtonPictureItem8.Tag = "7"
        '
        'ButtonPictureItem9
        '
        Me.ButtonPictureItem9.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonPictureItem9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonPictureItem9.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.ButtonPictureItem9.Image = My.Resources.Resources.Image16
        Me.ButtonPictureItem9.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonPictureItem9.Location = New System.Drawing.Point(424, 819)
        Me.ButtonPictureItem9.Name = "ButtonPictureItem9"
        Me.ButtonPictureItem9.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(2)
        Me.ButtonPictureItem9.Size = New System.Drawing.Size(24, 24)
        Me.ButtonPictureItem9.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ButtonPictureItem9.TabIndex = 52
        Me.ButtonPictureItem9.Tag = "8"
        '
        'ButtonPictureItem10
        '
        Me.ButtonPictureItem10.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonPictureItem10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonPictureItem10.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.ButtonPictureItem10.Image = My.Resources.Resources.Image16
        Me.ButtonPictureItem10.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonPictureItem10.Location = New System.Drawing.Point(424, 885)
        Me.ButtonPictureItem10.Name = "ButtonPictureItem10"
        Me.ButtonPictureItem10.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(2)
        Me.ButtonPictureItem10.Size = New System.Drawing.Size(24, 24)
        Me.ButtonPictureItem10.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ButtonPictureItem10.TabIndex = 56
        Me.ButtonPictureItem10.Tag = "9"
        '
        'ButtonPictureItem1
        '
        Me.ButtonPictureItem1.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonPictureItem1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonPictureItem1.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.ButtonPictureItem1.Image = My.Resources.Resources.Image16
        Me.ButtonPictureItem1.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonPictureItem1.Location = New System.Drawing.Point(424, 291)
        Me.ButtonPictureItem1.Name = "ButtonPictureItem1"
        Me.ButtonPictureItem1.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(2)
        Me.ButtonPictureItem1.Size = New System.Drawing.Size(24, 24)
        Me.ButtonPictureItem1.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ButtonPictureItem1.TabIndex = 20
        Me.ButtonPictureItem1.Tag = "0"
        '
        'ButtonPictureQuestion
        '
        Me.ButtonPictureQuestion.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonPictureQuestion.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonPictureQuestion.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.ButtonPictureQuestion.Image = My.Resources.Resources.Image16
        Me.ButtonPictureQuestion.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonPictureQuestion.Location = New System.Drawing.Point(421, 143)
        Me.ButtonPictureQuestion.Name = "ButtonPictureQuestion"
        Me.ButtonPictureQuestion.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(2)
        Me.ButtonPictureQuestion.Size = New System.Drawing.Size(24, 24)
        Me.ButtonPictureQuestion.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ButtonPictureQuestion.TabIndex = 10
        '
        'PictureBoxItem2
        '
        Me.PictureBoxItem2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBoxItem2.BackColor = System.Drawing.Color.White
        Me.PictureBoxItem2.Location = New System.Drawing.Point(358, 331)
        Me.PictureBoxItem2.Name = "PictureBoxItem2"
        Me.PictureBoxItem2.Size = New System.Drawing.Size(60, 50)
        Me.PictureBoxItem2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxItem2.TabIndex = 251
        Me.PictureBoxItem2.TabStop = False
        Me.PictureBoxItem2.Tag = "1"
        '
        'PictureBoxItem3
        '
        Me.PictureBoxItem3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBoxItem3.BackColor = System.Drawing.Color.White
        Me.PictureBoxItem3.Location = New System.Drawing.Point(358, 397)
        Me.PictureBoxItem3.Name = "PictureBoxItem3"
        Me.PictureBoxItem3.Size = New System.Drawing.Size(60, 50)
        Me.PictureBoxItem3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxItem3.TabIndex = 250
        Me.PictureBoxItem3.TabStop = False
        Me.PictureBoxItem3.Tag = "2"
        '
        'PictureBoxItem4
        '
        Me.PictureBoxItem4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBoxItem4.BackColor = System.Drawing.Color.White
        Me.PictureBoxItem4.Location = New System.Drawing.Point(358, 463)
        Me.PictureBoxItem4.Name = "PictureBoxItem4"
        Me.PictureBoxItem4.Size = New System.Drawing.Size(60, 50)
        Me.PictureBoxItem4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxItem4.TabIndex = 249
        Me.PictureBoxItem4.TabStop = False
        Me.PictureBoxItem4.Tag = "3"
        '
        'PictureBoxItem5
        '
        Me.PictureBoxItem5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBoxItem5.BackColor = System.Drawing.Color.White
        Me.PictureBoxItem5.Location = New System.Drawing.Point(358, 529)
        Me.PictureBoxItem5.Name = "PictureBoxItem5"
        Me.PictureBoxItem5.Size = New System.Drawing.Size(60, 50)
        Me.PictureBoxItem5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxItem5.TabIndex = 248
        Me.PictureBoxItem5.TabStop = False
        Me.PictureBoxItem5.Tag = "4"
        '
        'PictureBoxItem6
        '
        Me.PictureBoxItem6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBoxItem6.BackColor = System.Drawing.Color.White
        Me.PictureBoxItem6.Location = New System.Drawing.Point(358, 595)
        Me.PictureBoxItem6.Name = "PictureBoxItem6"
        Me.PictureBoxItem6.Size = New System.Drawing.Size(60, 50)
        Me.PictureBoxItem6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxItem6.TabIndex = 247
        Me.PictureBoxItem6.TabStop = False
        Me.PictureBoxItem6.Tag = "5"
        '
        'PictureBoxItem7
        '
        Me.PictureBoxItem7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBoxItem7.BackColor = System.Drawing.Color.White
        Me.PictureBoxItem7.Location = New System.Drawing.Point(358, 661)
        Me.PictureBoxItem7.Name = "PictureBoxItem7"
        Me.PictureBoxItem7.Size = New System.Drawing.Size(60, 50)
        Me.PictureBoxItem7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxItem7.TabIndex = 246
        Me.PictureBoxItem7.TabStop = False
        Me.PictureBoxItem7.Tag = "6"
        '
        'PictureBoxItem8
        '
        Me.PictureBoxItem8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBoxItem8.BackColor = System.Drawing.Color.White
        Me.PictureBoxItem8.Location = New System.Drawing.Point(358, 727)
        Me.PictureBoxItem8.Name = "PictureBoxItem8"
        Me.PictureBoxItem8.Size = New System.Drawing.Size(60, 50)
        Me.PictureBoxItem8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxItem8.TabIndex = 245
        Me.PictureBoxItem8.TabStop = False
        Me.PictureBoxItem8.Tag = "7"
        '
        'PictureBoxItem9
        '
        Me.PictureBoxItem9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBoxItem9.BackColor = System.Drawing.Color.White
        Me.PictureBoxItem9.Location = New System.Drawing.Point(358, 793)
        Me.PictureBoxItem9.Name = "PictureBoxItem9"
        Me.PictureBoxItem9.Size = New System.Drawing.Size(60, 50)
        Me.PictureBoxItem9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxItem9.TabIndex = 244
        Me.PictureBoxItem9.TabStop = False
        Me.PictureBoxItem9.Tag = "8"
        '
        'PictureBoxItem10
        '
        Me.PictureBoxItem10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBoxItem10.BackColor = System.Drawing.Color.White
        Me.PictureBoxItem10.Location = New System.Drawing.Point(358, 859)
        Me.PictureBoxItem10.Name = "PictureBoxItem10"
        Me.PictureBoxItem10.Size = New System.Drawing.Size(60, 50)
        Me.PictureBoxItem10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxItem10.TabIndex = 243
        Me.PictureBoxItem10.TabStop = False
        Me.PictureBoxItem10.Tag = "9"
        '
        'PictureBoxItem11
        '
        Me.PictureBoxItem11.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBoxItem11.BackColor = System.Drawing.Color.White
        Me.PictureBoxItem11.Location = New System.Drawing.Point(358, 925)
        Me.PictureBoxItem11.Name = "PictureBoxItem11"
        Me.PictureBoxItem11.Size = New System.Drawing.Size(60, 50)
        Me.PictureBoxItem11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxItem11.TabIndex = 242
        Me.PictureBoxItem11.TabStop = False
        Me.PictureBoxItem11.Tag = "10"
        '
        'PictureBoxItem12
        '
        Me.PictureBoxItem12.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBoxItem12.BackColor = System.Drawing.Color.White
        Me.PictureBoxItem12.Location = New System.Drawing.Point(358, 991)
        Me.PictureBoxItem12.Name = "PictureBoxItem12"
        Me.PictureBoxItem12.Size = New System.Drawing.Size(60, 50)
        Me.PictureBoxItem12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxItem12.TabIndex = 241
        Me.PictureBoxItem12.TabStop = False
        Me.PictureBoxItem12.Tag = "11"
        '
        'Label16
        '
        Me.Label16.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Location = New System.Drawing.Point(355, 91)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(43, 13)
        Me.Label16.TabIndex = 9
        Me.Label16.Text = "Picture:"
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
        'Label22
        '
        Me.Label22.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Location = New System.Drawing.Point(355, 174)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(68, 13)
        Me.Label22.TabIndex = 11
        Me.Label22.Text = "Picture align:"
        '
        'PictureBoxQuestion
        '
        Me.PictureBoxQuestion.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBoxQuestion.BackColor = System.Drawing.Color.White
        Me.PictureBoxQuestion.Location = New System.Drawing.Point(358, 107)
        Me.PictureBoxQuestion.Name = "PictureBoxQuestion"
        Me.PictureBoxQuestion.Size = New System.Drawing.Size(60, 60)
        Me.PictureBoxQuestion.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxQuestion.TabIndex = 232
        Me.PictureBoxQuestion.TabStop = False
        '
        'PictureBoxItem1
        '
        Me.PictureBoxItem1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBoxItem1.BackColor = System.Drawing.Color.White
        Me.PictureBoxItem1.Location = New System.Drawing.Point(358, 265)
        Me.PictureBoxItem1.Name = "PictureBoxItem1"
        Me.PictureBoxItem1.Size = New System.Drawing.Size(60, 50)
        Me.PictureBoxItem1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxItem1.TabIndex = 230
        Me.PictureBoxItem1.TabStop = False
        Me.PictureBoxItem1.Tag = "0"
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
        'LabelLevel
        '
        Me.LabelLevel.AutoSize = True
        Me.LabelLevel.Location = New System.Drawing.Point(53, 38)
        Me.LabelLevel.Name = "LabelLevel"
        Me.LabelLevel.Size = New System.Drawing.Size(36, 13)
        Me.LabelLevel.TabIndex = 3
        Me.LabelLevel.Text = "Level:"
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
        'LabelCategory
        '
        Me.LabelCategory.AutoSize = True
        Me.LabelCategory.Location = New System.Drawing.Point(219, 38)
        Me.LabelCategory.Name = "LabelCategory"
        Me.LabelCategory.Size = New System.Drawing.Size(52, 13)
        Me.LabelCategory.TabIndex = 5
        Me.LabelCategory.Text = "Category:"
        '
        'CheckBoxKeepTogether
        '
        Me.CheckBoxKeepTogether.AutoSize = True
        Me.CheckBoxKeepTogether.Checked = True
        Me.CheckBoxKeepTogether.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxKeepTogether.Location = New System.Drawing.Point(58, 239)
        Me.CheckBoxKeepTogether.Name = "CheckBoxKeepTogether"
        Me.CheckBoxKeepTogether.Size = New System.Drawing.Size(93, 17)
        Me.CheckBoxKeepTogether.TabIndex = 15
        Me.CheckBoxKeepTogether.Text = "Keep together"
        Me.CheckBoxKeepTogether.UseVisualStyleBackColor = True
        '
        'TextItem12
        '
        Me.TextItem12.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextItem12.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextItem12.ContextMenuDefault = Nothing
        Me.TextItem12.ContextMenuStripDefault = Nothing
        Me.TextItem12.Location = New System.Drawing.Point(99, 991)
        Me.TextItem12.MaxLength = 500
        Me.TextItem12.Name = "TextItem12"
        Me.TextItem12.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextItem12.ShowCutCopyPasteContextMenu = False
        Me.TextItem12.ShowCutCopyPasteContextMenuStrip = False
        Me.TextItem12.Size = New System.Drawing.Size(242, 50)
        Me.TextItem12.TabIndex = 63
        Me.TextItem12.Text = ""
        Me.TextItem12.UnderlineYOffset = 0
        Me.TextItem12.UseAccurateBaselineOffsetMethod = False
        Me.TextItem12.UseUndoCompatibleTextAccess = False
        '
        'TextItem11
        '
        Me.TextItem11.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextItem11.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextItem11.ContextMenuDefault = Nothing
        Me.TextItem11.ContextMenuStripDefault = Nothing
        Me.TextItem11.Location = New System.Drawing.Point(99, 925)
        Me.TextItem11.MaxLength = 500
        Me.TextItem11.Name = "TextItem11"
        Me.TextItem11.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextItem11.ShowCutCopyPasteContextMenu = False
        Me.TextItem11.ShowCutCopyPasteContextMenuStrip = False
        Me.TextItem11.Size = New System.Drawing.Size(242, 50)
        Me.TextItem11.TabIndex = 59
        Me.TextItem11.Text = ""
        Me.TextItem11.UnderlineYOffset = 0
        Me.TextItem11.UseAccurateBaselineOffsetMethod = False
        Me.TextItem11.UseUndoCompatibleTextAccess = False
        '
        'TextItem10
        '
        Me.TextItem10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextItem10.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextItem10.ContextMenuDefault = Nothing
        Me.TextItem10.ContextMenuStripDefault = Nothing
        Me.TextItem10.Location = New System.Drawing.Point(99, 859)
        Me.TextItem10.MaxLength = 500
        Me.TextItem10.Name = "TextItem10"
        Me.TextItem10.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextItem10.ShowCutCopyPasteContextMenu = False
        Me.TextItem10.ShowCutCopyPasteContextMenuStrip = False
        Me.TextItem10.Size = New System.Drawing.Size(242, 50)
        Me.TextItem10.TabIndex = 55
        Me.TextItem10.Text = ""
        Me.TextItem10.UnderlineYOffset = 0
        Me.TextItem10.UseAccurateBaselineOffsetMethod = False
        Me.TextItem10.UseUndoCompatibleTextAccess = False
        '
        'TextItem9
        '
        Me.TextItem9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextItem9.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextItem9.ContextMenuDefault = Nothing
        Me.TextItem9.ContextMenuStripDefault = Nothing
        Me.TextItem9.Location = New System.Drawing.Point(99, 793)
        Me.TextItem9.MaxLength = 500
        Me.TextItem9.Name = "TextItem9"
        Me.TextItem9.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextItem9.ShowCutCopyPasteContextMenu = False
        Me.TextItem9.ShowCutCopyPasteContextMenuStrip = False
        Me.TextItem9.Size = New System.Drawing.Size(242, 50)
        Me.TextItem9.TabIndex = 51
        Me.TextItem9.Text = ""
        Me.TextItem9.UnderlineYOffset = 0
        Me.TextItem9.UseAccurateBaselineOffsetMethod = False
        Me.TextItem9.UseUndoCompatibleTextAccess = False
        '
        'TextItem8
        '
        Me.TextItem8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextItem8.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextItem8.ContextMenuDefault = Nothing
        Me.TextItem8.ContextMenuStripDefault = Nothing
        Me.TextItem8.Location = New System.Drawing.Point(99, 727)
        Me.TextItem8.MaxLength = 500
        Me.TextItem8.Name = "TextItem8"
        Me.TextItem8.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextItem8.ShowCutCopyPasteContextMenu = False
        Me.TextItem8.ShowCutCopyPasteContextMenuStrip = False
        Me.TextItem8.Size = New System.Drawing.Size(242, 50)
        Me.TextItem8.TabIndex = 47
        Me.TextItem8.Text = ""
        Me.TextItem8.UnderlineYOffset = 0
        Me.TextItem8.UseAccurateBaselineOffsetMethod = False
        Me.TextItem8.UseUndoCompatibleTextAccess = False
        '
        'TextItem6
        '
        Me.TextItem6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextItem6.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextItem6.ContextMenuDefault = Nothing
        Me.TextItem6.ContextMenuStripDefault = Nothing
        Me.TextItem6.Location = New System.Drawing.Point(99, 595)
        Me.TextItem6.MaxLength = 500
        Me.TextItem6.Name = "TextItem6"
        Me.TextItem6.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextItem6.ShowCutCopyPasteContextMenu = False
        Me.TextItem6.ShowCutCopyPasteContextMenuStrip = False
        Me.TextItem6.Size = New System.Drawing.Size(242, 50)
        Me.TextItem6.TabIndex = 39
        Me.TextItem6.Text = ""
        Me.TextItem6.UnderlineYOffset = 0
        Me.TextItem6.UseAccurateBaselineOffsetMethod = False
        Me.TextItem6.UseUndoCompatibleTextAccess = False
        '
        'TextItem7
        '
        Me.TextItem7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextItem7.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextItem7.ContextMenuDefault = Nothing
        Me.TextItem7.ContextMenuStripDefault = Nothing
        Me.TextItem7.Location = New System.Drawing.Point(99, 661)
        Me.TextItem7.MaxLength = 500
        Me.TextItem7.Name = "TextItem7"
        Me.TextItem7.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextItem7.ShowCutCopyPasteContextMenu = False
        Me.TextItem7.ShowCutCopyPasteContextMenuStrip = False
        Me.TextItem7.Size = New System.Drawing.Size(242, 50)
        Me.TextItem7.TabIndex = 43
        Me.TextItem7.Text = ""
        Me.TextItem7.UnderlineYOffset = 0
        Me.TextItem7.UseAccurateBaselineOffsetMethod = False
        Me.TextItem7.UseUndoCompatibleTextAccess = False
        '
        'TextItem5
        '
        Me.TextItem5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextItem5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextItem5.ContextMenuDefault = Nothing
        Me.TextItem5.ContextMenuStripDefault = Nothing
        Me.TextItem5.Location = New System.Drawing.Point(99, 529)
        Me.TextItem5.MaxLength = 500
        Me.TextItem5.Name = "TextItem5"
        Me.TextItem5.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextItem5.ShowCutCopyPasteContextMenu = False
        Me.TextItem5.ShowCutCopyPasteContextMenuStrip = False
        Me.TextItem5.Size = New System.Drawing.Size(242, 50)
        Me.TextItem5.TabIndex = 35
        Me.TextItem5.Text = ""
        Me.TextItem5.UnderlineYOffset = 0
        Me.TextItem5.UseAccurateBaselineOffsetMethod = False
        Me.TextItem5.UseUndoCompatibleTextAccess = False
        '
        'TextItem4
        '
        Me.TextItem4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextItem4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextItem4.ContextMenuDefault = Nothing
        Me.TextItem4.ContextMenuStripDefault = Nothing
        Me.TextItem4.Location = New System.Drawing.Point(99, 463)
        Me.TextItem4.MaxLength = 500
        Me.TextItem4.Name = "TextItem4"
        Me.TextItem4.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextItem4.ShowCutCopyPasteContextMenu = False
        Me.TextItem4.ShowCutCopyPasteContextMenuStrip = False
        Me.TextItem4.Size = New System.Drawing.Size(242, 50)
        Me.TextItem4.TabIndex = 31
        Me.TextItem4.Text = ""
        Me.TextItem4.UnderlineYOffset = 0
        Me.TextItem4.UseAccurateBaselineOffsetMethod = False
        Me.TextItem4.UseUndoCompatibleTextAccess = False
        '
        'TextItem3
        '
        Me.TextItem3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextItem3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextItem3.ContextMenuDefault = Nothing
        Me.TextItem3.ContextMenuStripDefault = Nothing
        Me.TextItem3.Location = New System.Drawing.Point(99, 397)
        Me.TextItem3.MaxLength = 500
        Me.TextItem3.Name = "TextItem3"
        Me.TextItem3.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextItem3.ShowCutCopyPasteContextMenu = False
        Me.TextItem3.ShowCutCopyPasteContextMenuStrip = False
        Me.TextItem3.Size = New System.Drawing.Size(242, 50)
        Me.TextItem3.TabIndex = 27
        Me.TextItem3.Text = ""
        Me.TextItem3.UnderlineYOffset = 0
        Me.TextItem3.UseAccurateBaselineOffsetMethod = False
        Me.TextItem3.UseUndoCompatibleTextAccess = False
        '
        'TextItem2
        '
        Me.TextItem2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextItem2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextItem2.ContextMenuDefault = Nothing
        Me.TextItem2.ContextMenuStripDefault = Nothing
        Me.TextItem2.Location = New System.Drawing.Point(99, 331)
        Me.TextItem2.MaxLength = 500
        Me.TextItem2.Name = "TextItem2"
        Me.TextItem2.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextItem2.ShowCutCopyPasteContextMenu = False
        Me.TextItem2.ShowCutCopyPasteContextMenuStrip = False
        Me.TextItem2.Size = New System.Drawing.Size(242, 50)
        Me.TextItem2.TabIndex = 23
        Me.TextItem2.Text = ""
        Me.TextItem2.UnderlineYOffset = 0
        Me.TextItem2.UseAccurateBaselineOffsetMethod = False
        Me.TextItem2.UseUndoCompatibleTextAccess = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(13, 396)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(16, 13)
        Me.Label3.TabIndex = 25
        Me.Label3.Text = "c."
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(13, 330)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(16, 13)
        Me.Label2.TabIndex = 21
        Me.Label2.Text = "b."
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(15, 990)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(12, 13)
        Me.Label14.TabIndex = 61
        Me.Label14.Text = "l."
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(13, 462)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(16, 13)
        Me.Label4.TabIndex = 29
        Me.Label4.Text = "d."
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(13, 924)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(16, 13)
        Me.Label15.TabIndex = 57
        Me.Label15.Text = "k."
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(13, 528)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(16, 13)
        Me.Label5.TabIndex = 33
        Me.Label5.Text = "e."
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(15, 858)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(12, 13)
        Me.Label10.TabIndex = 53
        Me.Label10.Text = "j."
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(15, 594)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(13, 13)
        Me.Label6.TabIndex = 37
        Me.Label6.Text = "f."
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(15, 792)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(12, 13)
        Me.Label9.TabIndex = 49
        Me.Label9.Text = "i."
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(13, 660)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(16, 13)
        Me.Label7.TabIndex = 41
        Me.Label7.Text = "g."
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(13, 726)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(16, 13)
        Me.Label8.TabIndex = 45
        Me.Label8.Text = "h."
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(7, 38)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(39, 13)
        Me.Label19.TabIndex = 1
        Me.Label19.Text = "Marks:"
        '
        'TextItem1
        '
        Me.TextItem1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextItem1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextItem1.ContextMenuDefault = Nothing
        Me.TextItem1.ContextMenuStripDefault = Nothing
        Me.TextItem1.Location = New System.Drawing.Point(99, 265)
        Me.TextItem1.MaxLength = 500
        Me.TextItem1.Name = "TextItem1"
        Me.TextItem1.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextItem1.ShowCutCopyPasteContextMenu = False
        Me.TextItem1.ShowCutCopyPasteContextMenuStrip = False
        Me.TextItem1.Size = New System.Drawing.Size(242, 50)
        Me.TextItem1.TabIndex = 19
        Me.TextItem1.Text = ""
        Me.TextItem1.UnderlineYOffset = 0
        Me.TextItem1.UseAccurateBaselineOffsetMethod = False
        Me.TextItem1.UseUndoCompatibleTextAccess = False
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
        Me.TextQuestion.Size = New System.Drawing.Size(331, 104)
        Me.TextQuestion.TabIndex = 8
        Me.TextQuestion.Text = ""
        Me.TextQuestion.UnderlineYOffset = 0
        Me.TextQuestion.UseAccurateBaselineOffsetMethod = False
        Me.TextQuestion.UseUndoCompatibleTextAccess = False
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(7, 90)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(52, 13)
        Me.Label18.TabIndex = 7
        Me.Label18.Text = "Question:"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(13, 264)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(16, 13)
        Me.Label20.TabIndex = 17
        Me.Label20.Text = "a."
        '
        'MySuperTooltip1
        '
        Me.MySuperTooltip1.CheckTooltipPosition = False
        Me.MySuperTooltip1.DelayTooltipHideDuration = 500
        Me.MySuperTooltip1.HoverDelayMultiplier = 1
        Me.MySuperTooltip1.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAB39962FC1F"
        Me.MySuperTooltip1.PositionBelowControl = False
        '
        'UItemOrder
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.Controls.Add(Me.Panel1)
        Me.Name = "UItemOrder"
        Me.Size = New System.Drawing.Size(460, 1640)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.PictureBoxItem15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxItem14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxItem13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxItem16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxItem17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxItem18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxItem19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxItem20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxItem6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxItem7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxItem8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxItem9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxItem10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxItem11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxItem12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxQuestion, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxItem1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
