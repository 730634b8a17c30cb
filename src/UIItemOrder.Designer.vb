Namespace ZallaLor.ValraVo
Partial Public Class UIItemOrder
    Inherits ZallaLor.ValraVo.UTextItem

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.  Do not modify it
    'using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnRandomize = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.TextOrder2 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
        Me.TextOrder3 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
        Me.TextOrder4 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
        Me.TextOrder5 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
        Me.TextOrder6 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
        Me.TextOrder7 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
        Me.TextOrder8 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
        Me.TextOrder9 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
        Me.TextOrder10 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
        Me.TextOrder11 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
        Me.TextOrder12 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
        Me.TextOrder13 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
        Me.TextOrder14 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
        Me.TextOrder15 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
        Me.TextOrder1 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
        Me.Label1 = New System.Windows.Forms.Label
        Me.ButtonPictureItem11 = New DevComponents.DotNetBar.ButtonX
        Me.ButtonPictureItem12 = New DevComponents.DotNetBar.ButtonX
        Me.ButtonPictureItem13 = New DevComponents.DotNetBar.ButtonX
        Me.ButtonPictureItem14 = New DevComponents.DotNetBar.ButtonX
        Me.ButtonPictureItem15 = New DevComponents.DotNetBar.ButtonX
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
        Me.PictureBoxItem13 = New System.Windows.Forms.PictureBox
        Me.PictureBoxItem14 = New System.Windows.Forms.PictureBox
        Me.PictureBoxItem15 = New System.Windows.Forms.PictureBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.ComboBoxAlignment = New System.Windows.Forms.ComboBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.PictureBoxQuestion = New System.Windows.Forms.PictureBox
        Me.PictureBoxItem1 = New System.Windows.Forms.PictureBox
        Me.TextLevel = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
        Me.LabelLevel = New System.Windows.Forms.Label
        Me.TextCategory = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
        Me.LabelCategory = New System.Windows.Forms.Label
        Me.CheckBoxKeepTogether = New System.Windows.Forms.CheckBox
        Me.TextItem15 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
        Me.TextItem14 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
        Me.TextItem13 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
        Me.TextItem12 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
        Me.TextItem11 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
        Me.TextItem10 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
        Me.TextItem9 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
        Me.TextItem8 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
        Me.TextItem6 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
        Me.TextItem7 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
        Me.TextItem5 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
        Me.TextItem4 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
        Me.TextItem3 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
        Me.TextItem2 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.TextItem1 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
        Me.TextMarks = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
        Me.TextQuestion = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Panel1.SuspendLayout()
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
        CType(Me.PictureBoxItem13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxItem14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxItem15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxQuestion, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnRandomize
        '
        Me.btnRandomize.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRandomize.BackColor = System.Drawing.SystemColors.Control
        Me.btnRandomize.ImageIndex = 6
        Me.btnRandomize.Location = New System.Drawing.Point(272, 191)
        Me.btnRandomize.Name = "btnRandomize"
        Me.btnRandomize.Size = New System.Drawing.Size(79, 23)
        Me.btnRandomize.TabIndex = 14
        Me.btnRandomize.Text = "&Randomize"
        Me.btnRandomize.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.AutoScrollMargin = New System.Drawing.Size(10, 10)
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(219, Byte), Integer))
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
        Me.Panel1.Controls.Add(Me.TextOrder13)
        Me.Panel1.Controls.Add(Me.TextOrder14)
        Me.Panel1.Controls.Add(Me.TextOrder15)
        Me.Panel1.Controls.Add(Me.TextOrder1)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.ButtonPictureItem11)
        Me.Panel1.Controls.Add(Me.ButtonPictureItem12)
        Me.Panel1.Controls.Add(Me.ButtonPictureItem13)
        Me.Panel1.Controls.Add(Me.ButtonPictureItem14)
        Me.Panel1.Controls.Add(Me.ButtonPictureItem15)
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
        Me.Panel1.Controls.Add(Me.PictureBoxItem13)
        Me.Panel1.Controls.Add(Me.PictureBoxItem14)
        Me.Panel1.Controls.Add(Me.PictureBoxItem15)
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
        Me.Panel1.Controls.Add(Me.TextItem15)
        Me.Panel1.Controls.Add(Me.TextItem14)
        Me.Panel1.Controls.Add(Me.TextItem13)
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
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.Label14)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.Label13)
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
        Me.Panel1.Size = New System.Drawing.Size(460, 1300)
        Me.Panel1.TabIndex = 0
        '
        'TextOrder2
        '
        Me.TextOrder2.ContextMenuDefault = Nothing
        Me.TextOrder2.ContextMenuStripDefault = Nothing
        Me.TextOrder2.ForeColor = System.Drawing.Color.Red
        Me.TextOrder2.Location = New System.Drawing.Point(35, 288)
        Me.TextOrder2.MaxLength = 6
        Me.TextOrder2.Multiline = False
        Me.TextOrder2.Name = "TextOrder2"
        Me.TextOrder2.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.TextOrder2.ShowCutCopyPasteContextMenu = False
        Me.TextOrder2.ShowCutCopyPasteContextMenuStrip = False
        Me.TextOrder2.Size = New System.Drawing.Size(58, 22)
        Me.TextOrder2.TabIndex = 21
        Me.TextOrder2.Tag = "2"
        Me.TextOrder2.Text = "2"
        Me.TextOrder2.UnderlineYOffset = 0
        Me.TextOrder2.UseAccurateBaselineOffsetMethod = False
        Me.TextOrder2.UseUndoCompatibleTextAccess = False
        '
        'TextOrder3
        '
        Me.TextOrder3.ContextMenuDefault = Nothing
        Me.TextOrder3.ContextMenuStripDefault = Nothing
        Me.TextOrder3.ForeColor = System.Drawing.Color.Red
        Me.TextOrder3.Location = New System.Drawing.Point(35, 354)
        Me.TextOrder3.MaxLength = 6
        Me.TextOrder3.Multiline = False
        Me.TextOrder3.Name = "TextOrder3"
        Me.TextOrder3.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.TextOrder3.ShowCutCopyPasteContextMenu = False
        Me.TextOrder3.ShowCutCopyPasteContextMenuStrip = False
        Me.TextOrder3.Size = New System.Drawing.Size(58, 22)
        Me.TextOrder3.TabIndex = 25
        Me.TextOrder3.Tag = "3"
        Me.TextOrder3.Text = "3"
        Me.TextOrder3.UnderlineYOffset = 0
        Me.TextOrder3.UseAccurateBaselineOffsetMethod = False
        Me.TextOrder3.UseUndoCompatibleTextAccess = False
        '
        'TextOrder4
        '
        Me.TextOrder4.ContextMenuDefault = Nothing
        Me.TextOrder4.ContextMenuStripDefault = Nothing
        Me.TextOrder4.ForeColor = System.Drawing.Color.Red
        Me.TextOrder4.Location = New System.Drawing.Point(35, 420)
        Me.TextOrder4.MaxLength = 6
        Me.TextOrder4.Multiline = False
        Me.TextOrder4.Name = "TextOrder4"
        Me.TextOrder4.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.TextOrder4.ShowCutCopyPasteContextMenu = False
        Me.TextOrder4.ShowCutCopyPasteContextMenuStrip = False
        Me.TextOrder4.Size = New System.Drawing.Size(58, 22)
        Me.TextOrder4.TabIndex = 29
        Me.TextOrder4.Tag = "4"
        Me.TextOrder4.Text = "4"
        Me.TextOrder4.UnderlineYOffset = 0
        Me.TextOrder4.UseAccurateBaselineOffsetMethod = False
        Me.TextOrder4.UseUndoCompatibleTextAccess = False
        '
        'TextOrder5
        '
        Me.TextOrder5.ContextMenuDefault = Nothing
        Me.TextOrder5.ContextMenuStripDefault = Nothing
        Me.TextOrder5.ForeColor = System.Drawing.Color.Red
        Me.TextOrder5.Location = New System.Drawing.Point(35, 486)
        Me.TextOrder5.MaxLength = 6
        Me.TextOrder5.Multiline = False
        Me.TextOrder5.Name = "TextOrder5"
        Me.TextOrder5.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.TextOrder5.ShowCutCopyPasteContextMenu = False
        Me.TextOrder5.ShowCutCopyPasteContextMenuStrip = False
        Me.TextOrder5.Size = New System.Drawing.Size(58, 22)
        Me.TextOrder5.TabIndex = 33
        Me.TextOrder5.Tag = "5"
        Me.TextOrder5.Text = "5"
        Me.TextOrder5.UnderlineYOffset = 0
        Me.TextOrder5.UseAccurateBaselineOffsetMethod = False
        Me.TextOrder5.UseUndoCompatibleTextAccess = False
        '
        'TextOrder6
        '
        Me.TextOrder6.ContextMenuDefault = Nothing
        Me.TextOrder6.ContextMenuStripDefault = Nothing
        Me.TextOrder6.ForeColor = System.Drawing.Color.Red
        Me.TextOrder6.Location = New System.Drawing.Point(35, 552)
        Me.TextOrder6.MaxLength = 6
        Me.TextOrder6.Multiline = False
        Me.TextOrder6.Name = "TextOrder6"
        Me.TextOrder6.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.TextOrder6.ShowCutCopyPasteContextMenu = False
        Me.TextOrder6.ShowCutCopyPasteContextMenuStrip = False
        Me.TextOrder6.Size = New System.Drawing.Size(58, 22)
        Me.TextOrder6.TabIndex = 37
        Me.TextOrder6.Tag = "6"
        Me.TextOrder6.Text = "6"
        Me.TextOrder6.UnderlineYOffset = 0
        Me.TextOrder6.UseAccurateBaselineOffsetMethod = False
        Me.TextOrder6.UseUndoCompatibleTextAccess = False
        '
        'TextOrder7
        '
        Me.TextOrder7.ContextMenuDefault = Nothing
        Me.TextOrder7.ContextMenuStripDefault = Nothing
        Me.TextOrder7.ForeColor = System.Drawing.Color.Red
        Me.TextOrder7.Location = New System.Drawing.Point(35, 618)
        Me.TextOrder7.MaxLength = 6
        Me.TextOrder7.Multiline = False
        Me.TextOrder7.Name = "TextOrder7"
        Me.TextOrder7.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.TextOrder7.ShowCutCopyPasteContextMenu = False
        Me.TextOrder7.ShowCutCopyPasteContextMenuStrip = False
        Me.TextOrder7.Size = New System.Drawing.Size(58, 22)
        Me.TextOrder7.TabIndex = 41
        Me.TextOrder7.Tag = "7"
        Me.TextOrder7.Text = "7"
        Me.TextOrder7.UnderlineYOffset = 0
        Me.TextOrder7.UseAccurateBaselineOffsetMethod = False
        Me.TextOrder7.UseUndoCompatibleTextAccess = False
        '
        'TextOrder8
        '
        Me.TextOrder8.ContextMenuDefault = Nothing
        Me.TextOrder8.ContextMenuStripDefault = Nothing
        Me.TextOrder8.ForeColor = System.Drawing.Color.Red
        Me.TextOrder8.Location = New System.Drawing.Point(35, 684)
        Me.TextOrder8.MaxLength = 6
        Me.TextOrder8.Multiline = False
        Me.TextOrder8.Name = "TextOrder8"
        Me.TextOrder8.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.TextOrder8.ShowCutCopyPasteContextMenu = False
        Me.TextOrder8.ShowCutCopyPasteContextMenuStrip = False
        Me.TextOrder8.Size = New System.Drawing.Size(58, 22)
        Me.TextOrder8.TabIndex = 45
        Me.TextOrder8.Tag = "8"
        Me.TextOrder8.Text = "8"
        Me.TextOrder8.UnderlineYOffset = 0
        Me.TextOrder8.UseAccurateBaselineOffsetMethod = False
        Me.TextOrder8.UseUndoCompatibleTextAccess = False
        '
        'TextOrder9
        '
        Me.TextOrder9.ContextMenuDefault = Nothing
        Me.TextOrder9.ContextMenuStripDefault = Nothing
        Me.TextOrder9.ForeColor = System.Drawing.Color.Red
        Me.TextOrder9.Location = New System.Drawing.Point(35, 750)
        Me.TextOrder9.MaxLength = 6
        Me.TextOrder9.Multiline = False
        Me.TextOrder9.Name = "TextOrder9"
        Me.TextOrder9.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.TextOrder9.ShowCutCopyPasteContextMenu = False
        Me.TextOrder9.ShowCutCopyPasteContextMenuStrip = False
        Me.TextOrder9.Size = New System.Drawing.Size(58, 22)
        Me.TextOrder9.TabIndex = 49
        Me.TextOrder9.Tag = "9"
        Me.TextOrder9.Text = "9"
        Me.TextOrder9.UnderlineYOffset = 0
        Me.TextOrder9.UseAccurateBaselineOffsetMethod = False
        Me.TextOrder9.UseUndoCompatibleTextAccess = False
        '
        'TextOrder10
        '
        Me.TextOrder10.ContextMenuDefault = Nothing
        Me.TextOrder10.ContextMenuStripDefault = Nothing
        Me.TextOrder10.ForeColor = System.Drawing.Color.Red
        Me.TextOrder10.Location = New System.Drawing.Point(35, 816)
        Me.TextOrder10.MaxLength = 6
        Me.TextOrder10.Multiline = False
        Me.TextOrder10.Name = "TextOrder10"
        Me.TextOrder10.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.TextOrder10.ShowCutCopyPasteContextMenu = False
        Me.TextOrder10.ShowCutCopyPasteContextMenuStrip = False
        Me.TextOrder10.Size = New System.Drawing.Size(58, 22)
        Me.TextOrder10.TabIndex = 53
        Me.TextOrder10.Tag = "10"
        Me.TextOrder10.Text = "10"
        Me.TextOrder10.UnderlineYOffset = 0
        Me.TextOrder10.UseAccurateBaselineOffsetMethod = False
        Me.TextOrder10.UseUndoCompatibleTextAccess = False
        '
        'TextOrder11
        '
        Me.TextOrder11.ContextMenuDefault = Nothing
        Me.TextOrder11.ContextMenuStripDefault = Nothing
        Me.TextOrder11.ForeColor = System.Drawing.Color.Red
        Me.TextOrder11.Location = New System.Drawing.Point(35, 882)
        Me.TextOrder11.MaxLength = 6
        Me.TextOrder11.Multiline = False
        Me.TextOrder11.Name = "TextOrder11"
        Me.TextOrder11.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.TextOrder11.ShowCutCopyPasteContextMenu = False
        Me.TextOrder11.ShowCutCopyPasteContextMenuStrip = False
        Me.TextOrder11.Size = New System.Drawing.Size(58, 22)
        Me.TextOrder11.TabIndex = 57
        Me.TextOrder11.Tag = "11"
        Me.TextOrder11.Text = "11"
        Me.TextOrder11.UnderlineYOffset = 0
        Me.TextOrder11.UseAccurateBaselineOffsetMethod = False
        Me.TextOrder11.UseUndoCompatibleTextAccess = False
        '
        'TextOrder12
        '
        Me.TextOrder12.ContextMenuDefault = Nothing
        Me.TextOrder12.ContextMenuStripDefault = Nothing
        Me.TextOrder12.ForeColor = System.Drawing.Color.Red
        Me.TextOrder12.Location = New System.Drawing.Point(35, 948)
        Me.TextOrder12.MaxLength = 6
        Me.TextOrder12.Multiline = False
        Me.TextOrder12.Name = "TextOrder12"
        Me.TextOrder12.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.TextOrder12.ShowCutCopyPasteContextMenu = False
        Me.TextOrder12.ShowCutCopyPasteContextMenuStrip = False
        Me.TextOrder12.Size = New System.Drawing.Size(58, 22)
        Me.TextOrder12.TabIndex = 61
        Me.TextOrder12.Tag = "12"
        Me.TextOrder12.Text = "12"
        Me.TextOrder12.UnderlineYOffset = 0
        Me.TextOrder12.UseAccurateBaselineOffsetMethod = False
        Me.TextOrder12.UseUndoCompatibleTextAccess = False
        '
        'TextOrder13
        '
        Me.TextOrder13.ContextMenuDefault = Nothing
        Me.TextOrder13.ContextMenuStripDefault = Nothing
        Me.TextOrder13.ForeColor = System.Drawing.Color.Red
        Me.TextOrder13.Location = New System.Drawing.Point(35, 1014)
        Me.TextOrder13.MaxLength = 6
        Me.TextOrder13.Multiline = False
        Me.TextOrder13.Name = "TextOrder13"
        Me.TextOrder13.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.TextOrder13.ShowCutCopyPasteContextMenu = False
        Me.TextOrder13.ShowCutCopyPasteContextMenuStrip = False
        Me.TextOrder13.Size = New System.Drawing.Size(58, 22)
        Me.TextOrder13.TabIndex = 65
        Me.TextOrder13.Tag = "13"
        Me.TextOrder13.Text = "13"
        Me.TextOrder13.UnderlineYOffset = 0
        Me.TextOrder13.UseAccurateBaselineOffsetMethod = False
        Me.TextOrder13.UseUndoCompatibleTextAccess = False
        '
        'TextOrder14
        '
        Me.TextOrder14.ContextMenuDefault = Nothing
        Me.TextOrder14.ContextMenuStripDefault = Nothing
        Me.TextOrder14.ForeColor = System.Drawing.Color.Red
        Me.TextOrder14.Location = New System.Drawing.Point(35, 1080)
        Me.TextOrder14.MaxLength = 6
        Me.TextOrder14.Multiline = False
        Me.TextOrder14.Name = "TextOrder14"
        Me.TextOrder14.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.TextOrder14.ShowCutCopyPasteContextMenu = False
        Me.TextOrder14.ShowCutCopyPasteContextMenuStrip = False
        Me.TextOrder14.Size = New System.Drawing.Size(58, 22)
        Me.TextOrder14.TabIndex = 69
        Me.TextOrder14.Tag = "14"
        Me.TextOrder14.Text = "14"
        Me.TextOrder14.UnderlineYOffset = 0
        Me.TextOrder14.UseAccurateBaselineOffsetMethod = False
        Me.TextOrder14.UseUndoCompatibleTextAccess = False
        '
        'TextOrder15
        '
        Me.TextOrder15.ContextMenuDefault = Nothing
        Me.TextOrder15.ContextMenuStripDefault = Nothing
        Me.TextOrder15.ForeColor = System.Drawing.Color.Red
        Me.TextOrder15.Location = New System.Drawing.Point(35, 1146)
        Me.TextOrder15.MaxLength = 6
        Me.TextOrder15.Multiline = False
        Me.TextOrder15.Name = "TextOrder15"
        Me.TextOrder15.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.TextOrder15.ShowCutCopyPasteContextMenu = False
        Me.TextOrder15.ShowCutCopyPasteContextMenuStrip = False
        Me.TextOrder15.Size = New System.Drawing.Size(58, 22)
        Me.TextOrder15.TabIndex = 73
        Me.TextOrder15.Tag = "15"
        Me.TextOrder15.Text = "15"
        Me.TextOrder15.UnderlineYOffset = 0
        Me.TextOrder15.UseAccurateBaselineOffsetMethod = False
        Me.TextOrder15.UseUndoCompatibleTextAccess = False
        '
        'TextOrder1
        '
        Me.TextOrder1.ContextMenuDefault = Nothing
        Me.TextOrder1.ContextMenuStripDefault = Nothing
        Me.TextOrder1.ForeColor = System.Drawing.Color.Red
        Me.TextOrder1.Location = New System.Drawing.Point(35, 222)
        Me.TextOrder1.MaxLength = 6
        Me.TextOrder1.Multiline = False
        Me.TextOrder1.Name = "TextOrder1"
        Me.TextOrder1.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.TextOrder1.ShowCutCopyPasteContextMenu = False
        Me.TextOrder1.ShowCutCopyPasteContextMenuStrip = False
        Me.TextOrder1.Size = New System.Drawing.Size(58, 22)
        Me.TextOrder1.TabIndex = 17
        Me.TextOrder1.Tag = "1"
        Me.TextOrder1.Text = "1"
        Me.TextOrder1.UnderlineYOffset = 0
        Me.TextOrder1.UseAccurateBaselineOffsetMethod = False
        Me.TextOrder1.UseUndoCompatibleTextAccess = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(7, 196)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(45, 13)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "Answer:"
        '
        'ButtonPictureItem11
        '
        Me.ButtonPictureItem11.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonPictureItem11.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonPictureItem11.ColorTable = DevComponents.DotNetBar.eButtonColor.Flat
        Me.ButtonPictureItem11.Image = My.Resources.Resources.Image16
        Me.ButtonPictureItem11.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonPictureItem11.Location = New System.Drawing.Point(424, 919)
        Me.ButtonPictureItem11.Name = "ButtonPictureItem11"
        Me.ButtonPictureItem11.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(2)
        Me.ButtonPictureItem11.Size = New System.Drawing.Size(24, 24)
        Me.ButtonPictureItem11.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ButtonPictureItem11.TabIndex = 59
        Me.ButtonPictureItem11.Tag = "10"
        '
        'ButtonPictureItem12
        '
        Me.ButtonPictureItem12.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonPictureItem12.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonPictureItem12.ColorTable = DevComponents.DotNetBar.eButtonColor.Flat
        Me.ButtonPictureItem12.Image = My.Resources.Resources.Image16
        Me.ButtonPictureItem12.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonPictureItem12.Location = New System.Drawing.Point(424, 985)
        Me.ButtonPictureItem12.Name = "ButtonPictureItem12"
        Me.ButtonPictureItem12.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(2)
        Me.ButtonPictureItem12.Size = New System.Drawing.Size(24, 24)
        Me.ButtonPictureItem12.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ButtonPictureItem12.TabIndex = 63
        Me.ButtonPictureItem12.Tag = "11"
        '
        'ButtonPictureItem13
        '
        Me.ButtonPictureItem13.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonPictureItem13.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonPictureItem13.ColorTable = DevComponents.DotNetBar.eButtonColor.Flat
        Me.ButtonPictureItem13.Image = My.Resources.Resources.Image16
        Me.ButtonPictureItem13.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonPictureItem13.Location = New System.Drawing.Point(424, 1051)
        Me.ButtonPictureItem13.Name = "ButtonPictureItem13"
        Me.ButtonPictureItem13.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(2)
        Me.ButtonPictureItem13.Size = New System.Drawing.Size(24, 24)
        Me.ButtonPictureItem13.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ButtonPictureItem13.TabIndex = 67
        Me.ButtonPictureItem13.Tag = "12"
        '
        'ButtonPictureItem14
        '
        Me.ButtonPictureItem14.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonPictureItem14.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonPictureItem14.ColorTable = DevComponents.DotNetBar.eButtonColor.Flat
        Me.ButtonPictureItem14.Image = My.Resources.Resources.Image16
        Me.ButtonPictureItem14.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonPictureItem14.Location = New System.Drawing.Point(424, 1117)
        Me.ButtonPictureItem14.Name = "ButtonPictureItem14"
        Me.ButtonPictureItem14.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(2)
        Me.ButtonPictureItem14.Size = New System.Drawing.Size(24, 24)
        Me.ButtonPictureItem14.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ButtonPictureItem14.TabIndex = 71
        Me.ButtonPictureItem14.Tag = "13"
        '
        'ButtonPictureItem15
        '
        Me.ButtonPictureItem15.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonPictureItem15.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonPictureItem15.ColorTable = DevComponents.DotNetBar.eButtonColor.Flat
        Me.ButtonPictureItem15.Image = My.Resources.Resources.Image16
        Me.ButtonPictureItem15.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonPictureItem15.Location = New System.Drawing.Point(424, 1182)
        Me.ButtonPictureItem15.Name = "ButtonPictureItem15"
        Me.ButtonPictureItem15.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(2)
        Me.ButtonPictureItem15.Size = New System.Drawing.Size(24, 24)
        Me.ButtonPictureItem15.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ButtonPictureItem15.TabIndex = 75
        Me.ButtonPictureItem15.Tag = "14"
        '
        'ButtonPictureItem2
        '
        Me.ButtonPictureItem2.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonPictureItem2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonPictureItem2.ColorTable = DevComponents.DotNetBar.eButtonColor.Flat
        Me.ButtonPictureItem2.Image = My.Resources.Resources.Image16
        Me.ButtonPictureItem2.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonPictureItem2.Location = New System.Drawing.Point(424, 324)
        Me.ButtonPictureItem2.Name = "ButtonPictureItem2"
        Me.ButtonPictureItem2.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(2)
        Me.ButtonPictureItem2.Size = New System.Drawing.Size(24, 24)
        Me.ButtonPictureItem2.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ButtonPictureItem2.TabIndex = 23
        Me.ButtonPictureItem2.Tag = "1"
        '
        'ButtonPictureItem3
        '
        Me.ButtonPictureItem3.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonPictureItem3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonPictureItem3.ColorTable = DevComponents.DotNetBar.eButtonColor.Flat
        Me.ButtonPictureItem3.Image = My.Resources.Resources.Image16
        Me.ButtonPictureItem3.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonPictureItem3.Location = New System.Drawing.Point(424, 390)
        Me.ButtonPictureItem3.Name = "ButtonPictureItem3"
        Me.ButtonPictureItem3.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(2)
        Me.ButtonPictureItem3.Size = New System.Drawing.Size(24, 24)
        Me.ButtonPictureItem3.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ButtonPictureItem3.TabIndex = 27
        Me.ButtonPictureItem3.Tag = "2"
        '
        'ButtonPictureItem4
        '
        Me.ButtonPictureItem4.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonPictureItem4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonPictureItem4.ColorTable = DevComponents.DotNetBar.eButtonColor.Flat
        Me.ButtonPictureItem4.Image = My.Resources.Resources.Image16
        Me.ButtonPictureItem4.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonPictureItem4.Location = New System.Drawing.Point(424, 456)
        Me.ButtonPictureItem4.Name = "ButtonPictureItem4"
        Me.ButtonPictureItem4.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(2)
        Me.ButtonPictureItem4.Size = New System.Drawing.Size(24, 24)
        Me.ButtonPictureItem4.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ButtonPictureItem4.TabIndex = 31
        Me.ButtonPictureItem4.Tag = "3"
        '
        'ButtonPictureItem5
        '
        Me.ButtonPictureItem5.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonPictureItem5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonPictureItem5.ColorTable = DevComponents.DotNetBar.eButtonColor.Flat
        Me.ButtonPictureItem5.Image = My.Resources.Resources.Image16
        Me.ButtonPictureItem5.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonPictureItem5.Location = New System.Drawing.Point(424, 522)
        Me.ButtonPictureItem5.Name = "ButtonPictureItem5"
        Me.ButtonPictureItem5.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(2)
        Me.ButtonPictureItem5.Size = New System.Drawing.Size(24, 24)
        Me.ButtonPictureItem5.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ButtonPictureItem5.TabIndex = 35
        Me.ButtonPictureItem5.Tag = "4"
        '
        'ButtonPictureItem6
        '
        Me.ButtonPictureItem6.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonPictureItem6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonPictureItem6.ColorTable = DevComponents.DotNetBar.eButtonColor.Flat
        Me.ButtonPictureItem6.Image = My.Resources.Resources.Image16
        Me.ButtonPictureItem6.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonPictureItem6.Location = New System.Drawing.Point(424, 588)
        Me.ButtonPictureItem6.Name = "ButtonPictureItem6"
        Me.ButtonPictureItem6.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(2)
        Me.ButtonPictureItem6.Size = New System.Drawing.Size(24, 24)
        Me.ButtonPictureItem6.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ButtonPictureItem6.TabIndex = 39
        Me.ButtonPictureItem6.Tag = "5"
        '
        'ButtonPictureItem7
        '
        Me.ButtonPictureItem7.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonPictureItem7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonPictureItem7.ColorTable = DevComponents.DotNetBar.eButtonColor.Flat
        Me.ButtonPictureItem7.Image = My.Resources.Resources.Image16
        Me.ButtonPictureItem7.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonPictureItem7.Location = New System.Drawing.Point(424, 657)
        Me.ButtonPictureItem7.Name = "ButtonPictureItem7"
        Me.ButtonPictureItem7.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(2)
        Me.ButtonPictureItem7.Size = New System.Drawing.Size(24, 24)
        Me.ButtonPictureItem7.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ButtonPictureItem7.TabIndex = 43
        Me.ButtonPictureItem7.Tag = "6"
        '
        'ButtonPictureItem8
        '
        Me.ButtonPictureItem8.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonPictureItem8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonPictureItem8.ColorTable = DevComponents.DotNetBar.eButtonColor.Flat
        Me.ButtonPictureItem8.Image = My.Resources.Resources.Image16
        Me.ButtonPictureItem8.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonPictureItem8.Location = New System.Drawing.Point(424, 720)
        Me.ButtonPictureItem8.Name = "ButtonPictureItem8"
        Me.ButtonPictureItem8.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(2)
        Me.ButtonPictureItem8.Size = New System.Drawing.Size(24, 24)
        Me.ButtonPictureItem8.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ButtonPictureItem8.TabIndex = 47
        Me.ButtonPictureItem8.Tag = "7"
        '
        'ButtonPictureItem9
        '
        Me.ButtonPictureItem9.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonPictureItem9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonPictureItem9.ColorTable = DevComponents.DotNetBar.eButtonColor.Flat
        Me.ButtonPictureItem9.Image = My.Resources.Resources.Image16
        Me.ButtonPictureItem9.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonPictureItem9.Location = New System.Drawing.Point(424, 786)
        Me.ButtonPictureItem9.Name = "ButtonPictureItem9"
        Me.ButtonPictureItem9.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(2)
        Me.ButtonPictureItem9.Size = New System.Drawing.Size(24, 24)
        Me.ButtonPictureItem9.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ButtonPictureItem9.TabIndex = 51
        Me.ButtonPictureItem9.Tag = "8"
        '
        'ButtonPictureItem10
        '
        Me.ButtonPictureItem10.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonPictureItem10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonPictureItem10.ColorTable = DevComponents.DotNetBar.eButtonColor.Flat
        Me.ButtonPictureItem10.Image = My.Resources.Resources.Image16
        Me.ButtonPictureItem10.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonPictureItem10.Location = New System.Drawing.Point(424, 852)
        Me.ButtonPictureItem10.Name = "ButtonPictureItem10"
        Me.ButtonPictureItem10.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(2)
        Me.ButtonPictureItem10.Size = New System.Drawing.Size(24, 24)
        Me.ButtonPictureItem10.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ButtonPictureItem10.TabIndex = 55
        Me.ButtonPictureItem10.Tag = "9"
        '
        'ButtonPictureItem1
        '
        Me.ButtonPictureItem1.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonPictureItem1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonPictureItem1.ColorTable = DevComponents.DotNetBar.eButtonColor.Flat
        Me.ButtonPictureItem1.Image = My.Resources.Resources.Image16
        Me.ButtonPictureItem1.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonPictureItem1.Location = New System.Drawing.Point(424, 258)
        Me.ButtonPictureItem1.Name = "ButtonPictureItem1"
        Me.ButtonPictureItem1.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(2)
        Me.ButtonPictureItem1.Size = New System.Drawing.Size(24, 24)
        Me.ButtonPictureItem1.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ButtonPictureItem1.TabIndex = 19
        Me.ButtonPictureItem1.Tag = "0"
        '
        'ButtonPictureQuestion
        '
        Me.ButtonPictureQuestion.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonPictureQuestion.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonPictureQuestion.ColorTable = DevComponents.DotNetBar.eButtonColor.Flat
        Me.ButtonPictureQuestion.Image = My.Resources.Resources.Image16
        Me.ButtonPictureQuestion.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonPictureQuestion.Location = New System.Drawing.Point(421, 110)
        Me.ButtonPictureQuestion.Name = "ButtonPictureQuestion"
        Me.ButtonPictureQuestion.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(2)
        Me.ButtonPictureQuestion.Size = New System.Drawing.Size(24, 24)
        Me.ButtonPictureQuestion.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ButtonPictureQuestion.TabIndex = 9
        '
        'PictureBoxItem2
        '
        Me.PictureBoxItem2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBoxItem2.BackColor = System.Drawing.Color.White
        Me.PictureBoxItem2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBoxItem2.Location = New System.Drawing.Point(358, 288)
        Me.PictureBoxItem2.Name = "PictureBoxItem2"
        Me.PictureBoxItem2.Size = New System.Drawing.Size(60, 60)
        Me.PictureBoxItem2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxItem2.TabIndex = 251
        Me.PictureBoxItem2.TabStop = False
        Me.PictureBoxItem2.Tag = "1"
        '
        'PictureBoxItem3
        '
        Me.PictureBoxItem3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBoxItem3.BackColor = System.Drawing.Color.White
        Me.PictureBoxItem3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBoxItem3.Location = New System.Drawing.Point(358, 354)
        Me.PictureBoxItem3.Name = "PictureBoxItem3"
        Me.PictureBoxItem3.Size = New System.Drawing.Size(60, 60)
        Me.PictureBoxItem3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxItem3.TabIndex = 250
        Me.PictureBoxItem3.TabStop = False
        Me.PictureBoxItem3.Tag = "2"
        '
        'PictureBoxItem4
        '
        Me.PictureBoxItem4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBoxItem4.BackColor = System.Drawing.Color.White
        Me.PictureBoxItem4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBoxItem4.Location = New System.Drawing.Point(358, 420)
        Me.PictureBoxItem4.Name = "PictureBoxItem4"
        Me.PictureBoxItem4.Size = New System.Drawing.Size(60, 60)
        Me.PictureBoxItem4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxItem4.TabIndex = 249
        Me.PictureBoxItem4.TabStop = False
        Me.PictureBoxItem4.Tag = "3"
        '
        'PictureBoxItem5
        '
        Me.PictureBoxItem5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBoxItem5.BackColor = System.Drawing.Color.White
        Me.PictureBoxItem5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBoxItem5.Location = New System.Drawing.Point(358, 486)
        Me.PictureBoxItem5.Name = "PictureBoxItem5"
        Me.PictureBoxItem5.Size = New System.Drawing.Size(60, 60)
        Me.PictureBoxItem5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxItem5.TabIndex = 248
        Me.PictureBoxItem5.TabStop = False
        Me.PictureBoxItem5.Tag = "4"
        '
        'PictureBoxItem6
        '
        Me.PictureBoxItem6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBoxItem6.BackColor = System.Drawing.Color.White
        Me.PictureBoxItem6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBoxItem6.Location = New System.Drawing.Point(358, 552)
        Me.PictureBoxItem6.Name = "PictureBoxItem6"
        Me.PictureBoxItem6.Size = New System.Drawing.Size(60, 60)
        Me.PictureBoxItem6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxItem6.TabIndex = 247
        Me.PictureBoxItem6.TabStop = False
        Me.PictureBoxItem6.Tag = "5"
        '
        'PictureBoxItem7
        '
        Me.PictureBoxItem7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBoxItem7.BackColor = System.Drawing.Color.White
        Me.PictureBoxItem7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBoxItem7.Location = New System.Drawing.Point(358, 618)
        Me.PictureBoxItem7.Name = "PictureBoxItem7"
        Me.PictureBoxItem7.Size = New System.Drawing.Size(60, 60)
        Me.PictureBoxItem7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxItem7.TabIndex = 246
        Me.PictureBoxItem7.TabStop = False
        Me.PictureBoxItem7.Tag = "6"
        '
        'PictureBoxItem8
        '
        Me.PictureBoxItem8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBoxItem8.BackColor = System.Drawing.Color.White
        Me.PictureBoxItem8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBoxItem8.Location = New System.Drawing.Point(358, 684)
        Me.PictureBoxItem8.Name = "PictureBoxItem8"
        Me.PictureBoxItem8.Size = New System.Drawing.Size(60, 60)
        Me.PictureBoxItem8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxItem8.TabIndex = 245
        Me.PictureBoxItem8.TabStop = False
        Me.PictureBoxItem8.Tag = "7"
        '
        'PictureBoxItem9
        '
        Me.PictureBoxItem9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBoxItem9.BackColor = System.Drawing.Color.White
        Me.PictureBoxItem9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBoxItem9.Location = New System.Drawing.Point(358, 750)
        Me.PictureBoxItem9.Name = "PictureBoxItem9"
        Me.PictureBoxItem9.Size = New System.Drawing.Size(60, 60)
        Me.PictureBoxItem9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxItem9.TabIndex = 244
        Me.PictureBoxItem9.TabStop = False
        Me.PictureBoxItem9.Tag = "8"
        '
        'PictureBoxItem10
        '
        Me.PictureBoxItem10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBoxItem10.BackColor = System.Drawing.Color.White
        Me.PictureBoxItem10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBoxItem10.Location = New System.Drawing.Point(358, 816)
        Me.PictureBoxItem10.Name = "PictureBoxItem10"
        Me.PictureBoxItem10.Size = New System.Drawing.Size(60, 60)
        Me.PictureBoxItem10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxItem10.TabIndex = 243
        Me.PictureBoxItem10.TabStop = False
        Me.PictureBoxItem10.Tag = "9"
        '
        'PictureBoxItem11
        '
        Me.PictureBoxItem11.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBoxItem11.BackColor = System.Drawing.Color.White
        Me.PictureBoxItem11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBoxItem11.Location = New System.Drawing.Point(358, 882)
        Me.PictureBoxItem11.Name = "PictureBoxItem11"
        Me.PictureBoxItem11.Size = New System.Drawing.Size(60, 60)
        Me.PictureBoxItem11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxItem11.TabIndex = 242
        Me.PictureBoxItem11.TabStop = False
        Me.PictureBoxItem11.Tag = "10"
        '
        'PictureBoxItem12
        '
        Me.PictureBoxItem12.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBoxItem12.BackColor = System.Drawing.Color.White
        Me.PictureBoxItem12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBoxItem12.Location = New System.Drawing.Point(358, 948)
        Me.PictureBoxItem12.Name = "PictureBoxItem12"
        Me.PictureBoxItem12.Size = New System.Drawing.Size(60, 60)
        Me.PictureBoxItem12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxItem12.TabIndex = 241
        Me.PictureBoxItem12.TabStop = False
        Me.PictureBoxItem12.Tag = "11"
        '
        'PictureBoxItem13
        '
        Me.PictureBoxItem13.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBoxItem13.BackColor = System.Drawing.Color.White
        Me.PictureBoxItem13.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBoxItem13.Location = New System.Drawing.Point(358, 1014)
        Me.PictureBoxItem13.Name = "PictureBoxItem13"
        Me.PictureBoxItem13.Size = New System.Drawing.Size(60, 60)
        Me.PictureBoxItem13.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxItem13.TabIndex = 240
        Me.PictureBoxItem13.TabStop = False
        Me.PictureBoxItem13.Tag = "12"
        '
        'PictureBoxItem14
        '
        Me.PictureBoxItem14.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBoxItem14.BackColor = System.Drawing.Color.White
        Me.PictureBoxItem14.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBoxItem14.Location = New System.Drawing.Point(358, 1080)
        Me.PictureBoxItem14.Name = "PictureBoxItem14"
        Me.PictureBoxItem14.Size = New System.Drawing.Size(60, 60)
        Me.PictureBoxItem14.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxItem14.TabIndex = 239
        Me.PictureBoxItem14.TabStop = False
        Me.PictureBoxItem14.Tag = "13"
        '
        'PictureBoxItem15
        '
        Me.PictureBoxItem15.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBoxItem15.BackColor = System.Drawing.Color.White
        Me.PictureBoxItem15.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBoxItem15.Location = New System.Drawing.Point(358, 1146)
        Me.PictureBoxItem15.Name = "PictureBoxItem15"
        Me.PictureBoxItem15.Size = New System.Drawing.Size(60, 60)
        Me.PictureBoxItem15.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxItem15.TabIndex = 238
        Me.PictureBoxItem15.TabStop = False
        Me.PictureBoxItem15.Tag = "14"
        '
        'Label16
        '
        Me.Label16.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Location = New System.Drawing.Point(355, 58)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(43, 13)
        Me.Label16.TabIndex = 8
        Me.Label16.Text = "Picture:"
        '
        'ComboBoxAlignment
        '
        Me.ComboBoxAlignment.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBoxAlignment.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxAlignment.FormattingEnabled = True
        Me.ComboBoxAlignment.Items.AddRange(New Object() {"Top Left", "Top Center", "Top Right", "Left of Text", "Right of Text", "Bottom Left", "Bottom Center", "Bottom Right"})
        Me.ComboBoxAlignment.Location = New System.Drawing.Point(358, 157)
        Me.ComboBoxAlignment.Name = "ComboBoxAlignment"
        Me.ComboBoxAlignment.Size = New System.Drawing.Size(90, 21)
        Me.ComboBoxAlignment.TabIndex = 11
        '
        'Label22
        '
        Me.Label22.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Location = New System.Drawing.Point(355, 141)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(68, 13)
        Me.Label22.TabIndex = 10
        Me.Label22.Text = "Picture align:"
        '
        'PictureBoxQuestion
        '
        Me.PictureBoxQuestion.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBoxQuestion.BackColor = System.Drawing.Color.White
        Me.PictureBoxQuestion.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBoxQuestion.Location = New System.Drawing.Point(358, 74)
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
        Me.PictureBoxItem1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBoxItem1.Location = New System.Drawing.Point(358, 222)
        Me.PictureBoxItem1.Name = "PictureBoxItem1"
        Me.PictureBoxItem1.Size = New System.Drawing.Size(60, 60)
        Me.PictureBoxItem1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxItem1.TabIndex = 230
        Me.PictureBoxItem1.TabStop = False
        Me.PictureBoxItem1.Tag = "0"
        '
        'TextLevel
        '
        Me.TextLevel.ContextMenuDefault = Nothing
        Me.TextLevel.ContextMenuStripDefault = Nothing
        Me.TextLevel.Location = New System.Drawing.Point(56, 22)
        Me.TextLevel.MaxLength = 20
        Me.TextLevel.Multiline = False
        Me.TextLevel.Name = "TextLevel"
        Me.TextLevel.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.TextLevel.ShowCutCopyPasteContextMenu = False
        Me.TextLevel.ShowCutCopyPasteContextMenuStrip = False
        Me.TextLevel.Size = New System.Drawing.Size(150, 22)
        Me.TextLevel.TabIndex = 3
        Me.TextLevel.Text = ""
        Me.TextLevel.UnderlineYOffset = 0
        Me.TextLevel.UseAccurateBaselineOffsetMethod = False
        Me.TextLevel.UseUndoCompatibleTextAccess = False
        '
        'LabelLevel
        '
        Me.LabelLevel.AutoSize = True
        Me.LabelLevel.Location = New System.Drawing.Point(53, 6)
        Me.LabelLevel.Name = "LabelLevel"
        Me.LabelLevel.Size = New System.Drawing.Size(36, 13)
        Me.LabelLevel.TabIndex = 2
        Me.LabelLevel.Text = "Level:"
        '
        'TextCategory
        '
        Me.TextCategory.ContextMenuDefault = Nothing
        Me.TextCategory.ContextMenuStripDefault = Nothing
        Me.TextCategory.Location = New System.Drawing.Point(222, 22)
        Me.TextCategory.MaxLength = 50
        Me.TextCategory.Multiline = False
        Me.TextCategory.Name = "TextCategory"
        Me.TextCategory.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.TextCategory.ShowCutCopyPasteContextMenu = False
        Me.TextCategory.ShowCutCopyPasteContextMenuStrip = False
        Me.TextCategory.Size = New System.Drawing.Size(224, 22)
        Me.TextCategory.TabIndex = 5
        Me.TextCategory.Text = ""
        Me.TextCategory.UnderlineYOffset = 0
        Me.TextCategory.UseAccurateBaselineOffsetMethod = False
        Me.TextCategory.UseUndoCompatibleTextAccess = False
        '
        'LabelCategory
        '
        Me.LabelCategory.AutoSize = True
        Me.LabelCategory.Location = New System.Drawing.Point(219, 6)
        Me.LabelCategory.Name = "LabelCategory"
        Me.LabelCategory.Size = New System.Drawing.Size(52, 13)
        Me.LabelCategory.TabIndex = 4
        Me.LabelCategory.Text = "Category:"
        '
        'CheckBoxKeepTogether
        '
        Me.CheckBoxKeepTogether.AutoSize = True
        Me.CheckBoxKeepTogether.Checked = True
        Me.CheckBoxKeepTogether.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxKeepTogether.Location = New System.Drawing.Point(58, 195)
        Me.CheckBoxKeepTogether.Name = "CheckBoxKeepTogether"
        Me.CheckBoxKeepTogether.Size = New System.Drawing.Size(93, 17)
        Me.CheckBoxKeepTogether.TabIndex = 13
        Me.CheckBoxKeepTogether.Text = "Keep together"
        Me.CheckBoxKeepTogether.UseVisualStyleBackColor = True
        '
        'TextItem15
        '
        Me.TextItem15.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextItem15.ContextMenuDefault = Nothing
        Me.TextItem15.ContextMenuStripDefault = Nothing
        Me.TextItem15.Location = New System.Drawing.Point(99, 1146)
        Me.TextItem15.MaxLength = 500
        Me.TextItem15.Name = "TextItem15"
        Me.TextItem15.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextItem15.ShowCutCopyPasteContextMenu = False
        Me.TextItem15.ShowCutCopyPasteContextMenuStrip = False
        Me.TextItem15.Size = New System.Drawing.Size(252, 60)
        Me.TextItem15.TabIndex = 74
        Me.TextItem15.Text = ""
        Me.TextItem15.UnderlineYOffset = 0
        Me.TextItem15.UseAccurateBaselineOffsetMethod = False
        Me.TextItem15.UseUndoCompatibleTextAccess = False
        '
        'TextItem14
        '
        Me.TextItem14.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextItem14.ContextMenuDefault = Nothing
        Me.TextItem14.ContextMenuStripDefault = Nothing
        Me.TextItem14.Location = New System.Drawing.Point(99, 1080)
        Me.TextItem14.MaxLength = 500
        Me.TextItem14.Name = "TextItem14"
        Me.TextItem14.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextItem14.ShowCutCopyPasteContextMenu = False
        Me.TextItem14.ShowCutCopyPasteContextMenuStrip = False
        Me.TextItem14.Size = New System.Drawing.Size(252, 60)
        Me.TextItem14.TabIndex = 70
        Me.TextItem14.Text = ""
        Me.TextItem14.UnderlineYOffset = 0
        Me.TextItem14.UseAccurateBaselineOffsetMethod = False
        Me.TextItem14.UseUndoCompatibleTextAccess = False
        '
        'TextItem13
        '
        Me.TextItem13.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextItem13.ContextMenuDefault = Nothing
        Me.TextItem13.ContextMenuStripDefault = Nothing
        Me.TextItem13.Location = New System.Drawing.Point(99, 1014)
        Me.TextItem13.MaxLength = 500
        Me.TextItem13.Name = "TextItem13"
        Me.TextItem13.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextItem13.ShowCutCopyPasteContextMenu = False
        Me.TextItem13.ShowCutCopyPasteContextMenuStrip = False
        Me.TextItem13.Size = New System.Drawing.Size(252, 60)
        Me.TextItem13.TabIndex = 66
        Me.TextItem13.Text = ""
        Me.TextItem13.UnderlineYOffset = 0
        Me.TextItem13.UseAccurateBaselineOffsetMethod = False
        Me.TextItem13.UseUndoCompatibleTextAccess = False
        '
        'TextItem12
        '
        Me.TextItem12.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextItem12.ContextMenuDefault = Nothing
        Me.TextItem12.ContextMenuStripDefault = Nothing
        Me.TextItem12.Location = New System.Drawing.Point(99, 948)
        Me.TextItem12.MaxLength = 500
        Me.TextItem12.Name = "TextItem12"
        Me.TextItem12.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextItem12.ShowCutCopyPasteContextMenu = False
        Me.TextItem12.ShowCutCopyPasteContextMenuStrip = False
        Me.TextItem12.Size = New System.Drawing.Size(252, 60)
        Me.TextItem12.TabIndex = 62
        Me.TextItem12.Text = ""
        Me.TextItem12.UnderlineYOffset = 0
        Me.TextItem12.UseAccurateBaselineOffsetMethod = False
        Me.TextItem12.UseUndoCompatibleTextAccess = False
        '
        'TextItem11
        '
        Me.TextItem11.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextItem11.ContextMenuDefault = Nothing
        Me.TextItem11.ContextMenuStripDefault = Nothing
        Me.TextItem11.Location = New System.Drawing.Point(99, 882)
        Me.TextItem11.MaxLength = 500
        Me.TextItem11.Name = "TextItem11"
        Me.TextItem11.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextItem11.ShowCutCopyPasteContextMenu = False
        Me.TextItem11.ShowCutCopyPasteContextMenuStrip = False
        Me.TextItem11.Size = New System.Drawing.Size(252, 60)
        Me.TextItem11.TabIndex = 58
        Me.TextItem11.Text = ""
        Me.TextItem11.UnderlineYOffset = 0
        Me.TextItem11.UseAccurateBaselineOffsetMethod = False
        Me.TextItem11.UseUndoCompatibleTextAccess = False
        '
        'TextItem10
        '
        Me.TextItem10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextItem10.ContextMenuDefault = Nothing
        Me.TextItem10.ContextMenuStripDefault = Nothing
        Me.TextItem10.Location = New System.Drawing.Point(99, 816)
        Me.TextItem10.MaxLength = 500
        Me.TextItem10.Name = "TextItem10"
        Me.TextItem10.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextItem10.ShowCutCopyPasteContextMenu = False
        Me.TextItem10.ShowCutCopyPasteContextMenuStrip = False
        Me.TextItem10.Size = New System.Drawing.Size(252, 60)
        Me.TextItem10.TabIndex = 54
        Me.TextItem10.Text = ""
        Me.TextItem10.UnderlineYOffset = 0
        Me.TextItem10.UseAccurateBaselineOffsetMethod = False
        Me.TextItem10.UseUndoCompatibleTextAccess = False
        '
        'TextItem9
        '
        Me.TextItem9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextItem9.ContextMenuDefault = Nothing
        Me.TextItem9.ContextMenuStripDefault = Nothing
        Me.TextItem9.Location = New System.Drawing.Point(99, 750)
        Me.TextItem9.MaxLength = 500
        Me.TextItem9.Name = "TextItem9"
        Me.TextItem9.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextItem9.ShowCutCopyPasteContextMenu = False
        Me.TextItem9.ShowCutCopyPasteContextMenuStrip = False
        Me.TextItem9.Size = New System.Drawing.Size(252, 60)
        Me.TextItem9.TabIndex = 50
        Me.TextItem9.Text = ""
        Me.TextItem9.UnderlineYOffset = 0
        Me.TextItem9.UseAccurateBaselineOffsetMethod = False
        Me.TextItem9.UseUndoCompatibleTextAccess = False
        '
        'TextItem8
        '
        Me.TextItem8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextItem8.ContextMenuDefault = Nothing
        Me.TextItem8.ContextMenuStripDefault = Nothing
        Me.TextItem8.Location = New System.Drawing.Point(99, 684)
        Me.TextItem8.MaxLength = 500
        Me.TextItem8.Name = "TextItem8"
        Me.TextItem8.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextItem8.ShowCutCopyPasteContextMenu = False
        Me.TextItem8.ShowCutCopyPasteContextMenuStrip = False
        Me.TextItem8.Size = New System.Drawing.Size(252, 60)
        Me.TextItem8.TabIndex = 46
        Me.TextItem8.Text = ""
        Me.TextItem8.UnderlineYOffset = 0
        Me.TextItem8.UseAccurateBaselineOffsetMethod = False
        Me.TextItem8.UseUndoCompatibleTextAccess = False
        '
        'TextItem6
        '
        Me.TextItem6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextItem6.ContextMenuDefault = Nothing
        Me.TextItem6.ContextMenuStripDefault = Nothing
        Me.TextItem6.Location = New System.Drawing.Point(99, 552)
        Me.TextItem6.MaxLength = 500
        Me.TextItem6.Name = "TextItem6"
        Me.TextItem6.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextItem6.ShowCutCopyPasteContextMenu = False
        Me.TextItem6.ShowCutCopyPasteContextMenuStrip = False
        Me.TextItem6.Size = New System.Drawing.Size(252, 60)
        Me.TextItem6.TabIndex = 38
        Me.TextItem6.Text = ""
        Me.TextItem6.UnderlineYOffset = 0
        Me.TextItem6.UseAccurateBaselineOffsetMethod = False
        Me.TextItem6.UseUndoCompatibleTextAccess = False
        '
        'TextItem7
        '
        Me.TextItem7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextItem7.ContextMenuDefault = Nothing
        Me.TextItem7.ContextMenuStripDefault = Nothing
        Me.TextItem7.Location = New System.Drawing.Point(99, 618)
        Me.TextItem7.MaxLength = 500
        Me.TextItem7.Name = "TextItem7"
        Me.TextItem7.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextItem7.ShowCutCopyPasteContextMenu = False
        Me.TextItem7.ShowCutCopyPasteContextMenuStrip = False
        Me.TextItem7.Size = New System.Drawing.Size(252, 60)
        Me.TextItem7.TabIndex = 42
        Me.TextItem7.Text = ""
        Me.TextItem7.UnderlineYOffset = 0
        Me.TextItem7.UseAccurateBaselineOffsetMethod = False
        Me.TextItem7.UseUndoCompatibleTextAccess = False
        '
        'TextItem5
        '
        Me.TextItem5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextItem5.ContextMenuDefault = Nothing
        Me.TextItem5.ContextMenuStripDefault = Nothing
        Me.TextItem5.Location = New System.Drawing.Point(99, 486)
        Me.TextItem5.MaxLength = 500
        Me.TextItem5.Name = "TextItem5"
        Me.TextItem5.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextItem5.ShowCutCopyPasteContextMenu = False
        Me.TextItem5.ShowCutCopyPasteContextMenuStrip = False
        Me.TextItem5.Size = New System.Drawing.Size(252, 60)
        Me.TextItem5.TabIndex = 34
        Me.TextItem5.Text = ""
        Me.TextItem5.UnderlineYOffset = 0
        Me.TextItem5.UseAccurateBaselineOffsetMethod = False
        Me.TextItem5.UseUndoCompatibleTextAccess = False
        '
        'TextItem4
        '
        Me.TextItem4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextItem4.ContextMenuDefault = Nothing
        Me.TextItem4.ContextMenuStripDefault = Nothing
        Me.TextItem4.Location = New System.Drawing.Point(99, 420)
        Me.TextItem4.MaxLength = 500
        Me.TextItem4.Name = "TextItem4"
        Me.TextItem4.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextItem4.ShowCutCopyPasteContextMenu = False
        Me.TextItem4.ShowCutCopyPasteContextMenuStrip = False
        Me.TextItem4.Size = New System.Drawing.Size(252, 60)
        Me.TextItem4.TabIndex = 30
        Me.TextItem4.Text = ""
        Me.TextItem4.UnderlineYOffset = 0
        Me.TextItem4.UseAccurateBaselineOffsetMethod = False
        Me.TextItem4.UseUndoCompatibleTextAccess = False
        '
        'TextItem3
        '
        Me.TextItem3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextItem3.ContextMenuDefault = Nothing
        Me.TextItem3.ContextMenuStripDefault = Nothing
        Me.TextItem3.Location = New System.Drawing.Point(99, 354)
        Me.TextItem3.MaxLength = 500
        Me.TextItem3.Name = "TextItem3"
        Me.TextItem3.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextItem3.ShowCutCopyPasteContextMenu = False
        Me.TextItem3.ShowCutCopyPasteContextMenuStrip = False
        Me.TextItem3.Size = New System.Drawing.Size(252, 60)
        Me.TextItem3.TabIndex = 26
        Me.TextItem3.Text = ""
        Me.TextItem3.UnderlineYOffset = 0
        Me.TextItem3.UseAccurateBaselineOffsetMethod = False
        Me.TextItem3.UseUndoCompatibleTextAccess = False
        '
        'TextItem2
        '
        Me.TextItem2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextItem2.ContextMenuDefault = Nothing
        Me.TextItem2.ContextMenuStripDefault = Nothing
        Me.TextItem2.Location = New System.Drawing.Point(99, 288)
        Me.TextItem2.MaxLength = 500
        Me.TextItem2.Name = "TextItem2"
        Me.TextItem2.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextItem2.ShowCutCopyPasteContextMenu = False
        Me.TextItem2.ShowCutCopyPasteContextMenuStrip = False
        Me.TextItem2.Size = New System.Drawing.Size(252, 60)
        Me.TextItem2.TabIndex = 22
        Me.TextItem2.Text = ""
        Me.TextItem2.UnderlineYOffset = 0
        Me.TextItem2.UseAccurateBaselineOffsetMethod = False
        Me.TextItem2.UseUndoCompatibleTextAccess = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(13, 357)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(16, 13)
        Me.Label3.TabIndex = 24
        Me.Label3.Text = "c."
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(13, 291)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(16, 13)
        Me.Label2.TabIndex = 20
        Me.Label2.Text = "b."
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(13, 1149)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(16, 13)
        Me.Label11.TabIndex = 72
        Me.Label11.Text = "o."
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(13, 951)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(16, 13)
        Me.Label14.TabIndex = 60
        Me.Label14.Text = "1."
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(13, 1083)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(16, 13)
        Me.Label12.TabIndex = 68
        Me.Label12.Text = "n."
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(11, 1017)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(18, 13)
        Me.Label13.TabIndex = 64
        Me.Label13.Text = "m."
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(13, 423)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(16, 13)
        Me.Label4.TabIndex = 28
        Me.Label4.Text = "d."
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(13, 885)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(16, 13)
        Me.Label15.TabIndex = 56
        Me.Label15.Text = "k."
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(13, 489)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(16, 13)
        Me.Label5.TabIndex = 32
        Me.Label5.Text = "e."
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(15, 819)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(12, 13)
        Me.Label10.TabIndex = 52
        Me.Label10.Text = "j."
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(15, 555)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(13, 13)
        Me.Label6.TabIndex = 36
        Me.Label6.Text = "f."
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(15, 753)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(12, 13)
        Me.Label9.TabIndex = 48
        Me.Label9.Text = "i."
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(13, 621)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(16, 13)
        Me.Label7.TabIndex = 40
        Me.Label7.Text = "g."
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(13, 687)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(16, 13)
        Me.Label8.TabIndex = 44
        Me.Label8.Text = "h."
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(7, 6)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(39, 13)
        Me.Label19.TabIndex = 0
        Me.Label19.Text = "Marks:"
        '
        'TextItem1
        '
        Me.TextItem1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextItem1.ContextMenuDefault = Nothing
        Me.TextItem1.ContextMenuStripDefault = Nothing
        Me.TextItem1.Location = New System.Drawing.Point(99, 222)
        Me.TextItem1.MaxLength = 500
        Me.TextItem1.Name = "TextItem1"
        Me.TextItem1.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextItem1.ShowCutCopyPasteContextMenu = False
        Me.TextItem1.ShowCutCopyPasteContextMenuStrip = False
        Me.TextItem1.Size = New System.Drawing.Size(252, 60)
        Me.TextItem1.TabIndex = 18
        Me.TextItem1.Text = ""
        Me.TextItem1.UnderlineYOffset = 0
        Me.TextItem1.UseAccurateBaselineOffsetMethod = False
        Me.TextItem1.UseUndoCompatibleTextAccess = False
        '
        'TextMarks
        '
        Me.TextMarks.ContextMenuDefault = Nothing
        Me.TextMarks.ContextMenuStripDefault = Nothing
        Me.TextMarks.Location = New System.Drawing.Point(10, 22)
        Me.TextMarks.MaxLength = 3
        Me.TextMarks.Multiline = False
        Me.TextMarks.Name = "TextMarks"
        Me.TextMarks.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.TextMarks.ShowCutCopyPasteContextMenu = False
        Me.TextMarks.ShowCutCopyPasteContextMenuStrip = False
        Me.TextMarks.Size = New System.Drawing.Size(30, 22)
        Me.TextMarks.TabIndex = 1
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
        Me.TextQuestion.ContextMenuDefault = Nothing
        Me.TextQuestion.ContextMenuStripDefault = Nothing
        Me.TextQuestion.Location = New System.Drawing.Point(10, 74)
        Me.TextQuestion.MaxLength = 1000
        Me.TextQuestion.Name = "TextQuestion"
        Me.TextQuestion.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextQuestion.ShowCutCopyPasteContextMenu = False
        Me.TextQuestion.ShowCutCopyPasteContextMenuStrip = False
        Me.TextQuestion.Size = New System.Drawing.Size(342, 104)
        Me.TextQuestion.TabIndex = 7
        Me.TextQuestion.Text = ""
        Me.TextQuestion.UnderlineYOffset = 0
        Me.TextQuestion.UseAccurateBaselineOffsetMethod = False
        Me.TextQuestion.UseUndoCompatibleTextAccess = False
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(7, 58)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(52, 13)
        Me.Label18.TabIndex = 6
        Me.Label18.Text = "Question:"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(13, 225)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(16, 13)
        Me.Label20.TabIndex = 16
        Me.Label20.Text = "a."
        '
        'UIItemOrder
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Panel1)
        Me.Name = "UIItemOrder"
        Me.Size = New System.Drawing.Size(460, 1300)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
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
        CType(Me.PictureBoxItem13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxItem14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxItem15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxQuestion, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxItem1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
End Namespace
