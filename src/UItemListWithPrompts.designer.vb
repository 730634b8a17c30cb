Imports System.Windows.Forms

Namespace ZallaLor.ValraVo
Partial Class UItemListWithPrompts
    Inherits UTextItem

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(UItemListWithPrompts))
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.SplitContainer11 = New System.Windows.Forms.SplitContainer()
        Me.TextPrompt10 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        Me.TextItem10 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        Me.SplitContainer10 = New System.Windows.Forms.SplitContainer()
        Me.TextPrompt9 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        Me.TextItem9 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        Me.SplitContainer9 = New System.Windows.Forms.SplitContainer()
        Me.TextPrompt8 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        Me.TextItem8 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        Me.SplitContainer8 = New System.Windows.Forms.SplitContainer()
        Me.TextPrompt7 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        Me.TextItem7 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        Me.SplitContainer7 = New System.Windows.Forms.SplitContainer()
        Me.TextPrompt6 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        Me.TextItem6 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        Me.SplitContainer6 = New System.Windows.Forms.SplitContainer()
        Me.TextPrompt5 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        Me.TextItem5 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        Me.SplitContainer5 = New System.Windows.Forms.SplitContainer()
        Me.TextPrompt4 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        Me.TextItem4 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        Me.SplitContainer4 = New System.Windows.Forms.SplitContainer()
        Me.TextPrompt3 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        Me.TextItem3 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        Me.SplitContainer3 = New System.Windows.Forms.SplitContainer()
        Me.TextPrompt2 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        Me.TextItem2 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.TextPrompt1 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        Me.TextItem1 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        Me.ButtonShowMore = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.SplitContainer16 = New System.Windows.Forms.SplitContainer()
        Me.TextPrompt15 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        Me.TextItem15 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        Me.SplitContainer15 = New System.Windows.Forms.SplitContainer()
        Me.TextPrompt14 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        Me.TextItem14 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        Me.SplitContainer14 = New System.Windows.Forms.SplitContainer()
        Me.TextPrompt13 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        Me.TextItem13 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        Me.SplitContainer13 = New System.Windows.Forms.SplitContainer()
        Me.TextPrompt12 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        Me.TextItem12 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        Me.SplitContainer12 = New System.Windows.Forms.SplitContainer()
        Me.TextPrompt11 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        Me.TextItem11 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        Me.LabelItemTitle = New System.Windows.Forms.Label()
        Me.LabelTipHiddenText = New System.Windows.Forms.Label()
        Me.ButtonPictureQuestion = New DevComponents.DotNetBar.ButtonX()
        Me.TextLevel = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        Me.LabelLevel = New System.Windows.Forms.Label()
        Me.TextCategory = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        Me.LabelCategory = New System.Windows.Forms.Label()
        Me.ComboBoxAlignment = New System.Windows.Forms.ComboBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.CheckBoxKeepTogether = New System.Windows.Forms.CheckBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.TextMarks = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Picture1 = New System.Windows.Forms.PictureBox()
        Me.TextQuestion = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.MySuperTooltip1 = New MySuperTooltip()
        Me.Panel1.SuspendLayout()
        Me.SplitContainer11.Panel1.SuspendLayout()
        Me.SplitContainer11.Panel2.SuspendLayout()
        Me.SplitContainer11.SuspendLayout()
        Me.SplitContainer10.Panel1.SuspendLayout()
        Me.SplitContainer10.Panel2.SuspendLayout()
        Me.SplitContainer10.SuspendLayout()
        Me.SplitContainer9.Panel1.SuspendLayout()
        Me.SplitContainer9.Panel2.SuspendLayout()
        Me.SplitContainer9.SuspendLayout()
        Me.SplitContainer8.Panel1.SuspendLayout()
        Me.SplitContainer8.Panel2.SuspendLayout()
        Me.SplitContainer8.SuspendLayout()
        Me.SplitContainer7.Panel1.SuspendLayout()
        Me.SplitContainer7.Panel2.SuspendLayout()
        Me.SplitContainer7.SuspendLayout()
        Me.SplitContainer6.Panel1.SuspendLayout()
        Me.SplitContainer6.Panel2.SuspendLayout()
        Me.SplitContainer6.SuspendLayout()
        Me.SplitContainer5.Panel1.SuspendLayout()
        Me.SplitContainer5.Panel2.SuspendLayout()
        Me.SplitContainer5.SuspendLayout()
        Me.SplitContainer4.Panel1.SuspendLayout()
        Me.SplitContainer4.Panel2.SuspendLayout()
        Me.SplitContainer4.SuspendLayout()
        Me.SplitContainer3.Panel1.SuspendLayout()
        Me.SplitContainer3.Panel2.SuspendLayout()
        Me.SplitContainer3.SuspendLayout()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SplitContainer16.Panel1.SuspendLayout()
        Me.SplitContainer16.Panel2.SuspendLayout()
        Me.SplitContainer16.SuspendLayout()
        Me.SplitContainer15.Panel1.SuspendLayout()
        Me.SplitContainer15.Panel2.SuspendLayout()
        Me.SplitContainer15.SuspendLayout()
        Me.SplitContainer14.Panel1.SuspendLayout()
        Me.SplitContainer14.Panel2.SuspendLayout()
        Me.SplitContainer14.SuspendLayout()
        Me.SplitContainer13.Panel1.SuspendLayout()
        Me.SplitContainer13.Panel2.SuspendLayout()
        Me.SplitContainer13.SuspendLayout()
        Me.SplitContainer12.Panel1.SuspendLayout()
        Me.SplitContainer12.Panel2.SuspendLayout()
        Me.SplitContainer12.SuspendLayout()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RapidSpell1
        '
        Me.RapidSpell1.AutoCorrectEnabled = False
        Me.RapidSpell1.IgnoreIncorrectSentenceCapitalization = True
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(11, 75)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(17, 15)
        Me.Label14.TabIndex = 1
        Me.Label14.Text = "1."
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(11, 9)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(16, 15)
        Me.Label15.TabIndex = 0
        Me.Label15.Text = "k."
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(13, 874)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(13, 15)
        Me.Label10.TabIndex = 26
        Me.Label10.Text = "j."
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(13, 808)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(13, 15)
        Me.Label9.TabIndex = 25
        Me.Label9.Text = "i."
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(11, 273)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(17, 15)
        Me.Label11.TabIndex = 4
        Me.Label11.Text = "o."
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(11, 207)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(17, 15)
        Me.Label12.TabIndex = 3
        Me.Label12.Text = "n."
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(9, 141)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(21, 15)
        Me.Label13.TabIndex = 2
        Me.Label13.Text = "m."
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(11, 742)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(17, 15)
        Me.Label8.TabIndex = 24
        Me.Label8.Text = "h."
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(11, 676)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(17, 15)
        Me.Label7.TabIndex = 23
        Me.Label7.Text = "g."
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(13, 610)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(13, 15)
        Me.Label6.TabIndex = 22
        Me.Label6.Text = "f."
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(11, 544)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(17, 15)
        Me.Label5.TabIndex = 21
        Me.Label5.Text = "e."
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(11, 478)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(17, 15)
        Me.Label4.TabIndex = 20
        Me.Label4.Text = "d."
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(11, 411)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(16, 15)
        Me.Label3.TabIndex = 19
        Me.Label3.Text = "c."
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(11, 346)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(17, 15)
        Me.Label2.TabIndex = 18
        Me.Label2.Text = "b."
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(11, 280)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(17, 15)
        Me.Label1.TabIndex = 17
        Me.Label1.Text = "a."
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.AutoScrollMargin = New System.Drawing.Size(0, 10)
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.Panel1.Controls.Add(Me.SplitContainer11)
        Me.Panel1.Controls.Add(Me.SplitContainer10)
        Me.Panel1.Controls.Add(Me.SplitContainer9)
        Me.Panel1.Controls.Add(Me.SplitContainer8)
        Me.Panel1.Controls.Add(Me.SplitContainer7)
        Me.Panel1.Controls.Add(Me.SplitContainer6)
        Me.Panel1.Controls.Add(Me.SplitContainer5)
        Me.Panel1.Controls.Add(Me.SplitContainer4)
        Me.Panel1.Controls.Add(Me.SplitContainer3)
        Me.Panel1.Controls.Add(Me.SplitContainer2)
        Me.Panel1.Controls.Add(Me.SplitContainer1)
        Me.Panel1.Controls.Add(Me.ButtonShowMore)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Controls.Add(Me.LabelItemTitle)
        Me.Panel1.Controls.Add(Me.LabelTipHiddenText)
        Me.Panel1.Controls.Add(Me.ButtonPictureQuestion)
        Me.Panel1.Controls.Add(Me.TextLevel)
        Me.Panel1.Controls.Add(Me.LabelLevel)
        Me.Panel1.Controls.Add(Me.TextCategory)
        Me.Panel1.Controls.Add(Me.LabelCategory)
        Me.Panel1.Controls.Add(Me.ComboBoxAlignment)
        Me.Panel1.Controls.Add(Me.Label20)
        Me.Panel1.Controls.Add(Me.CheckBoxKeepTogether)
        Me.Panel1.Controls.Add(Me.Label19)
        Me.Panel1.Controls.Add(Me.TextMarks)
        Me.Panel1.Controls.Add(Me.Label16)
        Me.Panel1.Controls.Add(Me.Picture1)
        Me.Panel1.Controls.Add(Me.TextQuestion)
        Me.Panel1.Controls.Add(Me.Label17)
        Me.Panel1.Controls.Add(Me.Label18)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(460, 1320)
        Me.Panel1.TabIndex = 0
        '
        'SplitContainer11
        '
        Me.SplitContainer11.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer11.IsSplitterFixed = True
        Me.SplitContainer11.Location = New System.Drawing.Point(34, 874)
        Me.SplitContainer11.Name = "SplitContainer11"
        '
        'SplitContainer11.Panel1
        '
        Me.SplitContainer11.Panel1.Controls.Add(Me.TextPrompt10)
        '
        'SplitContainer11.Panel2
        '
        Me.SplitContainer11.Panel2.Controls.Add(Me.TextItem10)
        Me.SplitContainer11.Size = New System.Drawing.Size(412, 50)
        Me.SplitContainer11.SplitterDistance = 197
        Me.SplitContainer11.SplitterWidth = 14
        Me.SplitContainer11.TabIndex = 26
        '
        'TextPrompt10
        '
        Me.TextPrompt10.AutoWordSelection = True
        Me.TextPrompt10.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextPrompt10.ContextMenuDefault = Nothing
        Me.TextPrompt10.ContextMenuStripDefault = Nothing
        Me.TextPrompt10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextPrompt10.Location = New System.Drawing.Point(0, 0)
        Me.TextPrompt10.MaxLength = 500
        Me.TextPrompt10.Name = "TextPrompt10"
        Me.TextPrompt10.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextPrompt10.ShowCutCopyPasteContextMenu = False
        Me.TextPrompt10.ShowCutCopyPasteContextMenuStrip = False
        Me.TextPrompt10.Size = New System.Drawing.Size(197, 50)
        Me.TextPrompt10.TabIndex = 0
        Me.TextPrompt10.Tag = "0"
        Me.TextPrompt10.Text = ""
        Me.TextPrompt10.UnderlineYOffset = 0
        Me.TextPrompt10.UseAccurateBaselineOffsetMethod = False
        Me.TextPrompt10.UseUndoCompatibleTextAccess = False
        '
        'TextItem10
        '
        Me.TextItem10.AutoWordSelection = True
        Me.TextItem10.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextItem10.ContextMenuDefault = Nothing
        Me.TextItem10.ContextMenuStripDefault = Nothing
        Me.TextItem10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextItem10.Location = New System.Drawing.Point(0, 0)
        Me.TextItem10.MaxLength = 500
        Me.TextItem10.Name = "TextItem10"
        Me.TextItem10.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextItem10.ShowCutCopyPasteContextMenu = False
        Me.TextItem10.ShowCutCopyPasteContextMenuStrip = False
        Me.TextItem10.Size = New System.Drawing.Size(201, 50)
        Me.TextItem10.TabIndex = 0
        Me.TextItem10.Tag = "0"
        Me.TextItem10.Text = ""
        Me.TextItem10.UnderlineYOffset = 0
        Me.TextItem10.UseAccurateBaselineOffsetMethod = False
        Me.TextItem10.UseUndoCompatibleTextAccess = False
        '
        'SplitContainer10
        '
        Me.SplitContainer10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer10.IsSplitterFixed = True
        Me.SplitContainer10.Location = New System.Drawing.Point(34, 808)
        Me.SplitContainer10.Name = "SplitContainer10"
        '
        'SplitContainer10.Panel1
        '
        Me.SplitContainer10.Panel1.Controls.Add(Me.TextPrompt9)
        '
        'SplitContainer10.Panel2
        '
        Me.SplitContainer10.Panel2.Controls.Add(Me.TextItem9)
        Me.SplitContainer10.Size = New System.Drawing.Size(412, 50)
        Me.SplitContainer10.SplitterDistance = 197
        Me.SplitContainer10.SplitterWidth = 14
        Me.SplitContainer10.TabIndex = 25
        '
        'TextPrompt9
        '
        Me.TextPrompt9.AutoWordSelection = True
        Me.TextPrompt9.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextPrompt9.ContextMenuDefault = Nothing
        Me.TextPrompt9.ContextMenuStripDefault = Nothing
        Me.TextPrompt9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextPrompt9.Location = New System.Drawing.Point(0, 0)
        Me.TextPrompt9.MaxLength = 500
        Me.TextPrompt9.Name = "TextPrompt9"
        Me.TextPrompt9.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextPrompt9.ShowCutCopyPasteContextMenu = False
        Me.TextPrompt9.ShowCutCopyPasteContextMenuStrip = False
        Me.TextPrompt9.Size = New System.Drawing.Size(197, 50)
        Me.TextPrompt9.TabIndex = 0
        Me.TextPrompt9.Tag = "0"
        Me.TextPrompt9.Text = ""
        Me.TextPrompt9.UnderlineYOffset = 0
        Me.TextPrompt9.UseAccurateBaselineOffsetMethod = False
        Me.TextPrompt9.UseUndoCompatibleTextAccess = False
        '
        'TextItem9
        '
        Me.TextItem9.AutoWordSelection = True
        Me.TextItem9.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextItem9.ContextMenuDefault = Nothing
        Me.TextItem9.ContextMenuStripDefault = Nothing
        Me.TextItem9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextItem9.Location = New System.Drawing.Point(0, 0)
        Me.TextItem9.MaxLength = 500
        Me.TextItem9.Name = "TextItem9"
        Me.TextItem9.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextItem9.ShowCutCopyPasteContextMenu = False
        Me.TextItem9.ShowCutCopyPasteContextMenuStrip = False
        Me.TextItem9.Size = New System.Drawing.Size(201, 50)
        Me.TextItem9.TabIndex = 0
        Me.TextItem9.Tag = "0"
        Me.TextItem9.Text = ""
        Me.TextItem9.UnderlineYOffset = 0
        Me.TextItem9.UseAccurateBaselineOffsetMethod = False
        Me.TextItem9.UseUndoCompatibleTextAccess = False
        '
        'SplitContainer9
        '
        Me.SplitContainer9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer9.IsSplitterFixed = True
        Me.SplitContainer9.Location = New System.Drawing.Point(34, 742)
        Me.SplitContainer9.Name = "SplitContainer9"
        '
        'SplitContainer9.Panel1
        '
        Me.SplitContainer9.Panel1.Controls.Add(Me.TextPrompt8)
        '
        'SplitContainer9.Panel2
        '
        Me.SplitContainer9.Panel2.Controls.Add(Me.TextItem8)
        Me.SplitContainer9.Size = New System.Drawing.Size(412, 50)
        Me.SplitContainer9.SplitterDistance = 197
        Me.SplitContainer9.SplitterWidth = 14
        Me.SplitContainer9.TabIndex = 24
        '
        'TextPrompt8
        '
        Me.TextPrompt8.AutoWordSelection = True
        Me.TextPrompt8.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextPrompt8.ContextMenuDefault = Nothing
        Me.TextPrompt8.ContextMenuStripDefault = Nothing
        Me.TextPrompt8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextPrompt8.Location = New System.Drawing.Point(0, 0)
        Me.TextPrompt8.MaxLength = 500
        Me.TextPrompt8.Name = "TextPrompt8"
        Me.TextPrompt8.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextPrompt8.ShowCutCopyPasteContextMenu = False
        Me.TextPrompt8.ShowCutCopyPasteContextMenuStrip = False
        Me.TextPrompt8.Size = New System.Drawing.Size(197, 50)
        Me.TextPrompt8.TabIndex = 0
        Me.TextPrompt8.Tag = "0"
        Me.TextPrompt8.Text = ""
        Me.TextPrompt8.UnderlineYOffset = 0
        Me.TextPrompt8.UseAccurateBaselineOffsetMethod = False
        Me.TextPrompt8.UseUndoCompatibleTextAccess = False
        '
        'TextItem8
        '
        Me.TextItem8.AutoWordSelection = True
        Me.TextItem8.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextItem8.ContextMenuDefault = Nothing
        Me.TextItem8.ContextMenuStripDefault = Nothing
        Me.TextItem8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextItem8.Location = New System.Drawing.Point(0, 0)
        Me.TextItem8.MaxLength = 500
        Me.TextItem8.Name = "TextItem8"
        Me.TextItem8.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextItem8.ShowCutCopyPasteContextMenu = False
        Me.TextItem8.ShowCutCopyPasteContextMenuStrip = False
        Me.TextItem8.Size = New System.Drawing.Size(201, 50)
        Me.TextItem8.TabIndex = 0
        Me.TextItem8.Tag = "0"
        Me.TextItem8.Text = ""
        Me.TextItem8.UnderlineYOffset = 0
        Me.TextItem8.UseAccurateBaselineOffsetMethod = False
        Me.TextItem8.UseUndoCompatibleTextAccess = False
        '
        'SplitContainer8
        '
        Me.SplitContainer8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer8.IsSplitterFixed = True
        Me.SplitContainer8.Location = New System.Drawing.Point(34, 676)
        Me.SplitContainer8.Name = "SplitContainer8"
        '
        'SplitContainer8.Panel1
        '
        Me.SplitContainer8.Panel1.Controls.Add(Me.TextPrompt7)
        '
        'SplitContainer8.Panel2
        '
        Me.SplitContainer8.Panel2.Controls.Add(Me.TextItem7)
        Me.SplitContainer8.Size = New System.Drawing.Size(412, 50)
        Me.SplitContainer8.SplitterDistance = 197
        Me.SplitContainer8.SplitterWidth = 14
        Me.SplitContainer8.TabIndex = 23
        '
        'TextPrompt7
        '
        Me.TextPrompt7.AutoWordSelection = True
        Me.TextPrompt7.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextPrompt7.ContextMenuDefault = Nothing
        Me.TextPrompt7.ContextMenuStripDefault = Nothing
        Me.TextPrompt7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextPrompt7.Location = New System.Drawing.Point(0, 0)
        Me.TextPrompt7.MaxLength = 500
        Me.TextPrompt7.Name = "TextPrompt7"
        Me.TextPrompt7.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextPrompt7.ShowCutCopyPasteContextMenu = False
        Me.TextPrompt7.ShowCutCopyPasteContextMenuStrip = False
        Me.TextPrompt7.Size = New System.Drawing.Size(197, 50)
        Me.TextPrompt7.TabIndex = 0
        Me.TextPrompt7.Tag = "0"
        Me.TextPrompt7.Text = ""
        Me.TextPrompt7.UnderlineYOffset = 0
        Me.TextPrompt7.UseAccurateBaselineOffsetMethod = False
        Me.TextPrompt7.UseUndoCompatibleTextAccess = False
        '
        'TextItem7
        '
        Me.TextItem7.AutoWordSelection = True
        Me.TextItem7.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextItem7.ContextMenuDefault = Nothing
        Me.TextItem7.ContextMenuStripDefault = Nothing
        Me.TextItem7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextItem7.Location = New System.Drawing.Point(0, 0)
        Me.TextItem7.MaxLength = 500
        Me.TextItem7.Name = "TextItem7"
        Me.TextItem7.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextItem7.ShowCutCopyPasteContextMenu = False
        Me.TextItem7.ShowCutCopyPasteContextMenuStrip = False
        Me.TextItem7.Size = New System.Drawing.Size(201, 50)
        Me.TextItem7.TabIndex = 0
        Me.TextItem7.Tag = "0"
        Me.TextItem7.Text = ""
        Me.TextItem7.UnderlineYOffset = 0
        Me.TextItem7.UseAccurateBaselineOffsetMethod = False
        Me.TextItem7.UseUndoCompatibleTextAccess = False
        '
        'SplitContainer7
        '
        Me.SplitContainer7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer7.IsSplitterFixed = True
        Me.SplitContainer7.Location = New System.Drawing.Point(34, 610)
        Me.SplitContainer7.Name = "SplitContainer7"
        '
        'SplitContainer7.Panel1
        '
        Me.SplitContainer7.Panel1.Controls.Add(Me.TextPrompt6)
        '
        'SplitContainer7.Panel2
        '
        Me.SplitContainer7.Panel2.Controls.Add(Me.TextItem6)
        Me.SplitContainer7.Size = New System.Drawing.Size(412, 50)
        Me.SplitContainer7.SplitterDistance = 197
        Me.SplitContainer7.SplitterWidth = 14
        Me.SplitContainer7.TabIndex = 22
        '
        'TextPrompt6
        '
        Me.TextPrompt6.AutoWordSelection = True
        Me.TextPrompt6.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextPrompt6.ContextMenuDefault = Nothing
        Me.TextPrompt6.ContextMenuStripDefault = Nothing
        Me.TextPrompt6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextPrompt6.Location = New System.Drawing.Point(0, 0)
        Me.TextPrompt6.MaxLength = 500
        Me.TextPrompt6.Name = "TextPrompt6"
        Me.TextPrompt6.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextPrompt6.ShowCutCopyPasteContextMenu = False
        Me.TextPrompt6.ShowCutCopyPasteContextMenuStrip = False
        Me.TextPrompt6.Size = New System.Drawing.Size(197, 50)
        Me.TextPrompt6.TabIndex = 0
        Me.TextPrompt6.Tag = "0"
        Me.TextPrompt6.Text = ""
        Me.TextPrompt6.UnderlineYOffset = 0
        Me.TextPrompt6.UseAccurateBaselineOffsetMethod = False
        Me.TextPrompt6.UseUndoCompatibleTextAccess = False
        '
        'TextItem6
        '
        Me.TextItem6.AutoWordSelection = True
        Me.TextItem6.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextItem6.ContextMenuDefault = Nothing
        Me.TextItem6.ContextMenuStripDefault = Nothing
        Me.TextItem6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextItem6.Location = New System.Drawing.Point(0, 0)
        Me.TextItem6.MaxLength = 500
        Me.TextItem6.Name = "TextItem6"
        Me.TextItem6.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextItem6.ShowCutCopyPasteContextMenu = False
        Me.TextItem6.ShowCutCopyPasteContextMenuStrip = False
        Me.TextItem6.Size = New System.Drawing.Size(201, 50)
        Me.TextItem6.TabIndex = 0
        Me.TextItem6.Tag = "0"
        Me.TextItem6.Text = ""
        Me.TextItem6.UnderlineYOffset = 0
        Me.TextItem6.UseAccurateBaselineOffsetMethod = False
        Me.TextItem6.UseUndoCompatibleTextAccess = False
        '
        'SplitContainer6
        '
        Me.SplitContainer6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer6.IsSplitterFixed = True
        Me.SplitContainer6.Location = New System.Drawing.Point(34, 544)
        Me.SplitContainer6.Name = "SplitContainer6"
        '
        'SplitContainer6.Panel1
        '
        Me.SplitContainer6.Panel1.Controls.Add(Me.TextPrompt5)
        '
        'SplitContainer6.Panel2
        '
        Me.SplitContainer6.Panel2.Controls.Add(Me.TextItem5)
        Me.SplitContainer6.Size = New System.Drawing.Size(412, 50)
        Me.SplitContainer6.SplitterDistance = 197
        Me.SplitContainer6.SplitterWidth = 14
        Me.SplitContainer6.TabIndex = 21
        '
        'TextPrompt5
        '
        Me.TextPrompt5.AutoWordSelection = True
        Me.TextPrompt5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextPrompt5.ContextMenuDefault = Nothing
        Me.TextPrompt5.ContextMenuStripDefault = Nothing
        Me.TextPrompt5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextPrompt5.Location = New System.Drawing.Point(0, 0)
        Me.TextPrompt5.MaxLength = 500
        Me.TextPrompt5.Name = "TextPrompt5"
        Me.TextPrompt5.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextPrompt5.ShowCutCopyPasteContextMenu = False
        Me.TextPrompt5.ShowCutCopyPasteContextMenuStrip = False
        Me.TextPrompt5.Size = New System.Drawing.Size(197, 50)
        Me.TextPrompt5.TabIndex = 0
        Me.TextPrompt5.Tag = "0"
        Me.TextPrompt5.Text = ""
        Me.TextPrompt5.UnderlineYOffset = 0
        Me.TextPrompt5.UseAccurateBaselineOffsetMethod = False
        Me.TextPrompt5.UseUndoCompatibleTextAccess = False
        '
        'TextItem5
        '
        Me.TextItem5.AutoWordSelection = True
        Me.TextItem5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextItem5.ContextMenuDefault = Nothing
        Me.TextItem5.ContextMenuStripDefault = Nothing
        Me.TextItem5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextItem5.Location = New System.Drawing.Point(0, 0)
        Me.TextItem5.MaxLength = 500
        Me.TextItem5.Name = "TextItem5"
        Me.TextItem5.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextItem5.ShowCutCopyPasteContextMenu = False
        Me.TextItem5.ShowCutCopyPasteContextMenuStrip = False
        Me.TextItem5.Size = New System.Drawing.Size(201, 50)
        Me.TextItem5.TabIndex = 0
        Me.TextItem5.Tag = "0"
        Me.TextItem5.Text = ""
        Me.TextItem5.UnderlineYOffset = 0
        Me.TextItem5.UseAccurateBaselineOffsetMethod = False
        Me.TextItem5.UseUndoCompatibleTextAccess = False
        '
        'SplitContainer5
        '
        Me.SplitContainer5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer5.IsSplitterFixed = True
        Me.SplitContainer5.Location = New System.Drawing.Point(34, 478)
        Me.SplitContainer5.Name = "SplitContainer5"
        '
        'SplitContainer5.Panel1
        '
        Me.SplitContainer5.Panel1.Controls.Add(Me.TextPrompt4)
        '
        'SplitContainer5.Panel2
        '
        Me.SplitContainer5.Panel2.Controls.Add(Me.TextItem4)
        Me.SplitContainer5.Size = New System.Drawing.Size(412, 50)
        Me.SplitContainer5.SplitterDistance = 197
        Me.SplitContainer5.SplitterWidth = 14
        Me.SplitContainer5.TabIndex = 20
        '
        'TextPrompt4
        '
        Me.TextPrompt4.AutoWordSelection = True
        Me.TextPrompt4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextPrompt4.ContextMenuDefault = Nothing
        Me.TextPrompt4.ContextMenuStripDefault = Nothing
        Me.TextPrompt4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextPrompt4.Location = New System.Drawing.Point(0, 0)
        Me.TextPrompt4.MaxLength = 500
        Me.TextPrompt4.Name = "TextPrompt4"
        Me.TextPrompt4.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextPrompt4.ShowCutCopyPasteContextMenu = False
        Me.TextPrompt4.ShowCutCopyPasteContextMenuStrip = False
        Me.TextPrompt4.Size = New System.Drawing.Size(197, 50)
        Me.TextPrompt4.TabIndex = 0
        Me.TextPrompt4.Tag = "0"
        Me.TextPrompt4.Text = ""
        Me.TextPrompt4.UnderlineYOffset = 0
        Me.TextPrompt4.UseAccurateBaselineOffsetMethod = False
        Me.TextPrompt4.UseUndoCompatibleTextAccess = False
        '
        'TextItem4
        '
        Me.TextItem4.AutoWordSelection = True
        Me.TextItem4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextItem4.ContextMenuDefault = Nothing
        Me.TextItem4.ContextMenuStripDefault = Nothing
        Me.TextItem4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextItem4.Location = New System.Drawing.Point(0, 0)
        Me.TextItem4.MaxLength = 500
        Me.TextItem4.Name = "TextItem4"
        Me.TextItem4.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextItem4.ShowCutCopyPasteContextMenu = False
        Me.TextItem4.ShowCutCopyPasteContextMenuStrip = False
        Me.TextItem4.Size = New System.Drawing.Size(201, 50)
        Me.TextItem4.TabIndex = 0
        Me.TextItem4.Tag = "0"
        Me.TextItem4.Text = ""
        Me.TextItem4.UnderlineYOffset = 0
        Me.TextItem4.UseAccurateBaselineOffsetMethod = False
        Me.TextItem4.UseUndoCompatibleTextAccess = False
        '
        'SplitContainer4
        '
        Me.SplitContainer4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer4.IsSplitterFixed = True
        Me.SplitContainer4.Location = New System.Drawing.Point(34, 412)
        Me.SplitContainer4.Name = "SplitContainer4"
        '
        'SplitContainer4.Panel1
        '
        Me.SplitContainer4.Panel1.Controls.Add(Me.TextPrompt3)
        '
        'SplitContainer4.Panel2
        '
        Me.SplitContainer4.Panel2.Controls.Add(Me.TextItem3)
        Me.SplitContainer4.Size = New System.Drawing.Size(412, 50)
        Me.SplitContainer4.SplitterDistance = 197
        Me.SplitContainer4.SplitterWidth = 14
        Me.SplitContainer4.TabIndex = 19
        '
        'TextPrompt3
        '
        Me.TextPrompt3.AutoWordSelection = True
        Me.TextPrompt3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextPrompt3.ContextMenuDefault = Nothing
        Me.TextPrompt3.ContextMenuStripDefault = Nothing
        Me.TextPrompt3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextPrompt3.Location = New System.Drawing.Point(0, 0)
        Me.TextPrompt3.MaxLength = 500
        Me.TextPrompt3.Name = "TextPrompt3"
        Me.TextPrompt3.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextPrompt3.ShowCutCopyPasteContextMenu = False
        Me.TextPrompt3.ShowCutCopyPasteContextMenuStrip = False
        Me.TextPrompt3.Size = New System.Drawing.Size(197, 50)
        Me.TextPrompt3.TabIndex = 0
        Me.TextPrompt3.Tag = "0"
        Me.TextPrompt3.Text = ""
        Me.TextPrompt3.UnderlineYOffset = 0
        Me.TextPrompt3.UseAccurateBaselineOffsetMethod = False
        Me.TextPrompt3.UseUndoCompatibleTextAccess = False
        '
        'TextItem3
        '
        Me.TextItem3.AutoWordSelection = True
        Me.TextItem3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextItem3.ContextMenuDefault = Nothing
        Me.TextItem3.ContextMenuStripDefault = Nothing
        Me.TextItem3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextItem3.Location = New System.Drawing.Point(0, 0)
        Me.TextItem3.MaxLength = 500
        Me.TextItem3.Name = "TextItem3"
        Me.TextItem3.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextItem3.ShowCutCopyPasteContextMenu = False
        Me.TextItem3.ShowCutCopyPasteContextMenuStrip = False
        Me.TextItem3.Size = New System.Drawing.Size(201, 50)
        Me.TextItem3.TabIndex = 0
        Me.TextItem3.Tag = "0"
        Me.TextItem3.Text = ""
        Me.TextItem3.UnderlineYOffset = 0
        Me.TextItem3.UseAccurateBaselineOffsetMethod = False
        Me.TextItem3.UseUndoCompatibleTextAccess = False
        '
        'SplitContainer3
        '
        Me.SplitContainer3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer3.IsSplitterFixed = True
        Me.SplitContainer3.Location = New System.Drawing.Point(34, 346)
        Me.SplitContainer3.Name = "SplitContainer3"
        '
        'SplitContainer3.Panel1
        '
        Me.SplitContainer3.Panel1.Controls.Add(Me.TextPrompt2)
        '
        'SplitContainer3.Panel2
        '
        Me.SplitContainer3.Panel2.Controls.Add(Me.TextItem2)
        Me.SplitContainer3.Size = New System.Drawing.Size(412, 50)
        Me.SplitContainer3.SplitterDistance = 197
        Me.SplitContainer3.SplitterWidth = 14
        Me.SplitContainer3.TabIndex = 18
        '
        'TextPrompt2
        '
        Me.TextPrompt2.AutoWordSelection = True
        Me.TextPrompt2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextPrompt2.ContextMenuDefault = Nothing
        Me.TextPrompt2.ContextMenuStripDefault = Nothing
        Me.TextPrompt2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextPrompt2.Location = New System.Drawing.Point(0, 0)
        Me.TextPrompt2.MaxLength = 500
        Me.TextPrompt2.Name = "TextPrompt2"
        Me.TextPrompt2.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextPrompt2.ShowCutCopyPasteContextMenu = False
        Me.TextPrompt2.ShowCutCopyPasteContextMenuStrip = False
        Me.TextPrompt2.Size = New System.Drawing.Size(197, 50)
        Me.TextPrompt2.TabIndex = 0
        Me.TextPrompt2.Tag = "0"
        Me.TextPrompt2.Text = ""
        Me.TextPrompt2.UnderlineYOffset = 0
        Me.TextPrompt2.UseAccurateBaselineOffsetMethod = False
        Me.TextPrompt2.UseUndoCompatibleTextAccess = False
        '
        'TextItem2
        '
        Me.TextItem2.AutoWordSelection = True
        Me.TextItem2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextItem2.ContextMenuDefault = Nothing
        Me.TextItem2.ContextMenuStripDefault = Nothing
        Me.TextItem2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextItem2.Location = New System.Drawing.Point(0, 0)
        Me.TextItem2.MaxLength = 500
        Me.TextItem2.Name = "TextItem2"
        Me.TextItem2.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextItem2.ShowCutCopyPasteContextMenu = False
        Me.TextItem2.ShowCutCopyPasteContextMenuStrip = False
        Me.TextItem2.Size = New System.Drawing.Size(201, 50)
        Me.TextItem2.TabIndex = 0
        Me.TextItem2.Tag = "0"
        Me.TextItem2.Text = ""
        Me.TextItem2.UnderlineYOffset = 0
        Me.TextItem2.UseAccurateBaselineOffsetMethod = False
        Me.TextItem2.UseUndoCompatibleTextAccess = False
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer2.IsSplitterFixed = True
        Me.SplitContainer2.Location = New System.Drawing.Point(34, 259)
        Me.SplitContainer2.Name = "SplitContainer2"
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.Label21)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.Label22)
        Me.SplitContainer2.Size = New System.Drawing.Size(412, 22)
        Me.SplitContainer2.SplitterDistance = 197
        Me.SplitContainer2.SplitterWidth = 14
        Me.SplitContainer2.TabIndex = 16
        Me.SplitContainer2.TabStop = False
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(3, 3)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(40, 13)
        Me.Label21.TabIndex = 0
        Me.Label21.Text = "Prompt"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(3, 3)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(42, 13)
        Me.Label22.TabIndex = 0
        Me.Label22.Text = "Answer"
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer1.IsSplitterFixed = True
        Me.SplitContainer1.Location = New System.Drawing.Point(34, 280)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.TextPrompt1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.TextItem1)
        Me.SplitContainer1.Size = New System.Drawing.Size(412, 50)
        Me.SplitContainer1.SplitterDistance = 197
        Me.SplitContainer1.SplitterWidth = 14
        Me.SplitContainer1.TabIndex = 17
        '
        'TextPrompt1
        '
        Me.TextPrompt1.AutoWordSelection = True
        Me.TextPrompt1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextPrompt1.ContextMenuDefault = Nothing
        Me.TextPrompt1.ContextMenuStripDefault = Nothing
        Me.TextPrompt1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextPrompt1.Location = New System.Drawing.Point(0, 0)
        Me.TextPrompt1.MaxLength = 500
        Me.TextPrompt1.Name = "TextPrompt1"
        Me.TextPrompt1.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextPrompt1.ShowCutCopyPasteContextMenu = False
        Me.TextPrompt1.ShowCutCopyPasteContextMenuStrip = False
        Me.TextPrompt1.Size = New System.Drawing.Size(197, 50)
        Me.TextPrompt1.TabIndex = 0
        Me.TextPrompt1.Tag = "0"
        Me.TextPrompt1.Text = ""
        Me.TextPrompt1.UnderlineYOffset = 0
        Me.TextPrompt1.UseAccurateBaselineOffsetMethod = False
        Me.TextPrompt1.UseUndoCompatibleTextAccess = False
        '
        'TextItem1
        '
        Me.TextItem1.AutoWordSelection = True
        Me.TextItem1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextItem1.ContextMenuDefault = Nothing
        Me.TextItem1.ContextMenuStripDefault = Nothing
        Me.TextItem1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextItem1.Location = New System.Drawing.Point(0, 0)
        Me.TextItem1.MaxLength = 500
        Me.TextItem1.Name = "TextItem1"
        Me.TextItem1.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextItem1.ShowCutCopyPasteContextMenu = False
        Me.TextItem1.ShowCutCopyPasteContextMenuStrip = False
        Me.TextItem1.Size = New System.Drawing.Size(201, 50)
        Me.TextItem1.TabIndex = 0
        Me.TextItem1.Tag = "0"
        Me.TextItem1.Text = ""
        Me.TextItem1.UnderlineYOffset = 0
        Me.TextItem1.UseAccurateBaselineOffsetMethod = False
        Me.TextItem1.UseUndoCompatibleTextAccess = False
        '
        'ButtonShowMore
        '
        Me.ButtonShowMore.Location = New System.Drawing.Point(34, 932)
        Me.ButtonShowMore.Name = "ButtonShowMore"
        Me.ButtonShowMore.Size = New System.Drawing.Size(75, 23)
        Me.ButtonShowMore.TabIndex = 27
        Me.ButtonShowMore.Text = "Show More"
        Me.ButtonShowMore.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.Controls.Add(Me.SplitContainer16)
        Me.Panel2.Controls.Add(Me.SplitContainer15)
        Me.Panel2.Controls.Add(Me.SplitContainer14)
        Me.Panel2.Controls.Add(Me.SplitContainer13)
        Me.Panel2.Controls.Add(Me.SplitContainer12)
        Me.Panel2.Controls.Add(Me.Label15)
        Me.Panel2.Controls.Add(Me.Label13)
        Me.Panel2.Controls.Add(Me.Label12)
        Me.Panel2.Controls.Add(Me.Label14)
        Me.Panel2.Controls.Add(Me.Label11)
        Me.Panel2.Location = New System.Drawing.Point(0, 959)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(460, 334)
        Me.Panel2.TabIndex = 28
        Me.Panel2.Visible = False
        '
        'SplitContainer16
        '
        Me.SplitContainer16.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer16.IsSplitterFixed = True
        Me.SplitContainer16.Location = New System.Drawing.Point(34, 273)
        Me.SplitContainer16.Name = "SplitContainer16"
        '
        'SplitContainer16.Panel1
        '
        Me.SplitContainer16.Panel1.Controls.Add(Me.TextPrompt15)
        '
        'SplitContainer16.Panel2
        '
        Me.SplitContainer16.Panel2.Controls.Add(Me.TextItem15)
        Me.SplitContainer16.Size = New System.Drawing.Size(412, 50)
        Me.SplitContainer16.SplitterDistance = 197
        Me.SplitContainer16.SplitterWidth = 14
        Me.SplitContainer16.TabIndex = 32
        '
        'TextPrompt15
        '
        Me.TextPrompt15.AutoWordSelection = True
        Me.TextPrompt15.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextPrompt15.ContextMenuDefault = Nothing
        Me.TextPrompt15.ContextMenuStripDefault = Nothing
        Me.TextPrompt15.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextPrompt15.Location = New System.Drawing.Point(0, 0)
        Me.TextPrompt15.MaxLength = 500
        Me.TextPrompt15.Name = "TextPrompt15"
        Me.TextPrompt15.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextPrompt15.ShowCutCopyPasteContextMenu = False
        Me.TextPrompt15.ShowCutCopyPasteContextMenuStrip = False
        Me.TextPrompt15.Size = New System.Drawing.Size(197, 50)
        Me.TextPrompt15.TabIndex = 0
        Me.TextPrompt15.Tag = "0"
        Me.TextPrompt15.Text = ""
        Me.TextPrompt15.UnderlineYOffset = 0
        Me.TextPrompt15.UseAccurateBaselineOffsetMethod = False
        Me.TextPrompt15.UseUndoCompatibleTextAccess = False
        '
        'TextItem15
        '
        Me.TextItem15.AutoWordSelection = True
        Me.TextItem15.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextItem15.ContextMenuDefault = Nothing
        Me.TextItem15.ContextMenuStripDefault = Nothing
        Me.TextItem15.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextItem15.Location = New System.Drawing.Point(0, 0)
        Me.TextItem15.MaxLength = 500
        Me.TextItem15.Name = "TextItem15"
        Me.TextItem15.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextItem15.ShowCutCopyPasteContextMenu = False
        Me.TextItem15.ShowCutCopyPasteContextMenuStrip = False
        Me.TextItem15.Size = New System.Drawing.Size(201, 50)
        Me.TextItem15.TabIndex = 0
        Me.TextItem15.Tag = "0"
        Me.TextItem15.Text = ""
        Me.TextItem15.UnderlineYOffset = 0
        Me.TextItem15.UseAccurateBaselineOffsetMethod = False
        Me.TextItem15.UseUndoCompatibleTextAccess = False
        '
        'SplitContainer15
        '
        Me.SplitContainer15.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer15.IsSplitterFixed = True
        Me.SplitContainer15.Location = New System.Drawing.Point(34, 207)
        Me.SplitContainer15.Name = "SplitContainer15"
        '
        'SplitContainer15.Panel1
        '
        Me.SplitContainer15.Panel1.Controls.Add(Me.TextPrompt14)
        '
        'SplitContainer15.Panel2
        '
        Me.SplitContainer15.Panel2.Controls.Add(Me.TextItem14)
        Me.SplitContainer15.Size = New System.Drawing.Size(412, 50)
        Me.SplitContainer15.SplitterDistance = 197
        Me.SplitContainer15.SplitterWidth = 14
        Me.SplitContainer15.TabIndex = 31
        '
        'TextPrompt14
        '
        Me.TextPrompt14.AutoWordSelection = True
        Me.TextPrompt14.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextPrompt14.ContextMenuDefault = Nothing
        Me.TextPrompt14.ContextMenuStripDefault = Nothing
        Me.TextPrompt14.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextPrompt14.Location = New System.Drawing.Point(0, 0)
        Me.TextPrompt14.MaxLength = 500
        Me.TextPrompt14.Name = "TextPrompt14"
        Me.TextPrompt14.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextPrompt14.ShowCutCopyPasteContextMenu = False
        Me.TextPrompt14.ShowCutCopyPasteContextMenuStrip = False
        Me.TextPrompt14.Size = New System.Drawing.Size(197, 50)
        Me.TextPrompt14.TabIndex = 0
        Me.TextPrompt14.Tag = "0"
        Me.TextPrompt14.Text = ""
        Me.TextPrompt14.UnderlineYOffset = 0
        Me.TextPrompt14.UseAccurateBaselineOffsetMethod = False
        Me.TextPrompt14.UseUndoCompatibleTextAccess = False
        '
        'TextItem14
        '
        Me.TextItem14.AutoWordSelection = True
        Me.TextItem14.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextItem14.ContextMenuDefault = Nothing
        Me.TextItem14.ContextMenuStripDefault = Nothing
        Me.TextItem14.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextItem14.Location = New System.Drawing.Point(0, 0)
        Me.TextItem14.MaxLength = 500
        Me.TextItem14.Name = "TextItem14"
        Me.TextItem14.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextItem14.ShowCutCopyPasteContextMenu = False
        Me.TextItem14.ShowCutCopyPasteContextMenuStrip = False
        Me.TextItem14.Size = New System.Drawing.Size(201, 50)
        Me.TextItem14.TabIndex = 0
        Me.TextItem14.Tag = "0"
        Me.TextItem14.Text = ""
        Me.TextItem14.UnderlineYOffset = 0
        Me.TextItem14.UseAccurateBaselineOffsetMethod = False
        Me.TextItem14.UseUndoCompatibleTextAccess = False
        '
        'SplitContainer14
        '
        Me.SplitContainer14.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer14.IsSplitterFixed = True
        Me.SplitContainer14.Location = New System.Drawing.Point(34, 141)
        Me.SplitContainer14.Name = "SplitContainer14"
        '
        'SplitContainer14.Panel1
        '
        Me.SplitContainer14.Panel1.Controls.Add(Me.TextPrompt13)
        '
        'SplitContainer14.Panel2
        '
        Me.SplitContainer14.Panel2.Controls.Add(Me.TextItem13)
        Me.SplitContainer14.Size = New System.Drawing.Size(412, 50)
        Me.SplitContainer14.SplitterDistance = 197
        Me.SplitContainer14.SplitterWidth = 14
        Me.SplitContainer14.TabIndex = 30
        '
        'TextPrompt13
        '
        Me.TextPrompt13.AutoWordSelection = True
        Me.TextPrompt13.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextPrompt13.ContextMenuDefault = Nothing
        Me.TextPrompt13.ContextMenuStripDefault = Nothing
        Me.TextPrompt13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextPrompt13.Location = New System.Drawing.Point(0, 0)
        Me.TextPrompt13.MaxLength = 500
        Me.TextPrompt13.Name = "TextPrompt13"
        Me.TextPrompt13.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextPrompt13.ShowCutCopyPasteContextMenu = False
        Me.TextPrompt13.ShowCutCopyPasteContextMenuStrip = False
        Me.TextPrompt13.Size = New System.Drawing.Size(197, 50)
        Me.TextPrompt13.TabIndex = 0
        Me.TextPrompt13.Tag = "0"
        Me.TextPrompt13.Text = ""
        Me.TextPrompt13.UnderlineYOffset = 0
        Me.TextPrompt13.UseAccurateBaselineOffsetMethod = False
        Me.TextPrompt13.UseUndoCompatibleTextAccess = False
        '
        'TextItem13
        '
        Me.TextItem13.AutoWordSelection = True
        Me.TextItem13.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextItem13.ContextMenuDefault = Nothing
        Me.TextItem13.ContextMenuStripDefault = Nothing
        Me.TextItem13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextItem13.Location = New System.Drawing.Point(0, 0)
        Me.TextItem13.MaxLength = 500
        Me.TextItem13.Name = "TextItem13"
        Me.TextItem13.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextItem13.ShowCutCopyPasteContextMenu = False
        Me.TextItem13.ShowCutCopyPasteContextMenuStrip = False
        Me.TextItem13.Size = New System.Drawing.Size(201, 50)
        Me.TextItem13.TabIndex = 0
        Me.TextItem13.Tag = "0"
        Me.TextItem13.Text = ""
        Me.TextItem13.UnderlineYOffset = 0
        Me.TextItem13.UseAccurateBaselineOffsetMethod = False
        Me.TextItem13.UseUndoCompatibleTextAccess = False
        '
        'SplitContainer13
        '
        Me.SplitContainer13.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer13.IsSplitterFixed = True
        Me.SplitContainer13.Location = New System.Drawing.Point(34, 75)
        Me.SplitContainer13.Name = "SplitContainer13"
        '
        'SplitContainer13.Panel1
        '
        Me.SplitContainer13.Panel1.Controls.Add(Me.TextPrompt12)
        '
        'SplitContainer13.Panel2
        '
        Me.SplitContainer13.Panel2.Controls.Add(Me.TextItem12)
        Me.SplitContainer13.Size = New System.Drawing.Size(412, 50)
        Me.SplitContainer13.SplitterDistance = 197
        Me.SplitContainer13.SplitterWidth = 14
        Me.SplitContainer13.TabIndex = 29
        '
        'TextPrompt12
        '
        Me.TextPrompt12.AutoWordSelection = True
        Me.TextPrompt12.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextPrompt12.ContextMenuDefault = Nothing
        Me.TextPrompt12.ContextMenuStripDefault = Nothing
        Me.TextPrompt12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextPrompt12.Location = New System.Drawing.Point(0, 0)
        Me.TextPrompt12.MaxLength = 500
        Me.TextPrompt12.Name = "TextPrompt12"
        Me.TextPrompt12.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextPrompt12.ShowCutCopyPasteContextMenu = False
        Me.TextPrompt12.ShowCutCopyPasteContextMenuStrip = False
        Me.TextPrompt12.Size = New System.Drawing.Size(197, 50)
        Me.TextPrompt12.TabIndex = 0
        Me.TextPrompt12.Tag = "0"
        Me.TextPrompt12.Text = ""
        Me.TextPrompt12.UnderlineYOffset = 0
        Me.TextPrompt12.UseAccurateBaselineOffsetMethod = False
        Me.TextPrompt12.UseUndoCompatibleTextAccess = False
        '
        'TextItem12
        '
        Me.TextItem12.AutoWordSelection = True
        Me.TextItem12.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextItem12.ContextMenuDefault = Nothing
        Me.TextItem12.ContextMenuStripDefault = Nothing
        Me.TextItem12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextItem12.Location = New System.Drawing.Point(0, 0)
        Me.TextItem12.MaxLength = 500
        Me.TextItem12.Name = "TextItem12"
        Me.TextItem12.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextItem12.ShowCutCopyPasteContextMenu = False
        Me.TextItem12.ShowCutCopyPasteContextMenuStrip = False
        Me.TextItem12.Size = New System.Drawing.Size(201, 50)
        Me.TextItem12.TabIndex = 0
        Me.TextItem12.Tag = "0"
        Me.TextItem12.Text = ""
        Me.TextItem12.UnderlineYOffset = 0
        Me.TextItem12.UseAccurateBaselineOffsetMethod = False
        Me.TextItem12.UseUndoCompatibleTextAccess = False
        '
        'SplitContainer12
        '
        Me.SplitContainer12.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer12.IsSplitterFixed = True
        Me.SplitContainer12.Location = New System.Drawing.Point(34, 9)
        Me.SplitContainer12.Name = "SplitContainer12"
        '
        'SplitContainer12.Panel1
        '
        Me.SplitContainer12.Panel1.Controls.Add(Me.TextPrompt11)
        '
        'SplitContainer12.Panel2
        '
        Me.SplitContainer12.Panel2.Controls.Add(Me.TextItem11)
        Me.SplitContainer12.Size = New System.Drawing.Size(412, 50)
        Me.SplitContainer12.SplitterDistance = 197
        Me.SplitContainer12.SplitterWidth = 14
        Me.SplitContainer12.TabIndex = 28
        '
        'TextPrompt11
        '
        Me.TextPrompt11.AutoWordSelection = True
        Me.TextPrompt11.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextPrompt11.ContextMenuDefault = Nothing
        Me.TextPrompt11.ContextMenuStripDefault = Nothing
        Me.TextPrompt11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextPrompt11.Location = New System.Drawing.Point(0, 0)
        Me.TextPrompt11.MaxLength = 500
        Me.TextPrompt11.Name = "TextPrompt11"
        Me.TextPrompt11.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextPrompt11.ShowCutCopyPasteContextMenu = False
        Me.TextPrompt11.ShowCutCopyPasteContextMenuStrip = False
        Me.TextPrompt11.Size = New System.Drawing.Size(197, 50)
        Me.TextPrompt11.TabIndex = 0
        Me.TextPrompt11.Tag = "0"
        Me.TextPrompt11.Text = ""
        Me.TextPrompt11.UnderlineYOffset = 0
        Me.TextPrompt11.UseAccurateBaselineOffsetMethod = False
        Me.TextPrompt11.UseUndoCompatibleTextAccess = False
        '
        'TextItem11
        '
        Me.TextItem11.AutoWordSelection = True
        Me.TextItem11.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextItem11.ContextMenuDefault = Nothing
        Me.TextItem11.ContextMenuStripDefault = Nothing
        Me.TextItem11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextItem11.Location = New System.Drawing.Point(0, 0)
        Me.TextItem11.MaxLength = 500
        Me.TextItem11.Name = "TextItem11"
        Me.TextItem11.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextItem11.ShowCutCopyPasteContextMenu = False
        Me.TextItem11.ShowCutCopyPasteContextMenuStrip = False
        Me.TextItem11.Size = New System.Drawing.Size(201, 50)
        Me.TextItem11.TabIndex = 0
        Me.TextItem11.Tag = "0"
        Me.TextItem11.Text = ""
        Me.TextItem11.UnderlineYOffset = 0
        Me.TextItem11.UseAccurateBaselineOffsetMethod = False
        Me.TextItem11.UseUndoCompatibleTextAccess = False
        '
        'LabelItemTitle
        '
        Me.LabelItemTitle.AutoSize = True
        Me.LabelItemTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelItemTitle.Location = New System.Drawing.Point(4, 4)
        Me.LabelItemTitle.Name = "LabelItemTitle"
        Me.LabelItemTitle.Size = New System.Drawing.Size(175, 25)
        Me.LabelItemTitle.TabIndex = 0
        Me.LabelItemTitle.Text = "List with Prompts"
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
                    "y braces." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Example: {{text}}", Nothing, CType(resources.GetObject("LabelTipHiddenText.SuperTooltip"), System.Drawing.Image), DevComponents.DotNetBar.eTooltipColor.Gray, True, False, New System.Drawing.Size(0, 0)))
        Me.LabelTipHiddenText.TabIndex = 13
        Me.LabelTipHiddenText.Text = "Tip: Hidden Text"
        Me.LabelTipHiddenText.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ButtonPictureQuestion
        '
        Me.ButtonPictureQuestion.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonPictureQuestion.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonPictureQuestion.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.ButtonPictureQuestion.Image = My.Resources.Resources.Image16
        Me.ButtonPictureQuestion.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonPictureQuestion.Location = New System.Drawing.Point(424, 143)
        Me.ButtonPictureQuestion.Name = "ButtonPictureQuestion"
        Me.ButtonPictureQuestion.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(2)
        Me.ButtonPictureQuestion.Size = New System.Drawing.Size(24, 24)
        Me.ButtonPictureQuestion.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ButtonPictureQuestion.TabIndex = 10
        '
        'TextLevel
        '
        Me.TextLevel.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextLevel.ContextMenuDefault = Nothing
        Me.TextLevel.ContextMenuStripDefault = Nothing
        Me.TextLevel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        Me.LabelLevel.Location = New System.Drawing.Point(54, 38)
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
        Me.TextCategory.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        'Label20
        '
        Me.Label20.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(355, 174)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(68, 13)
        Me.Label20.TabIndex = 11
        Me.Label20.Text = "Picture align:"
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
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(7, 38)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(39, 13)
        Me.Label19.TabIndex = 1
        Me.Label19.Text = "Marks:"
        '
        'TextMarks
        '
        Me.TextMarks.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextMarks.ContextMenuDefault = Nothing
        Me.TextMarks.ContextMenuStripDefault = Nothing
        Me.TextMarks.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        'Label16
        '
        Me.Label16.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(355, 91)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(43, 13)
        Me.Label16.TabIndex = 9
        Me.Label16.Text = "Picture:"
        '
        'Picture1
        '
        Me.Picture1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Picture1.BackColor = System.Drawing.Color.White
        Me.Picture1.Location = New System.Drawing.Point(358, 107)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Size = New System.Drawing.Size(60, 60)
        Me.Picture1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Picture1.TabIndex = 119
        Me.Picture1.TabStop = False
        '
        'TextQuestion
        '
        Me.TextQuestion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextQuestion.AutoWordSelection = True
        Me.TextQuestion.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextQuestion.ContextMenuDefault = Nothing
        Me.TextQuestion.ContextMenuStripDefault = Nothing
        Me.TextQuestion.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextQuestion.Location = New System.Drawing.Point(10, 107)
        Me.TextQuestion.MaxLength = 1000
        Me.TextQuestion.Name = "TextQuestion"
        Me.TextQuestion.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextQuestion.ShowCutCopyPasteContextMenu = False
        Me.TextQuestion.ShowCutCopyPasteContextMenuStrip = False
        Me.TextQuestion.Size = New System.Drawing.Size(332, 104)
        Me.TextQuestion.TabIndex = 8
        Me.TextQuestion.Tag = "0"
        Me.TextQuestion.Text = ""
        Me.TextQuestion.UnderlineYOffset = 0
        Me.TextQuestion.UseAccurateBaselineOffsetMethod = False
        Me.TextQuestion.UseUndoCompatibleTextAccess = False
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(7, 240)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(45, 13)
        Me.Label17.TabIndex = 14
        Me.Label17.Text = "Answer:"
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
        'MySuperTooltip1
        '
        Me.MySuperTooltip1.CheckTooltipPosition = False
        Me.MySuperTooltip1.DelayTooltipHideDuration = 500
        Me.MySuperTooltip1.HoverDelayMultiplier = 1
        Me.MySuperTooltip1.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAB39962FC1F"
        Me.MySuperTooltip1.PositionBelowControl = False
        '
        'UItemListWithPrompts
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.Controls.Add(Me.Panel1)
        Me.Name = "UItemListWithPrompts"
        Me.Size = New System.Drawing.Size(460, 1320)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.SplitContainer11.Panel1.ResumeLayout(False)
        Me.SplitContainer11.Panel2.ResumeLayout(False)
        Me.SplitContainer11.ResumeLayout(False)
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
        Me.SplitContainer5.Panel1.ResumeLayout(False)
        Me.SplitContainer5.Panel2.ResumeLayout(False)
        Me.SplitContainer5.ResumeLayout(False)
        Me.SplitContainer4.Panel1.ResumeLayout(False)
        Me.SplitContainer4.Panel2.ResumeLayout(False)
        Me.SplitContainer4.ResumeLayout(False)
        Me.SplitContainer3.Panel1.ResumeLayout(False)
        Me.SplitContainer3.Panel2.ResumeLayout(False)
        Me.SplitContainer3.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel1.PerformLayout()
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        Me.SplitContainer2.Panel2.PerformLayout()
        Me.SplitContainer2.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.SplitContainer16.Panel1.ResumeLayout(False)
        Me.SplitContainer16.Panel2.ResumeLayout(False)
        Me.SplitContainer16.ResumeLayout(False)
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
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
End Namespace
