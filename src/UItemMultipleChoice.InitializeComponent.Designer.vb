Namespace ZallaLor.ValraVo
Partial Class UItemMultipleChoice
    Inherits UTextItem

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(UItemMultipleChoice))
        Me.ButtonRandomize = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.LabelItemTitle = New System.Windows.Forms.Label
        Me.ButtonShowMore = New System.Windows.Forms.Button
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.ButtonXAnswer15 = New DevComponents.DotNetBar.ButtonX
        Me.ButtonXAnswer14 = New DevComponents.DotNetBar.ButtonX
        Me.ButtonXAnswer13 = New DevComponents.DotNetBar.ButtonX
        Me.ButtonXAnswer12 = New DevComponents.DotNetBar.ButtonX
        Me.ButtonXAnswer11 = New DevComponents.DotNetBar.ButtonX
        Me.ButtonXAnswer10 = New DevComponents.DotNetBar.ButtonX
        Me.ButtonXAnswer9 = New DevComponents.DotNetBar.ButtonX
        Me.ButtonXActive15 = New DevComponents.DotNetBar.ButtonX
        Me.ButtonXActive14 = New DevComponents.DotNetBar.ButtonX
        Me.ButtonXActive13 = New DevComponents.DotNetBar.ButtonX
        Me.ButtonXActive12 = New DevComponents.DotNetBar.ButtonX
        Me.ButtonXActive11 = New DevComponents.DotNetBar.ButtonX
        Me.ButtonXActive10 = New DevComponents.DotNetBar.ButtonX
        Me.ButtonXActive9 = New DevComponents.DotNetBar.ButtonX
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.ButtonXLock15 = New DevComponents.DotNetBar.ButtonX
        Me.ButtonXLock14 = New DevComponents.DotNetBar.ButtonX
        Me.ButtonXLock13 = New DevComponents.DotNetBar.ButtonX
        Me.ButtonXLock12 = New DevComponents.DotNetBar.ButtonX
        Me.ButtonXLock11 = New DevComponents.DotNetBar.ButtonX
        Me.ButtonXLock10 = New DevComponents.DotNetBar.ButtonX
        Me.ButtonXLock9 = New DevComponents.DotNetBar.ButtonX
        Me.ButtonPictureItem9 = New DevComponents.DotNetBar.ButtonX
        Me.ButtonPictureItem10 = New DevComponents.DotNetBar.ButtonX
        Me.ButtonPictureItem11 = New DevComponents.DotNetBar.ButtonX
        Me.ButtonPictureItem12 = New DevComponents.DotNetBar.ButtonX
        Me.ButtonPictureItem13 = New DevComponents.DotNetBar.ButtonX
        Me.ButtonPictureItem14 = New DevComponents.DotNetBar.ButtonX
        Me.ButtonPictureItem15 = New DevComponents.DotNetBar.ButtonX
        Me.PictureBoxChoice15 = New System.Windows.Forms.PictureBox
        Me.PictureBoxChoice14 = New System.Windows.Forms.PictureBox
        Me.PictureBoxChoice13 = New System.Windows.Forms.PictureBox
        Me.PictureBoxChoice12 = New System.Windows.Forms.PictureBox
        Me.PictureBoxChoice11 = New System.Windows.Forms.PictureBox
        Me.PictureBoxChoice10 = New System.Windows.Forms.PictureBox
        Me.PictureBoxChoice9 = New System.Windows.Forms.PictureBox
        Me.TextChoice15 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
        Me.TextChoice14 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
        Me.TextChoice13 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
        Me.TextChoice12 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
        Me.TextChoice11 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
        Me.TextChoice10 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
        Me.TextChoice9 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
        Me.ButtonXAnswer8 = New DevComponents.DotNetBar.ButtonX
        Me.ButtonXAnswer7 = New DevComponents.DotNetBar.ButtonX
        Me.ButtonXAnswer6 = New DevComponents.DotNetBar.ButtonX
        Me.ButtonXAnswer5 = New DevComponents.DotNetBar.ButtonX
        Me.ButtonXAnswer4 = New DevComponents.DotNetBar.ButtonX
        Me.ButtonXAnswer3 = New DevComponents.DotNetBar.ButtonX
        Me.ButtonXActive8 = New DevComponents.DotNetBar.ButtonX
        Me.ButtonXActive7 = New DevComponents.DotNetBar.ButtonX
        Me.ButtonXActive6 = New DevComponents.DotNetBar.ButtonX
        Me.ButtonXActive5 = New DevComponents.DotNetBar.ButtonX
        Me.ButtonXActive4 = New DevComponents.DotNetBar.ButtonX
        Me.ButtonXActive3 = New DevComponents.DotNetBar.ButtonX
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.ButtonXAnswer2 = New DevComponents.DotNetBar.ButtonX
        Me.ButtonXActive2 = New DevComponents.DotNetBar.ButtonX
        Me.Label20 = New System.Windows.Forms.Label
        Me.ButtonXAnswer1 = New DevComponents.DotNetBar.ButtonX
        Me.ButtonXActive1 = New DevComponents.DotNetBar.ButtonX
        Me.ButtonXLock8 = New DevComponents.DotNetBar.ButtonX
        Me.ButtonXLock7 = New DevComponents.DotNetBar.ButtonX
        Me.ButtonXLock6 = New DevComponents.DotNetBar.ButtonX
        Me.ButtonXLock5 = New DevComponents.DotNetBar.ButtonX
        Me.ButtonXLock4 = New DevComponents.DotNetBar.ButtonX
        Me.ButtonXLock3 = New DevComponents.DotNetBar.ButtonX
        Me.ButtonXLock2 = New DevComponents.DotNetBar.ButtonX
        Me.ButtonXLock1 = New DevComponents.DotNetBar.ButtonX
        Me.LabelTipHiddenText = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.ButtonPictureItem2 = New DevComponents.DotNetBar.ButtonX
        Me.ButtonPictureItem3 = New DevComponents.DotNetBar.ButtonX
        Me.ButtonPictureItem4 = New DevComponents.DotNetBar.ButtonX
        Me.ButtonPictureItem5 = New DevComponents.DotNetBar.ButtonX
        Me.ButtonPictureItem6 = New DevComponents.DotNetBar.ButtonX
        Me.ButtonPictureItem7 = New DevComponents.DotNetBar.ButtonX
        Me.ButtonPictureItem8 = New DevComponents.DotNetBar.ButtonX
        Me.ButtonPictureItem1 = New DevComponents.DotNetBar.ButtonX
        Me.ButtonPictureQuestion = New DevComponents.DotNetBar.ButtonX
        Me.PictureBoxChoice8 = New System.Windows.Forms.PictureBox
        Me.PictureBoxChoice7 = New System.Windows.Forms.PictureBox
        Me.PictureBoxChoice6 = New System.Windows.Forms.PictureBox
        Me.PictureBoxChoice5 = New System.Windows.Forms.PictureBox
        Me.PictureBoxChoice4 = New System.Windows.Forms.PictureBox
        Me.PictureBoxChoice3 = New System.Windows.Forms.PictureBox
        Me.PictureBoxChoice2 = New System.Windows.Forms.PictureBox
        Me.PictureBoxChoice1 = New System.Windows.Forms.PictureBox
        Me.TextLevel = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
        Me.LabelLevel = New System.Windows.Forms.Label
        Me.TextCategory = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
        Me.LabelCategory = New System.Windows.Forms.Label
        Me.ComboBoxAlignment = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.TextChoice8 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
        Me.TextChoice7 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
        Me.CheckBoxKeepTogether = New System.Windows.Forms.CheckBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.TextChoice6 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
        Me.TextChoice5 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
        Me.TextChoice4 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
        Me.TextChoice3 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
        Me.TextChoice2 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
        Me.TextChoice1 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
        Me.TextMarks = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
        Me.Label5 = New System.Windows.Forms.Label
        Me.PictureBoxQuestion = New System.Windows.Forms.PictureBox
        Me.TextQuestion = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
        Me.Label2 = New System.Windows.Forms.Label
        Me.MySuperTooltip1 = New MySuperTooltip
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.PictureBoxChoice15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxChoice14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxChoice13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxChoice12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxChoice11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxChoice10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxChoice9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxChoice8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxChoice7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxChoice6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxChoice5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxChoice4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxChoice3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxChoice2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxChoice1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxQuestion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RapidSpell1
        '
        Me.RapidSpell1.AutoCorrectEnabled = False
        Me.RapidSpell1.IgnoreIncorrectSentenceCapitalization = True
        '
        'ButtonRandomize
        '
        Me.ButtonRandomize.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonRandomize.ImageIndex = 6
        Me.ButtonRandomize.Location = New System.Drawing.Point(261, 240)
        Me.ButtonRandomize.Name = "ButtonRandomize"
        Me.ButtonRandomize.Size = New System.Drawing.Size(77, 23)
        Me.ButtonRandomize.TabIndex = 16
        Me.ButtonRandomize.Text = "&Randomize"
        Me.ButtonRandomize.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.AutoScrollMargin = New System.Drawing.Size(0, 20)
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel1.Controls.Add(Me.LabelItemTitle)
        Me.Panel1.Controls.Add(Me.ButtonShowMore)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Controls.Add(Me.ButtonXAnswer8)
        Me.Panel1.Controls.Add(Me.ButtonXAnswer7)
        Me.Panel1.Controls.Add(Me.ButtonXAnswer6)
        Me.Panel1.Controls.Add(Me.ButtonXAnswer5)
        Me.Panel1.Controls.Add(Me.ButtonXAnswer4)
        Me.Panel1.Controls.Add(Me.ButtonXAnswer3)
        Me.Panel1.Controls.Add(Me.ButtonXActive8)
        Me.Panel1.Controls.Add(Me.ButtonXActive7)
        Me.Panel1.Controls.Add(Me.ButtonXActive6)
        Me.Panel1.Controls.Add(Me.ButtonXActive5)
        Me.Panel1.Controls.Add(Me.ButtonXActive4)
        Me.Panel1.Controls.Add(Me.ButtonXActive3)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.Label16)
        Me.Panel1.Controls.Add(Me.Label18)
        Me.Panel1.Controls.Add(Me.Label19)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.ButtonXAnswer2)
        Me.Panel1.Controls.Add(Me.ButtonXActive2)
        Me.Panel1.Controls.Add(Me.Label20)
        Me.Panel1.Controls.Add(Me.ButtonXAnswer1)
        Me.Panel1.Controls.Add(Me.ButtonXActive1)
        Me.Panel1.Controls.Add(Me.ButtonXLock8)
        Me.Panel1.Controls.Add(Me.ButtonXLock7)
        Me.Panel1.Controls.Add(Me.ButtonXLock6)
        Me.Panel1.Controls.Add(Me.ButtonXLock5)
        Me.Panel1.Controls.Add(Me.ButtonXLock4)
        Me.Panel1.Controls.Add(Me.ButtonXLock3)
        Me.Panel1.Controls.Add(Me.ButtonXLock2)
        Me.Panel1.Controls.Add(Me.ButtonXLock1)
        Me.Panel1.Controls.Add(Me.LabelTipHiddenText)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.ButtonPictureItem2)
        Me.Panel1.Controls.Add(Me.ButtonPictureItem3)
        Me.Panel1.Controls.Add(Me.ButtonPictureItem4)
        Me.Panel1.Controls.Add(Me.ButtonPictureItem5)
        Me.Panel1.Controls.Add(Me.ButtonPictureItem6)
        Me.Panel1.Controls.Add(Me.ButtonPictureItem7)
        Me.Panel1.Controls.Add(Me.ButtonPictureItem8)
        Me.Panel1.Controls.Add(Me.ButtonPictureItem1)
        Me.Panel1.Controls.Add(Me.ButtonPictureQuestion)
        Me.Panel1.Controls.Add(Me.PictureBoxChoice8)
        Me.Panel1.Controls.Add(Me.PictureBoxChoice7)
        Me.Panel1.Controls.Add(Me.PictureBoxChoice6)
        Me.Panel1.Controls.Add(Me.PictureBoxChoice5)
        Me.Panel1.Controls.Add(Me.PictureBoxChoice4)
        Me.Panel1.Controls.Add(Me.PictureBoxChoice3)
        Me.Panel1.Controls.Add(Me.PictureBoxChoice2)
        Me.Panel1.Controls.Add(Me.PictureBoxChoice1)
        Me.Panel1.Controls.Add(Me.TextLevel)
        Me.Panel1.Controls.Add(Me.LabelLevel)
        Me.Panel1.Controls.Add(Me.TextCategory)
        Me.Panel1.Controls.Add(Me.LabelCategory)
        Me.Panel1.Controls.Add(Me.ComboBoxAlignment)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.TextChoice8)
        Me.Panel1.Controls.Add(Me.TextChoice7)
        Me.Panel1.Controls.Add(Me.CheckBoxKeepTogether)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.TextChoice6)
        Me.Panel1.Controls.Add(Me.TextChoice5)
        Me.Panel1.Controls.Add(Me.TextChoice4)
        Me.Panel1.Controls.Add(Me.TextChoice3)
        Me.Panel1.Controls.Add(Me.TextChoice2)
        Me.Panel1.Controls.Add(Me.TextChoice1)
        Me.Panel1.Controls.Add(Me.TextMarks)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.PictureBoxQuestion)
        Me.Panel1.Controls.Add(Me.TextQuestion)
        Me.Panel1.Controls.Add(Me.ButtonRandomize)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(460, 1310)
        Me.Panel1.TabIndex = 0
        '
        'LabelItemTitle
        '
        Me.LabelItemTitle.AutoSize = True
        Me.LabelItemTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelItemTitle.Location = New System.Drawing.Point(4, 4)
        Me.LabelItemTitle.Name = "LabelItemTitle"
        Me.LabelItemTitle.Size = New System.Drawing.Size(160, 25)
        Me.LabelItemTitle.TabIndex = 0
        Me.LabelItemTitle.Text = "Multiple Choice"
        '
        'ButtonShowMore
        '
        Me.ButtonShowMore.Location = New System.Drawing.Point(105, 796)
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
        Me.Panel2.Controls.Add(Me.ButtonXAnswer15)
        Me.Panel2.Controls.Add(Me.ButtonXAnswer14)
        Me.Panel2.Controls.Add(Me.ButtonXAnswer13)
        Me.Panel2.Controls.Add(Me.ButtonXAnswer12)
        Me.Panel2.Controls.Add(Me.ButtonXAnswer11)
        Me.Panel2.Controls.Add(Me.ButtonXAnswer10)
        Me.Panel2.Controls.Add(Me.ButtonXAnswer9)
        Me.Panel2.Controls.Add(Me.ButtonXActive15)
        Me.Panel2.Controls.Add(Me.ButtonXActive14)
        Me.Panel2.Controls.Add(Me.ButtonXActive13)
        Me.Panel2.Controls.Add(Me.ButtonXActive12)
        Me.Panel2.Controls.Add(Me.ButtonXActive11)
        Me.Panel2.Controls.Add(Me.ButtonXActive10)
        Me.Panel2.Controls.Add(Me.ButtonXActive9)
        Me.Panel2.Controls.Add(Me.Label11)
        Me.Panel2.Controls.Add(Me.Label14)
        Me.Panel2.Controls.Add(Me.Label12)
        Me.Panel2.Controls.Add(Me.Label13)
        Me.Panel2.Controls.Add(Me.Label15)
        Me.Panel2.Controls.Add(Me.Label10)
        Me.Panel2.Controls.Add(Me.Label17)
        Me.Panel2.Controls.Add(Me.ButtonXLock15)
        Me.Panel2.Controls.Add(Me.ButtonXLock14)
        Me.Panel2.Controls.Add(Me.ButtonXLock13)
        Me.Panel2.Controls.Add(Me.ButtonXLock12)
        Me.Panel2.Controls.Add(Me.ButtonXLock11)
        Me.Panel2.Controls.Add(Me.ButtonXLock10)
        Me.Panel2.Controls.Add(Me.ButtonXLock9)
        Me.Panel2.Controls.Add(Me.ButtonPictureItem9)
        Me.Panel2.Controls.Add(Me.ButtonPictureItem10)
        Me.Panel2.Controls.Add(Me.ButtonPictureItem11)
        Me.Panel2.Controls.Add(Me.ButtonPictureItem12)
        Me.Panel2.Controls.Add(Me.ButtonPictureItem13)
        Me.Panel2.Controls.Add(Me.ButtonPictureItem14)
        Me.Panel2.Controls.Add(Me.ButtonPictureItem15)
        Me.Panel2.Controls.Add(Me.PictureBoxChoice15)
        Me.Panel2.Controls.Add(Me.PictureBoxChoice14)
        Me.Panel2.Controls.Add(Me.PictureBoxChoice13)
        Me.Panel2.Controls.Add(Me.PictureBoxChoice12)
        Me.Panel2.Controls.Add(Me.PictureBoxChoice11)
        Me.Panel2.Controls.Add(Me.PictureBoxChoice10)
        Me.Panel2.Controls.Add(Me.PictureBoxChoice9)
        Me.Panel2.Controls.Add(Me.TextChoice15)
        Me.Panel2.Controls.Add(Me.TextChoice14)
        Me.Panel2.Controls.Add(Me.TextChoice13)
        Me.Panel2.Controls.Add(Me.TextChoice12)
        Me.Panel2.Controls.Add(Me.TextChoice11)
        Me.Panel2.Controls.Add(Me.TextChoice10)
        Me.Panel2.Controls.Add(Me.TextChoice9)
        Me.Panel2.Location = New System.Drawing.Point(0, 820)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(460, 468)
        Me.Panel2.TabIndex = 66
        Me.Panel2.Visible = False
        '
        'ButtonXAnswer15
        '
        Me.ButtonXAnswer15.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonXAnswer15.AutoCheckOnClick = True
        Me.ButtonXAnswer15.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueOrb
        Me.ButtonXAnswer15.Image = My.Resources.Resources.Tick_Grey
        Me.ButtonXAnswer15.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonXAnswer15.Location = New System.Drawing.Point(55, 406)
        Me.ButtonXAnswer15.Name = "ButtonXAnswer15"
        Me.ButtonXAnswer15.PressedImage = My.Resources.Resources.Tick_Red_2
        Me.ButtonXAnswer15.ShowSubItems = False
        Me.ButtonXAnswer15.Size = New System.Drawing.Size(16, 16)
        Me.ButtonXAnswer15.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2003
        Me.ButtonXAnswer15.TabIndex = 44
        Me.ButtonXAnswer15.Text = " "
        Me.ButtonXAnswer15.Tooltip = "Correct Choice"
        '
        'ButtonXAnswer14
        '
        Me.ButtonXAnswer14.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonXAnswer14.AutoCheckOnClick = True
        Me.ButtonXAnswer14.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueOrb
        Me.ButtonXAnswer14.Image = My.Resources.Resources.Tick_Grey
        Me.ButtonXAnswer14.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonXAnswer14.Location = New System.Drawing.Point(55, 340)
        Me.ButtonXAnswer14.Name = "ButtonXAnswer14"
        Me.ButtonXAnswer14.PressedImage = My.Resources.Resources.Tick_Red_2
        Me.ButtonXAnswer14.ShowSubItems = False
        Me.ButtonXAnswer14.Size = New System.Drawing.Size(16, 16)
        Me.ButtonXAnswer14.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2003
        Me.ButtonXAnswer14.TabIndex = 38
        Me.ButtonXAnswer14.Text = " "
        Me.ButtonXAnswer14.Tooltip = "Correct Choice"
        '
        'ButtonXAnswer13
        '
        Me.ButtonXAnswer13.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonXAnswer13.AutoCheckOnClick = True
        Me.ButtonXAnswer13.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueOrb
        Me.ButtonXAnswer13.Image = My.Resources.Resources.Tick_Grey
        Me.ButtonXAnswer13.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonXAnswer13.Location = New System.Drawing.Point(55, 274)
        Me.ButtonXAnswer13.Name = "ButtonXAnswer13"
        Me.ButtonXAnswer13.PressedImage = My.Resources.Resources.Tick_Red_2
        Me.ButtonXAnswer13.ShowSubItems = False
        Me.ButtonXAnswer13.Size = New System.Drawing.Size(16, 16)
        Me.ButtonXAnswer13.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2003
        Me.ButtonXAnswer13.TabIndex = 26
        Me.ButtonXAnswer13.Text = " "
        Me.ButtonXAnswer13.Tooltip = "Correct Choice"
        '
        'ButtonXAnswer12
        '
        Me.ButtonXAnswer12.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonXAnswer12.AutoCheckOnClick = True
        Me.ButtonXAnswer12.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueOrb
        Me.ButtonXAnswer12.Image = My.Resources.Resources.Tick_Grey
        Me.ButtonXAnswer12.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonXAnswer12.Location = New System.Drawing.Point(55, 208)
        Me.ButtonXAnswer12.Name = "ButtonXAnswer12"
        Me.ButtonXAnswer12.PressedImage = My.Resources.Resources.Tick_Red_2
        Me.ButtonXAnswer12.ShowSubItems = False
        Me.ButtonXAnswer12.Size = New System.Drawing.Size(16, 16)
        Me.ButtonXAnswer12.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2003
        Me.ButtonXAnswer12.TabIndex = 20
        Me.ButtonXAnswer12.Text = " "
        Me.ButtonXAnswer12.Tooltip = "Correct Choice"
        '
        'ButtonXAnswer11
        '
        Me.ButtonXAnswer11.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonXAnswer11.AutoCheckOnClick = True
        Me.ButtonXAnswer11.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueOrb
        Me.ButtonXAnswer11.Image = My.Resources.Resources.Tick_Grey
        Me.ButtonXAnswer11.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonXAnswer11.Location = New System.Drawing.Point(55, 142)
        Me.ButtonXAnswer11.Name = "ButtonXAnswer11"
        Me.ButtonXAnswer11.PressedImage = My.Resources.Resources.Tick_Red_2
        Me.ButtonXAnswer11.ShowSubItems = False
        Me.ButtonXAnswer11.Size = New System.Drawing.Size(16, 16)
        Me.ButtonXAnswer11.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2003
        Me.ButtonXAnswer11.TabIndex = 14
        Me.ButtonXAnswer11.Text = " "
        Me.ButtonXAnswer11.Tooltip = "Correct Choice"
        '
        'ButtonXAnswer10
        '
        Me.ButtonXAnswer10.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonXAnswer10.AutoCheckOnClick = True
        Me.ButtonXAnswer10.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueOrb
        Me.ButtonXAnswer10.Image = My.Resources.Resources.Tick_Grey
        Me.ButtonXAnswer10.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonXAnswer10.Location = New System.Drawing.Point(55, 76)
        Me.ButtonXAnswer10.Name = "ButtonXAnswer10"
        Me.ButtonXAnswer10.PressedImage = My.Resources.Resources.Tick_Red_2
        Me.ButtonXAnswer10.ShowSubItems = False
        Me.ButtonXAnswer10.Size = New System.Drawing.Size(16, 16)
        Me.ButtonXAnswer10.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2003
        Me.ButtonXAnswer10.TabIndex = 8
        Me.ButtonXAnswer10.Text = " "
        Me.ButtonXAnswer10.Tooltip = "Correct Choice"
        '
        'ButtonXAnswer9
        '
        Me.ButtonXAnswer9.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonXAnswer9.AutoCheckOnClick = True
        Me.ButtonXAnswer9.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueOrb
        Me.ButtonXAnswer9.Image = My.Resources.Resources.Tick_Grey
        Me.ButtonXAnswer9.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonXAnswer9.Location = New System.Drawing.Point(55, 10)
        Me.ButtonXAnswer9.Name = "ButtonXAnswer9"
        Me.ButtonXAnswer9.PressedImage = My.Resources.Resources.Tick_Red_2
        Me.ButtonXAnswer9.ShowSubItems = False
        Me.ButtonXAnswer9.Size = New System.Drawing.Size(16, 16)
        Me.ButtonXAnswer9.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2003
        Me.ButtonXAnswer9.TabIndex = 2
        Me.ButtonXAnswer9.Text = " "
        Me.ButtonXAnswer9.Tooltip = "Correct Choice"
        '
        'ButtonXActive15
        '
        Me.ButtonXActive15.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonXActive15.AutoCheckOnClick = True
        Me.ButtonXActive15.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueOrb
        Me.ButtonXActive15.Image = CType(resources.GetObject("ButtonXActive15.Image"), System.Drawing.Image)
        Me.ButtonXActive15.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonXActive15.Location = New System.Drawing.Point(15, 406)
        Me.ButtonXActive15.Name = "ButtonXActive15"
        Me.ButtonXActive15.PressedImage = CType(resources.GetObject("ButtonXActive15.PressedImage"), System.Drawing.Image)
        Me.ButtonXActive15.ShowSubItems = False
        Me.ButtonXActive15.Size = New System.Drawing.Size(16, 16)
        Me.ButtonXActive15.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2003
        Me.ButtonXActive15.TabIndex = 42
        Me.ButtonXActive15.Text = " "
        Me.ButtonXActive15.Tooltip = "Make Inactive"
        '
        'ButtonXActive14
        '
        Me.ButtonXActive14.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonXActive14.AutoCheckOnClick = True
        Me.ButtonXActive14.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueOrb
        Me.ButtonXActive14.Image = CType(resources.GetObject("ButtonXActive14.Image"), System.Drawing.Image)
        Me.ButtonXActive14.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonXActive14.Location = New System.Drawing.Point(15, 340)
        Me.ButtonXActive14.Name = "ButtonXActive14"
        Me.ButtonXActive14.PressedImage = CType(resources.GetObject("ButtonXActive14.PressedImage"), System.Drawing.Image)
        Me.ButtonXActive14.ShowSubItems = False
        Me.ButtonXActive14.Size = New System.Drawing.Size(16, 16)
        Me.ButtonXActive14.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2003
        Me.ButtonXActive14.TabIndex = 36
        Me.ButtonXActive14.Text = " "
        Me.ButtonXActive14.Tooltip = "Make Inactive"
        '
        'ButtonXActive13
        '
        Me.ButtonXActive13.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonXActive13.AutoCheckOnClick = True
        Me.ButtonXActive13.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueOrb
        Me.ButtonXActive13.Image = CType(resources.GetObject("ButtonXActive13.Image"), System.Drawing.Image)
        Me.ButtonXActive13.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonXActive13.Location = New System.Drawing.Point(15, 274)
        Me.ButtonXActive13.Name = "ButtonXActive13"
        Me.ButtonXActive13.PressedImage = CType(resources.GetObject("ButtonXActive13.PressedImage"), System.Drawing.Image)
        Me.ButtonXActive13.ShowSubItems = False
        Me.ButtonXActive13.Size = New System.Drawing.Size(16, 16)
        Me.ButtonXActive13.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2003
        Me.ButtonXActive13.TabIndex = 24
        Me.ButtonXActive13.Text = " "
        Me.ButtonXActive13.Tooltip = "Make Inactive"
        '
        'ButtonXActive12
        '
        Me.ButtonXActive12.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonXActive12.AutoCheckOnClick = True
        Me.ButtonXActive12.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueOrb
        Me.ButtonXActive12.Image = CType(resources.GetObject("ButtonXActive12.Image"), System.Drawing.Image)
        Me.ButtonXActive12.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonXActive12.Location = New System.Drawing.Point(15, 208)
        Me.ButtonXActive12.Name = "ButtonXActive12"
        Me.ButtonXActive12.PressedImage = CType(resources.GetObject("ButtonXActive12.PressedImage"), System.Drawing.Image)
        Me.ButtonXActive12.ShowSubItems = False
        Me.ButtonXActive12.Size = New System.Drawing.Size(16, 16)
        Me.ButtonXActive12.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2003
        Me.ButtonXActive12.TabIndex = 18
        Me.ButtonXActive12.Text = " "
        Me.ButtonXActive12.Tooltip = "Make Inactive"
        '
        'ButtonXActive11
        '
        Me.ButtonXActive11.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonXActive11.AutoCheckOnClick = True
        Me.ButtonXActive11.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueOrb
        Me.ButtonXActive11.Image = CType(resources.GetObject("ButtonXActive11.Image"), System.Drawing.Image)
        Me.ButtonXActive11.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonXActive11.Location = New System.Drawing.Point(15, 142)
        Me.ButtonXActive11.Name = "ButtonXActive11"
        Me.ButtonXActive11.PressedImage = CType(resources.GetObject("ButtonXActive11.PressedImage"), System.Drawing.Image)
        Me.ButtonXActive11.ShowSubItems = False
        Me.ButtonXActive11.Size = New System.Drawing.Size(16, 16)
        Me.ButtonXActive11.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2003
        Me.ButtonXActive11.TabIndex = 12
        Me.ButtonXActive11.Text = " "
        Me.ButtonXActive11.Tooltip = "Make Inactive"
        '
        'ButtonXActive10
        '
        Me.ButtonXActive10.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonXActive10.AutoCheckOnClick = True
        Me.ButtonXActive10.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueOrb
        Me.ButtonXActive10.Image = CType(resources.GetObject("ButtonXActive10.Image"), System.Drawing.Image)
        Me.ButtonXActive10.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonXActive10.Location = New System.Drawing.Point(15, 76)
        Me.ButtonXActive10.Name = "ButtonXActive10"
        Me.ButtonXActive10.PressedImage = CType(resources.GetObject("ButtonXActive10.PressedImage"), System.Drawing.Image)
        Me.ButtonXActive10.ShowSubItems = False
        Me.ButtonXActive10.Size = New System.Drawing.Size(16, 16)
        Me.ButtonXActive10.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2003
        Me.ButtonXActive10.TabIndex = 6
        Me.ButtonXActive10.Text = " "
        Me.ButtonXActive10.Tooltip = "Make Inactive"
        '
        'ButtonXActive9
        '
        Me.ButtonXActive9.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonXActive9.AutoCheckOnClick = True
        Me.ButtonXActive9.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueOrb
        Me.ButtonXActive9.Image = CType(resources.GetObject("ButtonXActive9.Image"), System.Drawing.Image)
        Me.ButtonXActive9.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonXActive9.Location = New System.Drawing.Point(15, 10)
        Me.ButtonXActive9.Name = "ButtonXActive9"
        Me.ButtonXActive9.PressedImage = CType(resources.GetObject("ButtonXActive9.PressedImage"), System.Drawing.Image)
        Me.ButtonXActive9.ShowSubItems = False
        Me.ButtonXActive9.Size = New System.Drawing.Size(16, 16)
        Me.ButtonXActive9.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2003
        Me.ButtonXActive9.TabIndex = 0
        Me.ButtonXActive9.Text = " "
        Me.ButtonXActive9.Tooltip = "Make Inactive"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(84, 407)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(16, 13)
        Me.Label11.TabIndex = 45
        Me.Label11.Text = "o."
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(86, 209)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(12, 13)
        Me.Label14.TabIndex = 21
        Me.Label14.Text = "l."
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(84, 341)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(16, 13)
        Me.Label12.TabIndex = 39
        Me.Label12.Text = "n."
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(83, 275)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(18, 13)
        Me.Label13.TabIndex = 27
        Me.Label13.Text = "m."
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(84, 143)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(16, 13)
        Me.Label15.TabIndex = 15
        Me.Label15.Text = "k."
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(86, 77)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(12, 13)
        Me.Label10.TabIndex = 9
        Me.Label10.Text = "j."
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(86, 11)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(12, 13)
        Me.Label17.TabIndex = 3
        Me.Label17.Text = "i."
        '
        'ButtonXLock15
        '
        Me.ButtonXLock15.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonXLock15.AutoCheckOnClick = True
        Me.ButtonXLock15.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueOrb
        Me.ButtonXLock15.Image = CType(resources.GetObject("ButtonXLock15.Image"), System.Drawing.Image)
        Me.ButtonXLock15.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonXLock15.Location = New System.Drawing.Point(35, 406)
        Me.ButtonXLock15.Name = "ButtonXLock15"
        Me.ButtonXLock15.PressedImage = CType(resources.GetObject("ButtonXLock15.PressedImage"), System.Drawing.Image)
        Me.ButtonXLock15.Size = New System.Drawing.Size(16, 16)
        Me.ButtonXLock15.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ButtonXLock15.TabIndex = 43
        Me.ButtonXLock15.Tooltip = "Exclude from Randomize"
        '
        'ButtonXLock14
        '
        Me.ButtonXLock14.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonXLock14.AutoCheckOnClick = True
        Me.ButtonXLock14.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueOrb
        Me.ButtonXLock14.Image = CType(resources.GetObject("ButtonXLock14.Image"), System.Drawing.Image)
        Me.ButtonXLock14.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonXLock14.Location = New System.Drawing.Point(35, 340)
        Me.ButtonXLock14.Name = "ButtonXLock14"
        Me.ButtonXLock14.PressedImage = CType(resources.GetObject("ButtonXLock14.PressedImage"), System.Drawing.Image)
        Me.ButtonXLock14.Size = New System.Drawing.Size(16, 16)
        Me.ButtonXLock14.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ButtonXLock14.TabIndex = 37
        Me.ButtonXLock14.Tooltip = "Exclude from Randomize"
        '
        'ButtonXLock13
        '
        Me.ButtonXLock13.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonXLock13.AutoCheckOnClick = True
        Me.ButtonXLock13.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueOrb
        Me.ButtonXLock13.Image = CType(resources.GetObject("ButtonXLock13.Image"), System.Drawing.Image)
        Me.ButtonXLock13.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonXLock13.Location = New System.Drawing.Point(35, 274)
        Me.ButtonXLock13.Name = "ButtonXLock13"
        Me.ButtonXLock13.PressedImage = CType(resources.GetObject("ButtonXLock13.PressedImage"), System.Drawing.Image)
        Me.ButtonXLock13.Size = New System.Drawing.Size(16, 16)
        Me.ButtonXLock13.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ButtonXLock13.TabIndex = 25
        Me.ButtonXLock13.Tooltip = "Exclude from Randomize"
        '
        'ButtonXLock12
        '
        Me.ButtonXLock12.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonXLock12.AutoCheckOnClick = True
        Me.ButtonXLock12.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueOrb
        Me.ButtonXLock12.Image = CType(resources.GetObject("ButtonXLock12.Image"), System.Drawing.Image)
        Me.ButtonXLock12.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonXLock12.Location = New System.Drawing.Point(35, 208)
        Me.ButtonXLock12.Name = "ButtonXLock12"
        Me.ButtonXLock12.PressedImage = CType(resources.GetObject("ButtonXLock12.PressedImage"), System.Drawing.Image)
        Me.ButtonXLock12.Size = New System.Drawing.Size(16, 16)
        Me.ButtonXLock12.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ButtonXLock12.TabIndex = 19
        Me.ButtonXLock12.Tooltip = "Exclude from Randomize"
        '
        'ButtonXLock11
        '
        Me.ButtonXLock11.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonXLock11.AutoCheckOnClick = True
        Me.ButtonXLock11.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueOrb
        Me.ButtonXLock11.Image = CType(resources.GetObject("ButtonXLock11.Image"), System.Drawing.Image)
        Me.ButtonXLock11.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonXLock11.Location = New System.Drawing.Point(35, 142)
        Me.ButtonXLock11.Name = "ButtonXLock11"
        Me.ButtonXLock11.PressedImage = CType(resources.GetObject("ButtonXLock11.PressedImage"), System.Drawing.Image)
        Me.ButtonXLock11.Size = New System.Drawing.Size(16, 16)
        Me.ButtonXLock11.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ButtonXLock11.TabIndex = 13
        Me.ButtonXLock11.Tooltip = "Exclude from Randomize"
        '
        'ButtonXLock10
        '
        Me.ButtonXLock10.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonXLock10.AutoCheckOnClick = True
        Me.ButtonXLock10.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueOrb
        Me.ButtonXLock10.Image = CType(resources.GetObject("ButtonXLock10.Image"), System.Drawing.Image)
        Me.ButtonXLock10.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonXLock10.Location = New System.Drawing.Point(35, 76)
        Me.ButtonXLock10.Name = "ButtonXLock10"
        Me.ButtonXLock10.PressedImage = CType(resources.GetObject("ButtonXLock10.PressedImage"), System.Drawing.Image)
        Me.ButtonXLock10.Size = New System.Drawing.Size(16, 16)
        Me.ButtonXLock10.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ButtonXLock10.TabIndex = 7
        Me.ButtonXLock10.Tooltip = "Exclude from Randomize"
        '
        'ButtonXLock9
        '
        Me.ButtonXLock9.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonXLock9.AutoCheckOnClick = True
        Me.ButtonXLock9.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueOrb
        Me.ButtonXLock9.Image = CType(resources.GetObject("ButtonXLock9.Image"), System.Drawing.Image)
        Me.ButtonXLock9.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonXLock9.Location = New System.Drawing.Point(35, 10)
        Me.ButtonXLock9.Name = "ButtonXLock9"
        Me.ButtonXLock9.PressedImage = CType(resources.GetObject("ButtonXLock9.PressedImage"), System.Drawing.Image)
        Me.ButtonXLock9.Size = New System.Drawing.Size(16, 16)
        Me.ButtonXLock9.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ButtonXLock9.TabIndex = 1
        Me.ButtonXLock9.Tooltip = "Exclude from Randomize"
        '
        'ButtonPictureItem9
        '
        Me.ButtonPictureItem9.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonPictureItem9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonPictureItem9.ColorTable = DevComponents.DotNetBar.eButtonColor.Flat
        Me.ButtonPictureItem9.Image = My.Resources.Resources.Image16
        Me.ButtonPictureItem9.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonPictureItem9.Location = New System.Drawing.Point(420, 36)
        Me.ButtonPictureItem9.Name = "ButtonPictureItem9"
        Me.ButtonPictureItem9.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(2)
        Me.ButtonPictureItem9.Size = New System.Drawing.Size(24, 24)
        Me.ButtonPictureItem9.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2003
        Me.ButtonPictureItem9.TabIndex = 5
        Me.ButtonPictureItem9.Tag = "8"
        '
        'ButtonPictureItem10
        '
        Me.ButtonPictureItem10.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonPictureItem10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonPictureItem10.ColorTable = DevComponents.DotNetBar.eButtonColor.Flat
        Me.ButtonPictureItem10.Image = My.Resources.Resources.Image16
        Me.ButtonPictureItem10.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonPictureItem10.Location = New System.Drawing.Point(420, 102)
        Me.ButtonPictureItem10.Name = "ButtonPictureItem10"
        Me.ButtonPictureItem10.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(2)
        Me.ButtonPictureItem10.Size = New System.Drawing.Size(24, 24)
        Me.ButtonPictureItem10.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2003
        Me.ButtonPictureItem10.TabIndex = 11
        Me.ButtonPictureItem10.Tag = "9"
        '
        'ButtonPictureItem11
        '
        Me.ButtonPictureItem11.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonPictureItem11.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonPictureItem11.ColorTable = DevComponents.DotNetBar.eButtonColor.Flat
        Me.ButtonPictureItem11.Image = My.Resources.Resources.Image16
        Me.ButtonPictureItem11.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonPictureItem11.Location = New System.Drawing.Point(420, 168)
        Me.ButtonPictureItem11.Name = "ButtonPictureItem11"
        Me.ButtonPictureItem11.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(2)
        Me.ButtonPictureItem11.Size = New System.Drawing.Size(24, 24)
        Me.ButtonPictureItem11.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2003
        Me.ButtonPictureItem11.TabIndex = 17
        Me.ButtonPictureItem11.Tag = "10"
        '
        'ButtonPictureItem12
        '
        Me.ButtonPictureItem12.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonPictureItem12.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonPictureItem12.ColorTable = DevComponents.DotNetBar.eButtonColor.Flat
        Me.ButtonPictureItem12.Image = My.Resources.Resources.Image16
        Me.ButtonPictureItem12.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonPictureItem12.Location = New System.Drawing.Point(420, 234)
        Me.ButtonPictureItem12.Name = "ButtonPictureItem12"
        Me.ButtonPictureItem12.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(2)
        Me.ButtonPictureItem12.Size = New System.Drawing.Size(24, 24)
        Me.ButtonPictureItem12.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2003
        Me.ButtonPictureItem12.TabIndex = 23
        Me.ButtonPictureItem12.Tag = "11"
        '
        'ButtonPictureItem13
        '
        Me.ButtonPictureItem13.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonPictureItem13.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonPictureItem13.ColorTable = DevComponents.DotNetBar.eButtonColor.Flat
        Me.ButtonPictureItem13.Image = My.Resources.Resources.Image16
        Me.ButtonPictureItem13.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonPictureItem13.Location = New System.Drawing.Point(420, 300)
        Me.ButtonPictureItem13.Name = "ButtonPictureItem13"
        Me.ButtonPictureItem13.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(2)
        Me.ButtonPictureItem13.Size = New System.Drawing.Size(24, 24)
        Me.ButtonPictureItem13.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2003
        Me.ButtonPictureItem13.TabIndex = 29
        Me.ButtonPictureItem13.Tag = "12"
        '
        'ButtonPictureItem14
        '
        Me.ButtonPictureItem14.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonPictureItem14.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonPictureItem14.ColorTable = DevComponents.DotNetBar.eButtonColor.Flat
        Me.ButtonPictureItem14.Image = My.Resources.Resources.Image16
        Me.ButtonPictureItem14.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonPictureItem14.Location = New System.Drawing.Point(420, 366)
        Me.ButtonPictureItem14.Name = "ButtonPictureItem14"
        Me.ButtonPictureItem14.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(2)
        Me.ButtonPictureItem14.Size = New System.Drawing.Size(24, 24)
        Me.ButtonPictureItem14.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2003
        Me.ButtonPictureItem14.TabIndex = 41
        Me.ButtonPictureItem14.Tag = "13"
        '
        'ButtonPictureItem15
        '
        Me.ButtonPictureItem15.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonPictureItem15.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonPictureItem15.ColorTable = DevComponents.DotNetBar.eButtonColor.Flat
        Me.ButtonPictureItem15.Image = My.Resources.Resources.Image16
        Me.ButtonPictureItem15.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonPictureItem15.Location = New System.Drawing.Point(420, 431)
        Me.ButtonPictureItem15.Name = "ButtonPictureItem15"
        Me.ButtonPictureItem15.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(2)
        Me.ButtonPictureItem15.Size = New System.Drawing.Size(24, 24)
        Me.ButtonPictureItem15.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2003
        Me.ButtonPictureItem15.TabIndex = 47
        Me.ButtonPictureItem15.Tag = "14"
        '
        'PictureBoxChoice15
        '
        Me.PictureBoxChoice15.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBoxChoice15.BackColor = System.Drawing.Color.White
        Me.PictureBoxChoice15.Location = New System.Drawing.Point(354, 406)
        Me.PictureBoxChoice15.Name = "PictureBoxChoice15"
        Me.PictureBoxChoice15.Size = New System.Drawing.Size(60, 50)
        Me.PictureBoxChoice15.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxChoice15.TabIndex = 258
        Me.PictureBoxChoice15.TabStop = False
        Me.PictureBoxChoice15.Tag = "14"
        '
        'PictureBoxChoice14
        '
        Me.PictureBoxChoice14.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBoxChoice14.BackColor = System.Drawing.Color.White
        Me.PictureBoxChoice14.Location = New System.Drawing.Point(354, 340)
        Me.PictureBoxChoice14.Name = "PictureBoxChoice14"
        Me.PictureBoxChoice14.Size = New System.Drawing.Size(60, 50)
        Me.PictureBoxChoice14.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxChoice14.TabIndex = 257
        Me.PictureBoxChoice14.TabStop = False
        Me.PictureBoxChoice14.Tag = "13"
        '
        'PictureBoxChoice13
        '
        Me.PictureBoxChoice13.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBoxChoice13.BackColor = System.Drawing.Color.White
        Me.PictureBoxChoice13.Location = New System.Drawing.Point(354, 274)
        Me.PictureBoxChoice13.Name = "PictureBoxChoice13"
        Me.PictureBoxChoice13.Size = New System.Drawing.Size(60, 50)
        Me.PictureBoxChoice13.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxChoice13.TabIndex = 256
        Me.PictureBoxChoice13.TabStop = False
        Me.PictureBoxChoice13.Tag = "12"
        '
        'PictureBoxChoice12
        '
        Me.PictureBoxChoice12.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBoxChoice12.BackColor = System.Drawing.Color.White
        Me.PictureBoxChoice12.Location = New System.Drawing.Point(354, 208)
        Me.PictureBoxChoice12.Name = "PictureBoxChoice12"
        Me.PictureBoxChoice12.Size = New System.Drawing.Size(60, 50)
        Me.PictureBoxChoice12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxChoice12.TabIndex = 255
        Me.PictureBoxChoice12.TabStop = False
        Me.PictureBoxChoice12.Tag = "11"
        '
        'PictureBoxChoice11
        '
        Me.PictureBoxChoice11.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBoxChoice11.BackColor = System.Drawing.Color.White
        Me.PictureBoxChoice11.Location = New System.Drawing.Point(354, 142)
        Me.PictureBoxChoice11.Name = "PictureBoxChoice11"
        Me.PictureBoxChoice11.Size = New System.Drawing.Size(60, 50)
        Me.PictureBoxChoice11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxChoice11.TabIndex = 254
        Me.PictureBoxChoice11.TabStop = False
        Me.PictureBoxChoice11.Tag = "10"
        '
        'PictureBoxChoice10
        '
        Me.PictureBoxChoice10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBoxChoice10.BackColor = System.Drawing.Color.White
        Me.PictureBoxChoice10.Location = New System.Drawing.Point(354, 76)
        Me.PictureBoxChoice10.Name = "PictureBoxChoice10"
        Me.PictureBoxChoice10.Size = New System.Drawing.Size(60, 50)
        Me.PictureBoxChoice10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxChoice10.TabIndex = 253
        Me.PictureBoxChoice10.TabStop = False
        Me.PictureBoxChoice10.Tag = "9"
        '
        'PictureBoxChoice9
        '
        Me.PictureBoxChoice9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBoxChoice9.BackColor = System.Drawing.Color.White
        Me.PictureBoxChoice9.Location = New System.Drawing.Point(354, 10)
        Me.PictureBoxChoice9.Name = "PictureBoxChoice9"
        Me.PictureBoxChoice9.Size = New System.Drawing.Size(60, 50)
        Me.PictureBoxChoice9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxChoice9.TabIndex = 252
        Me.PictureBoxChoice9.TabStop = False
        Me.PictureBoxChoice9.Tag = "8"
        '
        'TextChoice15
        '
        Me.TextChoice15.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextChoice15.AutoWordSelection = True
        Me.TextChoice15.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextChoice15.ContextMenuDefault = Nothing
        Me.TextChoice15.ContextMenuStripDefault = Nothing
        Me.TextChoice15.ForeColor = System.Drawing.Color.Black
        Me.TextChoice15.Location = New System.Drawing.Point(106, 406)
        Me.TextChoice15.MaxLength = 500
        Me.TextChoice15.Name = "TextChoice15"
        Me.TextChoice15.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextChoice15.ShowCutCopyPasteContextMenu = False
        Me.TextChoice15.ShowCutCopyPasteContextMenuStrip = False
        Me.TextChoice15.Size = New System.Drawing.Size(232, 50)
        Me.TextChoice15.TabIndex = 46
        Me.TextChoice15.Tag = "15"
        Me.TextChoice15.Text = ""
        Me.TextChoice15.UnderlineYOffset = 0
        Me.TextChoice15.UseAccurateBaselineOffsetMethod = False
        Me.TextChoice15.UseUndoCompatibleTextAccess = False
        '
        'TextChoice14
        '
        Me.TextChoice14.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextChoice14.AutoWordSelection = True
        Me.TextChoice14.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextChoice14.ContextMenuDefault = Nothing
        Me.TextChoice14.ContextMenuStripDefault = Nothing
        Me.TextChoice14.ForeColor = System.Drawing.Color.Black
        Me.TextChoice14.Location = New System.Drawing.Point(106, 340)
        Me.TextChoice14.MaxLength = 500
        Me.TextChoice14.Name = "TextChoice14"
        Me.TextChoice14.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextChoice14.ShowCutCopyPasteContextMenu = False
        Me.TextChoice14.ShowCutCopyPasteContextMenuStrip = False
        Me.TextChoice14.Size = New System.Drawing.Size(232, 50)
        Me.TextChoice14.TabIndex = 40
        Me.TextChoice14.Tag = "14"
        Me.TextChoice14.Text = ""
        Me.TextChoice14.UnderlineYOffset = 0
        Me.TextChoice14.UseAccurateBaselineOffsetMethod = False
        Me.TextChoice14.UseUndoCompatibleTextAccess = False
        '
        'TextChoice13
        '
        Me.TextChoice13.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextChoice13.AutoWordSelection = True
        Me.TextChoice13.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextChoice13.ContextMenuDefault = Nothing
        Me.TextChoice13.ContextMenuStripDefault = Nothing
        Me.TextChoice13.ForeColor = System.Drawing.Color.Black
        Me.TextChoice13.Location = New System.Drawing.Point(106, 274)
        Me.TextChoice13.MaxLength = 500
        Me.TextChoice13.Name = "TextChoice13"
        Me.TextChoice13.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextChoice13.ShowCutCopyPasteContextMenu = False
        Me.TextChoice13.ShowCutCopyPasteContextMenuStrip = False
        Me.TextChoice13.Size = New System.Drawing.Size(232, 50)
        Me.TextChoice13.TabIndex = 28
        Me.TextChoice13.Tag = "13"
        Me.TextChoice13.Text = ""
        Me.TextChoice13.UnderlineYOffset = 0
        Me.TextChoice13.UseAccurateBaselineOffsetMethod = False
        Me.TextChoice13.UseUndoCompatibleTextAccess = False
        '
        'TextChoice12
        '
        Me.TextChoice12.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextChoice12.AutoWordSelection = True
        Me.TextChoice12.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextChoice12.ContextMenuDefault = Nothing
        Me.TextChoice12.ContextMenuStripDefault = Nothing
        Me.TextChoice12.ForeColor = System.Drawing.Color.Black
        Me.TextChoice12.Location = New System.Drawing.Point(106, 208)
        Me.TextChoice12.MaxLength = 500
        Me.TextChoice12.Name = "TextChoice12"
        Me.TextChoice12.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextChoice12.ShowCutCopyPasteContextMenu = False
        Me.TextChoice12.ShowCutCopyPasteContextMenuStrip = False
        Me.TextChoice12.Size = New System.Drawing.Size(232, 50)
        Me.TextChoice12.TabIndex = 22
        Me.TextChoice12.Tag = "12"
        Me.TextChoice12.Text = ""
        Me.TextChoice12.UnderlineYOffset = 0
        Me.TextChoice12.UseAccurateBaselineOffsetMethod = False
        Me.TextChoice12.UseUndoCompatibleTextAccess = False
        '
        'TextChoice11
        '
        Me.TextChoice11.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextChoice11.AutoWordSelection = True
        Me.TextChoice11.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextChoice11.ContextMenuDefault = Nothing
        Me.TextChoice11.ContextMenuStripDefault = Nothing
        Me.TextChoice11.ForeColor = System.Drawing.Color.Black
        Me.TextChoice11.Location = New System.Drawing.Point(106, 142)
        Me.TextChoice11.MaxLength = 500
        Me.TextChoice11.Name = "TextChoice11"
        Me.TextChoice11.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextChoice11.ShowCutCopyPasteContextMenu = False
        Me.TextChoice11.ShowCutCopyPasteContextMenuStrip = False
        Me.TextChoice11.Size = New System.Drawing.Size(232, 50)
        Me.TextChoice11.TabIndex = 16
        Me.TextChoice11.Tag = "11"
        Me.TextChoice11.Text = ""
        Me.TextChoice11.UnderlineYOffset = 0
        Me.TextChoice11.UseAccurateBaselineOffsetMethod = False
        Me.TextChoice11.UseUndoCompatibleTextAccess = False
        '
        'TextChoice10
        '
        Me.TextChoice10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextChoice10.AutoWordSelection = True
        Me.TextChoice10.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextChoice10.ContextMenuDefault = Nothing
        Me.TextChoice10.ContextMenuStripDefault = Nothing
        Me.TextChoice10.ForeColor = System.Drawing.Color.Black
        Me.TextChoice10.Location = New System.Drawing.Point(106, 76)
        Me.TextChoice10.MaxLength = 500
        Me.TextChoice10.Name = "TextChoice10"
        Me.TextChoice10.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextChoice10.ShowCutCopyPasteContextMenu = False
        Me.TextChoice10.ShowCutCopyPasteContextMenuStrip = False
        Me.TextChoice10.Size = New System.Drawing.Size(232, 50)
        Me.TextChoice10.TabIndex = 10
        Me.TextChoice10.Tag = "10"
        Me.TextChoice10.Text = ""
        Me.TextChoice10.UnderlineYOffset = 0
        Me.TextChoice10.UseAccurateBaselineOffsetMethod = False
        Me.TextChoice10.UseUndoCompatibleTextAccess = False
        '
        'TextChoice9
        '
        Me.TextChoice9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextChoice9.AutoWordSelection = True
        Me.TextChoice9.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextChoice9.ContextMenuDefault = Nothing
        Me.TextChoice9.ContextMenuStripDefault = Nothing
        Me.TextChoice9.ForeColor = System.Drawing.Color.Black
        Me.TextChoice9.Location = New System.Drawing.Point(106, 10)
        Me.TextChoice9.MaxLength = 500
        Me.TextChoice9.Name = "TextChoice9"
        Me.TextChoice9.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextChoice9.ShowCutCopyPasteContextMenu = False
        Me.TextChoice9.ShowCutCopyPasteContextMenuStrip = False
        Me.TextChoice9.Size = New System.Drawing.Size(232, 50)
        Me.TextChoice9.TabIndex = 4
        Me.TextChoice9.Tag = "9"
        Me.TextChoice9.Text = ""
        Me.TextChoice9.UnderlineYOffset = 0
        Me.TextChoice9.UseAccurateBaselineOffsetMethod = False
        Me.TextChoice9.UseUndoCompatibleTextAccess = False
        '
        'ButtonXAnswer8
        '
        Me.ButtonXAnswer8.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonXAnswer8.AutoCheckOnClick = True
        Me.ButtonXAnswer8.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueOrb
        Me.ButtonXAnswer8.Image = My.Resources.Resources.Tick_Grey
        Me.ButtonXAnswer8.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonXAnswer8.Location = New System.Drawing.Point(55, 736)
        Me.ButtonXAnswer8.Name = "ButtonXAnswer8"
        Me.ButtonXAnswer8.PressedImage = My.Resources.Resources.Tick_Red_2
        Me.ButtonXAnswer8.ShowSubItems = False
        Me.ButtonXAnswer8.Size = New System.Drawing.Size(16, 16)
        Me.ButtonXAnswer8.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2003
        Me.ButtonXAnswer8.TabIndex = 61
        Me.ButtonXAnswer8.Text = " "
        Me.ButtonXAnswer8.Tooltip = "Correct Choice"
        '
        'ButtonXAnswer7
        '
        Me.ButtonXAnswer7.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonXAnswer7.AutoCheckOnClick = True
        Me.ButtonXAnswer7.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueOrb
        Me.ButtonXAnswer7.Image = My.Resources.Resources.Tick_Grey
        Me.ButtonXAnswer7.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonXAnswer7.Location = New System.Drawing.Point(55, 670)
        Me.ButtonXAnswer7.Name = "ButtonXAnswer7"
        Me.ButtonXAnswer7.PressedImage = My.Resources.Resources.Tick_Red_2
        Me.ButtonXAnswer7.ShowSubItems = False
        Me.ButtonXAnswer7.Size = New System.Drawing.Size(16, 16)
        Me.ButtonXAnswer7.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2003
        Me.ButtonXAnswer7.TabIndex = 55
        Me.ButtonXAnswer7.Text = " "
        Me.ButtonXAnswer7.Tooltip = "Correct Choice"
        '
        'ButtonXAnswer6
        '
        Me.ButtonXAnswer6.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonXAnswer6.AutoCheckOnClick = True
        Me.ButtonXAnswer6.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueOrb
        Me.ButtonXAnswer6.Image = My.Resources.Resources.Tick_Grey
        Me.ButtonXAnswer6.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonXAnswer6.Location = New System.Drawing.Point(55, 604)
        Me.ButtonXAnswer6.Name = "ButtonXAnswer6"
        Me.ButtonXAnswer6.PressedImage = My.Resources.Resources.Tick_Red_2
        Me.ButtonXAnswer6.ShowSubItems = False
        Me.ButtonXAnswer6.Size = New System.Drawing.Size(16, 16)
        Me.ButtonXAnswer6.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2003
        Me.ButtonXAnswer6.TabIndex = 49
        Me.ButtonXAnswer6.Text = " "
        Me.ButtonXAnswer6.Tooltip = "Correct Choice"
        '
        'ButtonXAnswer5
        '
        Me.ButtonXAnswer5.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonXAnswer5.AutoCheckOnClick = True
        Me.ButtonXAnswer5.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueOrb
        Me.ButtonXAnswer5.Image = My.Resources.Resources.Tick_Grey
        Me.ButtonXAnswer5.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonXAnswer5.Location = New System.Drawing.Point(55, 538)
        Me.ButtonXAnswer5.Name = "ButtonXAnswer5"
        Me.ButtonXAnswer5.PressedImage = My.Resources.Resources.Tick_Red_2
        Me.ButtonXAnswer5.ShowSubItems = False
        Me.ButtonXAnswer5.Size = New System.Drawing.Size(16, 16)
        Me.ButtonXAnswer5.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2003
        Me.ButtonXAnswer5.TabIndex = 43
        Me.ButtonXAnswer5.Text = " "
        Me.ButtonXAnswer5.Tooltip = "Correct Choice"
        '
        'ButtonXAnswer4
        '
        Me.ButtonXAnswer4.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonXAnswer4.AutoCheckOnClick = True
        Me.ButtonXAnswer4.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueOrb
        Me.ButtonXAnswer4.Image = My.Resources.Resources.Tick_Grey
        Me.ButtonXAnswer4.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonXAnswer4.Location = New System.Drawing.Point(55, 472)
        Me.ButtonXAnswer4.Name = "ButtonXAnswer4"
        Me.ButtonXAnswer4.PressedImage = My.Resources.Resources.Tick_Red_2
        Me.ButtonXAnswer4.ShowSubItems = False
        Me.ButtonXAnswer4.Size = New System.Drawing.Size(16, 16)
        Me.ButtonXAnswer4.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2003
        Me.ButtonXAnswer4.TabIndex = 37
        Me.ButtonXAnswer4.Text = " "
        Me.ButtonXAnswer4.Tooltip = "Correct Choice"
        '
        'ButtonXAnswer3
        '
        Me.ButtonXAnswer3.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonXAnswer3.AutoCheckOnClick = True
        Me.ButtonXAnswer3.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueOrb
        Me.ButtonXAnswer3.Image = My.Resources.Resources.Tick_Grey
        Me.ButtonXAnswer3.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonXAnswer3.Location = New System.Drawing.Point(55, 406)
        Me.ButtonXAnswer3.Name = "ButtonXAnswer3"
        Me.ButtonXAnswer3.PressedImage = My.Resources.Resources.Tick_Red_2
        Me.ButtonXAnswer3.ShowSubItems = False
        Me.ButtonXAnswer3.Size = New System.Drawing.Size(16, 16)
        Me.ButtonXAnswer3.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2003
        Me.ButtonXAnswer3.TabIndex = 31
        Me.ButtonXAnswer3.Text = " "
        Me.ButtonXAnswer3.Tooltip = "Correct Choice"
        '
        'ButtonXActive8
        '
        Me.ButtonXActive8.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonXActive8.AutoCheckOnClick = True
        Me.ButtonXActive8.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueOrb
        Me.ButtonXActive8.Image = CType(resources.GetObject("ButtonXActive8.Image"), System.Drawing.Image)
        Me.ButtonXActive8.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonXActive8.Location = New System.Drawing.Point(15, 736)
        Me.ButtonXActive8.Name = "ButtonXActive8"
        Me.ButtonXActive8.PressedImage = CType(resources.GetObject("ButtonXActive8.PressedImage"), System.Drawing.Image)
        Me.ButtonXActive8.ShowSubItems = False
        Me.ButtonXActive8.Size = New System.Drawing.Size(16, 16)
        Me.ButtonXActive8.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2003
        Me.ButtonXActive8.TabIndex = 59
        Me.ButtonXActive8.Text = " "
        Me.ButtonXActive8.Tooltip = "Make Inactive"
        '
        'ButtonXActive7
        '
        Me.ButtonXActive7.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonXActive7.AutoCheckOnClick = True
        Me.ButtonXActive7.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueOrb
        Me.ButtonXActive7.Image = CType(resources.GetObject("ButtonXActive7.Image"), System.Drawing.Image)
        Me.ButtonXActive7.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonXActive7.Location = New System.Drawing.Point(15, 670)
        Me.ButtonXActive7.Name = "ButtonXActive7"
        Me.ButtonXActive7.PressedImage = CType(resources.GetObject("ButtonXActive7.PressedImage"), System.Drawing.Image)
        Me.ButtonXActive7.ShowSubItems = False
        Me.ButtonXActive7.Size = New System.Drawing.Size(16, 16)
        Me.ButtonXActive7.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2003
        Me.ButtonXActive7.TabIndex = 53
        Me.ButtonXActive7.Text = " "
        Me.ButtonXActive7.Tooltip = "Make Inactive"
        '
        'ButtonXActive6
        '
        Me.ButtonXActive6.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonXActive6.AutoCheckOnClick = True
        Me.ButtonXActive6.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueOrb
        Me.ButtonXActive6.Image = CType(resources.GetObject("ButtonXActive6.Image"), System.Drawing.Image)
        Me.ButtonXActive6.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonXActive6.Location = New System.Drawing.Point(15, 604)
        Me.ButtonXActive6.Name = "ButtonXActive6"
        Me.ButtonXActive6.PressedImage = CType(resources.GetObject("ButtonXActive6.PressedImage"), System.Drawing.Image)
        Me.ButtonXActive6.ShowSubItems = False
        Me.ButtonXActive6.Size = New System.Drawing.Size(16, 16)
        Me.ButtonXActive6.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2003
        Me.ButtonXActive6.TabIndex = 47
        Me.ButtonXActive6.Text = " "
        Me.ButtonXActive6.Tooltip = "Make Inactive"
        '
        'ButtonXActive5
        '
        Me.ButtonXActive5.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonXActive5.AutoCheckOnClick = True
        Me.ButtonXActive5.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueOrb
        Me.ButtonXActive5.Image = CType(resources.GetObject("ButtonXActive5.Image"), System.Drawing.Image)
        Me.ButtonXActive5.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonXActive5.Location = New System.Drawing.Point(15, 538)
        Me.ButtonXActive5.Name = "ButtonXActive5"
        Me.ButtonXActive5.PressedImage = CType(resources.GetObject("ButtonXActive5.PressedImage"), System.Drawing.Image)
        Me.ButtonXActive5.ShowSubItems = False
        Me.ButtonXActive5.Size = New System.Drawing.Size(16, 16)
        Me.ButtonXActive5.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2003
        Me.ButtonXActive5.TabIndex = 41
        Me.ButtonXActive5.Text = " "
        Me.ButtonXActive5.Tooltip = "Make Inactive"
        '
        'ButtonXActive4
        '
        Me.ButtonXActive4.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonXActive4.AutoCheckOnClick = True
        Me.ButtonXActive4.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueOrb
        Me.ButtonXActive4.Image = CType(resources.GetObject("ButtonXActive4.Image"), System.Drawing.Image)
        Me.ButtonXActive4.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonXActive4.Location = New System.Drawing.Point(15, 472)
        Me.ButtonXActive4.Name = "ButtonXActive4"
        Me.ButtonXActive4.PressedImage = CType(resources.GetObject("ButtonXActive4.PressedImage"), System.Drawing.Image)
        Me.ButtonXActive4.ShowSubItems = False
        Me.ButtonXActive4.Size = New System.Drawing.Size(16, 16)
        Me.ButtonXActive4.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2003
        Me.ButtonXActive4.TabIndex = 35
        Me.ButtonXActive4.Text = " "
        Me.ButtonXActive4.Tooltip = "Make Inactive"
        '
        'ButtonXActive3
        '
        Me.ButtonXActive3.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonXActive3.AutoCheckOnClick = True
        Me.ButtonXActive3.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueOrb
        Me.ButtonXActive3.Image = CType(resources.GetObject("ButtonXActive3.Image"), System.Drawing.Image)
        Me.ButtonXActive3.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonXActive3.Location = New System.Drawing.Point(15, 406)
        Me.ButtonXActive3.Name = "ButtonXActive3"
        Me.ButtonXActive3.PressedImage = CType(resources.GetObject("ButtonXActive3.PressedImage"), System.Drawing.Image)
        Me.ButtonXActive3.ShowSubItems = False
        Me.ButtonXActive3.Size = New System.Drawing.Size(16, 16)
        Me.ButtonXActive3.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2003
        Me.ButtonXActive3.TabIndex = 29
        Me.ButtonXActive3.Text = " "
        Me.ButtonXActive3.Tooltip = "Make Inactive"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(84, 407)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(16, 13)
        Me.Label7.TabIndex = 32
        Me.Label7.Text = "c."
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(84, 473)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(16, 13)
        Me.Label8.TabIndex = 38
        Me.Label8.Text = "d."
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(84, 539)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(16, 13)
        Me.Label9.TabIndex = 44
        Me.Label9.Text = "e."
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(86, 605)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(13, 13)
        Me.Label16.TabIndex = 50
        Me.Label16.Text = "f."
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(84, 671)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(16, 13)
        Me.Label18.TabIndex = 56
        Me.Label18.Text = "g."
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(84, 737)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(16, 13)
        Me.Label19.TabIndex = 62
        Me.Label19.Text = "h."
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(84, 341)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(16, 13)
        Me.Label6.TabIndex = 26
        Me.Label6.Text = "b."
        '
        'ButtonXAnswer2
        '
        Me.ButtonXAnswer2.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonXAnswer2.AutoCheckOnClick = True
        Me.ButtonXAnswer2.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueOrb
        Me.ButtonXAnswer2.Image = My.Resources.Resources.Tick_Grey
        Me.ButtonXAnswer2.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonXAnswer2.Location = New System.Drawing.Point(55, 340)
        Me.ButtonXAnswer2.Name = "ButtonXAnswer2"
        Me.ButtonXAnswer2.PressedImage = My.Resources.Resources.Tick_Red_2
        Me.ButtonXAnswer2.ShowSubItems = False
        Me.ButtonXAnswer2.Size = New System.Drawing.Size(16, 16)
        Me.ButtonXAnswer2.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2003
        Me.ButtonXAnswer2.TabIndex = 25
        Me.ButtonXAnswer2.Text = " "
        Me.ButtonXAnswer2.Tooltip = "Correct Choice"
        '
        'ButtonXActive2
        '
        Me.ButtonXActive2.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonXActive2.AutoCheckOnClick = True
        Me.ButtonXActive2.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueOrb
        Me.ButtonXActive2.Image = CType(resources.GetObject("ButtonXActive2.Image"), System.Drawing.Image)
        Me.ButtonXActive2.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonXActive2.Location = New System.Drawing.Point(15, 340)
        Me.ButtonXActive2.Name = "ButtonXActive2"
        Me.ButtonXActive2.PressedImage = CType(resources.GetObject("ButtonXActive2.PressedImage"), System.Drawing.Image)
        Me.ButtonXActive2.ShowSubItems = False
        Me.ButtonXActive2.Size = New System.Drawing.Size(16, 16)
        Me.ButtonXActive2.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2003
        Me.ButtonXActive2.TabIndex = 23
        Me.ButtonXActive2.Text = " "
        Me.ButtonXActive2.Tooltip = "Make Inactive"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(84, 275)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(16, 13)
        Me.Label20.TabIndex = 20
        Me.Label20.Text = "a."
        '
        'ButtonXAnswer1
        '
        Me.ButtonXAnswer1.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonXAnswer1.AutoCheckOnClick = True
        Me.ButtonXAnswer1.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueOrb
        Me.ButtonXAnswer1.Image = My.Resources.Resources.Tick_Grey
        Me.ButtonXAnswer1.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonXAnswer1.Location = New System.Drawing.Point(55, 274)
        Me.ButtonXAnswer1.Name = "ButtonXAnswer1"
        Me.ButtonXAnswer1.PressedImage = My.Resources.Resources.Tick_Red_2
        Me.ButtonXAnswer1.ShowSubItems = False
        Me.ButtonXAnswer1.Size = New System.Drawing.Size(16, 16)
        Me.ButtonXAnswer1.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2003
        Me.ButtonXAnswer1.TabIndex = 19
        Me.ButtonXAnswer1.Text = " "
        Me.ButtonXAnswer1.Tooltip = "Correct Choice"
        '
        'ButtonXActive1
        '
        Me.ButtonXActive1.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonXActive1.AutoCheckOnClick = True
        Me.ButtonXActive1.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueOrb
        Me.ButtonXActive1.Image = CType(resources.GetObject("ButtonXActive1.Image"), System.Drawing.Image)
        Me.ButtonXActive1.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonXActive1.Location = New System.Drawing.Point(15, 274)
        Me.ButtonXActive1.Name = "ButtonXActive1"
        Me.ButtonXActive1.PressedImage = CType(resources.GetObject("ButtonXActive1.PressedImage"), System.Drawing.Image)
        Me.ButtonXActive1.ShowSubItems = False
        Me.ButtonXActive1.Size = New System.Drawing.Size(16, 16)
        Me.ButtonXActive1.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2003
        Me.ButtonXActive1.TabIndex = 17
        Me.ButtonXActive1.Text = " "
        Me.ButtonXActive1.Tooltip = "Make Inactive"
        '
        'ButtonXLock8
        '
        Me.ButtonXLock8.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonXLock8.AutoCheckOnClick = True
        Me.ButtonXLock8.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueOrb
        Me.ButtonXLock8.Image = CType(resources.GetObject("ButtonXLock8.Image"), System.Drawing.Image)
        Me.ButtonXLock8.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonXLock8.Location = New System.Drawing.Point(35, 736)
        Me.ButtonXLock8.Name = "ButtonXLock8"
        Me.ButtonXLock8.PressedImage = CType(resources.GetObject("ButtonXLock8.PressedImage"), System.Drawing.Image)
        Me.ButtonXLock8.Size = New System.Drawing.Size(16, 16)
        Me.ButtonXLock8.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ButtonXLock8.TabIndex = 60
        Me.ButtonXLock8.Tooltip = "Exclude from Randomize"
        '
        'ButtonXLock7
        '
        Me.ButtonXLock7.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonXLock7.AutoCheckOnClick = True
        Me.ButtonXLock7.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueOrb
        Me.ButtonXLock7.Image = CType(resources.GetObject("ButtonXLock7.Image"), System.Drawing.Image)
        Me.ButtonXLock7.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonXLock7.Location = New System.Drawing.Point(35, 670)
        Me.ButtonXLock7.Name = "ButtonXLock7"
        Me.ButtonXLock7.PressedImage = CType(resources.GetObject("ButtonXLock7.PressedImage"), System.Drawing.Image)
        Me.ButtonXLock7.Size = New System.Drawing.Size(16, 16)
        Me.ButtonXLock7.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ButtonXLock7.TabIndex = 54
        Me.ButtonXLock7.Tooltip = "Exclude from Randomize"
        '
        'ButtonXLock6
        '
        Me.ButtonXLock6.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonXLock6.AutoCheckOnClick = True
        Me.ButtonXLock6.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueOrb
        Me.ButtonXLock6.Image = CType(resources.GetObject("ButtonXLock6.Image"), System.Drawing.Image)
        Me.ButtonXLock6.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonXLock6.Location = New System.Drawing.Point(35, 604)
        Me.ButtonXLock6.Name = "ButtonXLock6"
        Me.ButtonXLock6.PressedImage = CType(resources.GetObject("ButtonXLock6.PressedImage"), System.Drawing.Image)
        Me.ButtonXLock6.Size = New System.Drawing.Size(16, 16)
        Me.ButtonXLock6.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ButtonXLock6.TabIndex = 48
        Me.ButtonXLock6.Tooltip = "Exclude from Randomize"
        '
        'ButtonXLock5
        '
        Me.ButtonXLock5.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonXLock5.AutoCheckOnClick = True
        Me.ButtonXLock5.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueOrb
        Me.ButtonXLock5.Image = CType(resources.GetObject("ButtonXLock5.Image"), System.Drawing.Image)
        Me.ButtonXLock5.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonXLock5.Location = New System.Drawing.Point(35, 538)
        Me.ButtonXLock5.Name = "ButtonXLock5"
        Me.ButtonXLock5.PressedImage = CType(resources.GetObject("ButtonXLock5.PressedImage"), System.Drawing.Image)
        Me.ButtonXLock5.Size = New System.Drawing.Size(16, 16)
        Me.ButtonXLock5.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ButtonXLock5.TabIndex = 42
        Me.ButtonXLock5.Text = " "
        Me.ButtonXLock5.Tooltip = "Exclude from Randomize"
        '
        'ButtonXLock4
        '
        Me.ButtonXLock4.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonXLock4.AutoCheckOnClick = True
        Me.ButtonXLock4.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueOrb
        Me.ButtonXLock4.Image = CType(resources.GetObject("ButtonXLock4.Image"), System.Drawing.Image)
        Me.ButtonXLock4.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonXLock4.Location = New System.Drawing.Point(35, 472)
        Me.ButtonXLock4.Name = "ButtonXLock4"
        Me.ButtonXLock4.PressedImage = CType(resources.GetObject("ButtonXLock4.PressedImage"), System.Drawing.Image)
        Me.ButtonXLock4.Size = New System.Drawing.Size(16, 16)
        Me.ButtonXLock4.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ButtonXLock4.TabIndex = 36
        Me.ButtonXLock4.Text = " "
        Me.ButtonXLock4.Tooltip = "Exclude from Randomize"
        '
        'ButtonXLock3
        '
        Me.ButtonXLock3.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonXLock3.AutoCheckOnClick = True
        Me.ButtonXLock3.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueOrb
        Me.ButtonXLock3.Image = CType(resources.GetObject("ButtonXLock3.Image"), System.Drawing.Image)
        Me.ButtonXLock3.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonXLock3.Location = New System.Drawing.Point(35, 406)
        Me.ButtonXLock3.Name = "ButtonXLock3"
        Me.ButtonXLock3.PressedImage = CType(resources.GetObject("ButtonXLock3.PressedImage"), System.Drawing.Image)
        Me.ButtonXLock3.Size = New System.Drawing.Size(16, 16)
        Me.ButtonXLock3.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ButtonXLock3.TabIndex = 30
        Me.ButtonXLock3.Text = " "
        Me.ButtonXLock3.Tooltip = "Exclude from Randomize"
        '
        'ButtonXLock2
        '
        Me.ButtonXLock2.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonXLock2.AutoCheckOnClick = True
        Me.ButtonXLock2.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueOrb
        Me.ButtonXLock2.Image = CType(resources.GetObject("ButtonXLock2.Image"), System.Drawing.Image)
        Me.ButtonXLock2.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonXLock2.Location = New System.Drawing.Point(35, 340)
        Me.ButtonXLock2.Name = "ButtonXLock2"
        Me.ButtonXLock2.PressedImage = CType(resources.GetObject("ButtonXLock2.PressedImage"), System.Drawing.Image)
        Me.ButtonXLock2.Size = New System.Drawing.Size(16, 16)
        Me.ButtonXLock2.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ButtonXLock2.TabIndex = 24
        Me.ButtonXLock2.Text = " "
        Me.ButtonXLock2.Tooltip = "Exclude from Randomize"
        '
        'ButtonXLock1
        '
        Me.ButtonXLock1.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonXLock1.AutoCheckOnClick = True
        Me.ButtonXLock1.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueOrb
        Me.ButtonXLock1.Image = CType(resources.GetObject("ButtonXLock1.Image"), System.Drawing.Image)
        Me.ButtonXLock1.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonXLock1.Location = New System.Drawing.Point(35, 274)
        Me.ButtonXLock1.Name = "ButtonXLock1"
        Me.ButtonXLock1.PressedImage = CType(resources.GetObject("ButtonXLock1.PressedImage"), System.Drawing.Image)
        Me.ButtonXLock1.ShowSubItems = False
        Me.ButtonXLock1.Size = New System.Drawing.Size(16, 16)
        Me.ButtonXLock1.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2003
        Me.ButtonXLock1.TabIndex = 18
        Me.ButtonXLock1.Text = " "
        Me.ButtonXLock1.Tooltip = "Exclude from Randomize"
        '
        'LabelTipHiddenText
        '
        Me.LabelTipHiddenText.AutoSize = True
        Me.LabelTipHiddenText.BackColor = System.Drawing.Color.Transparent
        Me.LabelTipHiddenText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelTipHiddenText.ForeColor = System.Drawing.Color.RoyalBlue
        Me.LabelTipHiddenText.Location = New System.Drawing.Point(8, 215)
        Me.LabelTipHiddenText.Name = "LabelTipHiddenText"
        Me.LabelTipHiddenText.Size = New System.Drawing.Size(102, 13)
        Me.MySuperTooltip1.SetSuperTooltip(Me.LabelTipHiddenText, New DevComponents.DotNetBar.SuperTooltipInfo("Hidden Text", "<a href=""Header"">Click here </a>for more help.", "To hide text on test document and show on answer key, wrap the text in double cur" & _
                    "ly braces." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Example: {{text}}", Nothing, CType(resources.GetObject("LabelTipHiddenText.SuperTooltip"), System.Drawing.Image), DevComponents.DotNetBar.eTooltipColor.Lemon, True, False, New System.Drawing.Size(0, 0)))
        Me.LabelTipHiddenText.TabIndex = 13
        Me.LabelTipHiddenText.Text = "Tip: Hidden Text"
        Me.LabelTipHiddenText.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(7, 245)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(45, 13)
        Me.Label3.TabIndex = 14
        Me.Label3.Text = "Answer:"
        '
        'ButtonPictureItem2
        '
        Me.ButtonPictureItem2.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonPictureItem2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonPictureItem2.ColorTable = DevComponents.DotNetBar.eButtonColor.Flat
        Me.ButtonPictureItem2.Image = My.Resources.Resources.Image16
        Me.ButtonPictureItem2.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonPictureItem2.Location = New System.Drawing.Point(420, 364)
        Me.ButtonPictureItem2.Name = "ButtonPictureItem2"
        Me.ButtonPictureItem2.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(2)
        Me.ButtonPictureItem2.Size = New System.Drawing.Size(24, 24)
        Me.ButtonPictureItem2.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2003
        Me.ButtonPictureItem2.TabIndex = 28
        Me.ButtonPictureItem2.Tag = "1"
        '
        'ButtonPictureItem3
        '
        Me.ButtonPictureItem3.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonPictureItem3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonPictureItem3.ColorTable = DevComponents.DotNetBar.eButtonColor.Flat
        Me.ButtonPictureItem3.Image = My.Resources.Resources.Image16
        Me.ButtonPictureItem3.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonPictureItem3.Location = New System.Drawing.Point(420, 430)
        Me.ButtonPictureItem3.Name = "ButtonPictureItem3"
        Me.ButtonPictureItem3.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(2)
        Me.ButtonPictureItem3.Size = New System.Drawing.Size(24, 24)
        Me.ButtonPictureItem3.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2003
        Me.ButtonPictureItem3.TabIndex = 34
        Me.ButtonPictureItem3.Tag = "2"
        '
        'ButtonPictureItem4
        '
        Me.ButtonPictureItem4.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonPictureItem4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonPictureItem4.ColorTable = DevComponents.DotNetBar.eButtonColor.Flat
        Me.ButtonPictureItem4.Image = My.Resources.Resources.Image16
        Me.ButtonPictureItem4.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonPictureItem4.Location = New System.Drawing.Point(420, 496)
        Me.ButtonPictureItem4.Name = "ButtonPictureItem4"
        Me.ButtonPictureItem4.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(2)
        Me.ButtonPictureItem4.Size = New System.Drawing.Size(24, 24)
        Me.ButtonPictureItem4.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2003
        Me.ButtonPictureItem4.TabIndex = 40
        Me.ButtonPictureItem4.Tag = "3"
        '
        'ButtonPictureItem5
        '
        Me.ButtonPictureItem5.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonPictureItem5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonPictureItem5.ColorTable = DevComponents.DotNetBar.eButtonColor.Flat
        Me.ButtonPictureItem5.Image = My.Resources.Resources.Image16
        Me.ButtonPictureItem5.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonPictureItem5.Location = New System.Drawing.Point(420, 562)
        Me.ButtonPictureItem5.Name = "ButtonPictureItem5"
        Me.ButtonPictureItem5.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(2)
        Me.ButtonPictureItem5.Size = New System.Drawing.Size(24, 24)
        Me.ButtonPictureItem5.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2003
        Me.ButtonPictureItem5.TabIndex = 46
        Me.ButtonPictureItem5.Tag = "4"
        '
        'ButtonPictureItem6
        '
        Me.ButtonPictureItem6.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonPictureItem6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonPictureItem6.ColorTable = DevComponents.DotNetBar.eButtonColor.Flat
        Me.ButtonPictureItem6.Image = My.Resources.Resources.Image16
        Me.ButtonPictureItem6.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonPictureItem6.Location = New System.Drawing.Point(420, 628)
        Me.ButtonPictureItem6.Name = "ButtonPictureItem6"
        Me.ButtonPictureItem6.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(2)
        Me.ButtonPictureItem6.Size = New System.Drawing.Size(24, 24)
        Me.ButtonPictureItem6.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2003
        Me.ButtonPictureItem6.TabIndex = 52
        Me.ButtonPictureItem6.Tag = "5"
        '
        'ButtonPictureItem7
        '
        Me.ButtonPictureItem7.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonPictureItem7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonPictureItem7.ColorTable = DevComponents.DotNetBar.eButtonColor.Flat
        Me.ButtonPictureItem7.Image = My.Resources.Resources.Image16
        Me.ButtonPictureItem7.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonPictureItem7.Location = New System.Drawing.Point(420, 697)
        Me.ButtonPictureItem7.Name = "ButtonPictureItem7"
        Me.ButtonPictureItem7.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(2)
        Me.ButtonPictureItem7.Size = New System.Drawing.Size(24, 24)
        Me.ButtonPictureItem7.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2003
        Me.ButtonPictureItem7.TabIndex = 58
        Me.ButtonPictureItem7.Tag = "6"
        '
        'ButtonPictureItem8
        '
        Me.ButtonPictureItem8.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonPictureItem8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonPictureItem8.ColorTable = DevComponents.DotNetBar.eButtonColor.Flat
        Me.ButtonPictureItem8.Image = My.Resources.Resources.Image16
        Me.ButtonPictureItem8.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonPictureItem8.Location = New System.Drawing.Point(420, 760)
        Me.ButtonPictureItem8.Name = "ButtonPictureItem8"
        Me.ButtonPictureItem8.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(2)
        Me.ButtonPictureItem8.Size = New System.Drawing.Size(24, 24)
        Me.ButtonPictureItem8.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2003
        Me.ButtonPictureItem8.TabIndex = 64
        Me.ButtonPictureItem8.Tag = "7"
        '
        'ButtonPictureItem1
        '
        Me.ButtonPictureItem1.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonPictureItem1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonPictureItem1.ColorTable = DevComponents.DotNetBar.eButtonColor.Flat
        Me.ButtonPictureItem1.Image = My.Resources.Resources.Image16
        Me.ButtonPictureItem1.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonPictureItem1.Location = New System.Drawing.Point(420, 298)
        Me.ButtonPictureItem1.Name = "ButtonPictureItem1"
        Me.ButtonPictureItem1.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(2)
        Me.ButtonPictureItem1.Size = New System.Drawing.Size(24, 24)
        Me.ButtonPictureItem1.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2003
        Me.ButtonPictureItem1.TabIndex = 22
        Me.ButtonPictureItem1.Tag = "0"
        '
        'ButtonPictureQuestion
        '
        Me.ButtonPictureQuestion.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonPictureQuestion.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonPictureQuestion.ColorTable = DevComponents.DotNetBar.eButtonColor.Flat
        Me.ButtonPictureQuestion.Image = My.Resources.Resources.Image16
        Me.ButtonPictureQuestion.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonPictureQuestion.Location = New System.Drawing.Point(420, 144)
        Me.ButtonPictureQuestion.Name = "ButtonPictureQuestion"
        Me.ButtonPictureQuestion.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(2)
        Me.ButtonPictureQuestion.Size = New System.Drawing.Size(24, 24)
        Me.ButtonPictureQuestion.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2003
        Me.ButtonPictureQuestion.TabIndex = 10
        '
        'PictureBoxChoice8
        '
        Me.PictureBoxChoice8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBoxChoice8.BackColor = System.Drawing.Color.White
        Me.PictureBoxChoice8.Location = New System.Drawing.Point(354, 734)
        Me.PictureBoxChoice8.Name = "PictureBoxChoice8"
        Me.PictureBoxChoice8.Size = New System.Drawing.Size(60, 50)
        Me.PictureBoxChoice8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxChoice8.TabIndex = 202
        Me.PictureBoxChoice8.TabStop = False
        Me.PictureBoxChoice8.Tag = "7"
        '
        'PictureBoxChoice7
        '
        Me.PictureBoxChoice7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBoxChoice7.BackColor = System.Drawing.Color.White
        Me.PictureBoxChoice7.Location = New System.Drawing.Point(354, 668)
        Me.PictureBoxChoice7.Name = "PictureBoxChoice7"
        Me.PictureBoxChoice7.Size = New System.Drawing.Size(60, 50)
        Me.PictureBoxChoice7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxChoice7.TabIndex = 201
        Me.PictureBoxChoice7.TabStop = False
        Me.PictureBoxChoice7.Tag = "6"
        '
        'PictureBoxChoice6
        '
        Me.PictureBoxChoice6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBoxChoice6.BackColor = System.Drawing.Color.White
        Me.PictureBoxChoice6.Location = New System.Drawing.Point(354, 602)
        Me.PictureBoxChoice6.Name = "PictureBoxChoice6"
        Me.PictureBoxChoice6.Size = New System.Drawing.Size(60, 50)
        Me.PictureBoxChoice6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxChoice6.TabIndex = 200
        Me.PictureBoxChoice6.TabStop = False
        Me.PictureBoxChoice6.Tag = "5"
        '
        'PictureBoxChoice5
        '
        Me.PictureBoxChoice5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBoxChoice5.BackColor = System.Drawing.Color.White
        Me.PictureBoxChoice5.Location = New System.Drawing.Point(354, 536)
        Me.PictureBoxChoice5.Name = "PictureBoxChoice5"
        Me.PictureBoxChoice5.Size = New System.Drawing.Size(60, 50)
        Me.PictureBoxChoice5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxChoice5.TabIndex = 199
        Me.PictureBoxChoice5.TabStop = False
        Me.PictureBoxChoice5.Tag = "4"
        '
        'PictureBoxChoice4
        '
        Me.PictureBoxChoice4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBoxChoice4.BackColor = System.Drawing.Color.White
        Me.PictureBoxChoice4.Location = New System.Drawing.Point(354, 470)
        Me.PictureBoxChoice4.Name = "PictureBoxChoice4"
        Me.PictureBoxChoice4.Size = New System.Drawing.Size(60, 50)
        Me.PictureBoxChoice4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxChoice4.TabIndex = 198
        Me.PictureBoxChoice4.TabStop = False
        Me.PictureBoxChoice4.Tag = "3"
        '
        'PictureBoxChoice3
        '
        Me.PictureBoxChoice3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBoxChoice3.BackColor = System.Drawing.Color.White
        Me.PictureBoxChoice3.Location = New System.Drawing.Point(354, 404)
        Me.PictureBoxChoice3.Name = "PictureBoxChoice3"
        Me.PictureBoxChoice3.Size = New System.Drawing.Size(60, 50)
        Me.PictureBoxChoice3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxChoice3.TabIndex = 197
        Me.PictureBoxChoice3.TabStop = False
        Me.PictureBoxChoice3.Tag = "2"
        '
        'PictureBoxChoice2
        '
        Me.PictureBoxChoice2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBoxChoice2.BackColor = System.Drawing.Color.White
        Me.PictureBoxChoice2.Location = New System.Drawing.Point(354, 338)
        Me.PictureBoxChoice2.Name = "PictureBoxChoice2"
        Me.PictureBoxChoice2.Size = New System.Drawing.Size(60, 50)
        Me.PictureBoxChoice2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxChoice2.TabIndex = 196
        Me.PictureBoxChoice2.TabStop = False
        Me.PictureBoxChoice2.Tag = "1"
        '
        'PictureBoxChoice1
        '
        Me.PictureBoxChoice1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBoxChoice1.BackColor = System.Drawing.Color.White
        Me.PictureBoxChoice1.Location = New System.Drawing.Point(354, 272)
        Me.PictureBoxChoice1.Name = "PictureBoxChoice1"
        Me.PictureBoxChoice1.Size = New System.Drawing.Size(60, 50)
        Me.PictureBoxChoice1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxChoice1.TabIndex = 195
        Me.PictureBoxChoice1.TabStop = False
        Me.PictureBoxChoice1.Tag = "0"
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
        Me.LabelLevel.BackColor = System.Drawing.Color.Transparent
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
        Me.LabelCategory.BackColor = System.Drawing.Color.Transparent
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
        Me.ComboBoxAlignment.Location = New System.Drawing.Point(354, 189)
        Me.ComboBoxAlignment.Name = "ComboBoxAlignment"
        Me.ComboBoxAlignment.Size = New System.Drawing.Size(92, 21)
        Me.ComboBoxAlignment.TabIndex = 12
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(355, 173)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(68, 13)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "Picture align:"
        '
        'TextChoice8
        '
        Me.TextChoice8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextChoice8.AutoWordSelection = True
        Me.TextChoice8.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextChoice8.ContextMenuDefault = Nothing
        Me.TextChoice8.ContextMenuStripDefault = Nothing
        Me.TextChoice8.ForeColor = System.Drawing.Color.Black
        Me.TextChoice8.Location = New System.Drawing.Point(106, 734)
        Me.TextChoice8.MaxLength = 500
        Me.TextChoice8.Name = "TextChoice8"
        Me.TextChoice8.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextChoice8.ShowCutCopyPasteContextMenu = False
        Me.TextChoice8.ShowCutCopyPasteContextMenuStrip = False
        Me.TextChoice8.Size = New System.Drawing.Size(232, 50)
        Me.TextChoice8.TabIndex = 63
        Me.TextChoice8.Tag = "8"
        Me.TextChoice8.Text = ""
        Me.TextChoice8.UnderlineYOffset = 0
        Me.TextChoice8.UseAccurateBaselineOffsetMethod = False
        Me.TextChoice8.UseUndoCompatibleTextAccess = False
        '
        'TextChoice7
        '
        Me.TextChoice7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextChoice7.AutoWordSelection = True
        Me.TextChoice7.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextChoice7.ContextMenuDefault = Nothing
        Me.TextChoice7.ContextMenuStripDefault = Nothing
        Me.TextChoice7.ForeColor = System.Drawing.Color.Black
        Me.TextChoice7.Location = New System.Drawing.Point(106, 668)
        Me.TextChoice7.MaxLength = 500
        Me.TextChoice7.Name = "TextChoice7"
        Me.TextChoice7.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextChoice7.ShowCutCopyPasteContextMenu = False
        Me.TextChoice7.ShowCutCopyPasteContextMenuStrip = False
        Me.TextChoice7.Size = New System.Drawing.Size(232, 50)
        Me.TextChoice7.TabIndex = 57
        Me.TextChoice7.Tag = "7"
        Me.TextChoice7.Text = ""
        Me.TextChoice7.UnderlineYOffset = 0
        Me.TextChoice7.UseAccurateBaselineOffsetMethod = False
        Me.TextChoice7.UseUndoCompatibleTextAccess = False
        '
        'CheckBoxKeepTogether
        '
        Me.CheckBoxKeepTogether.AutoSize = True
        Me.CheckBoxKeepTogether.BackColor = System.Drawing.Color.Transparent
        Me.CheckBoxKeepTogether.Checked = True
        Me.CheckBoxKeepTogether.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxKeepTogether.Location = New System.Drawing.Point(58, 244)
        Me.CheckBoxKeepTogether.Name = "CheckBoxKeepTogether"
        Me.CheckBoxKeepTogether.Size = New System.Drawing.Size(93, 17)
        Me.CheckBoxKeepTogether.TabIndex = 15
        Me.CheckBoxKeepTogether.Text = "Keep together"
        Me.CheckBoxKeepTogether.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(8, 38)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(39, 13)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "Marks:"
        '
        'TextChoice6
        '
        Me.TextChoice6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextChoice6.AutoWordSelection = True
        Me.TextChoice6.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextChoice6.ContextMenuDefault = Nothing
        Me.TextChoice6.ContextMenuStripDefault = Nothing
        Me.TextChoice6.ForeColor = System.Drawing.Color.Black
        Me.TextChoice6.Location = New System.Drawing.Point(106, 602)
        Me.TextChoice6.MaxLength = 500
        Me.TextChoice6.Name = "TextChoice6"
        Me.TextChoice6.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextChoice6.ShowCutCopyPasteContextMenu = False
        Me.TextChoice6.ShowCutCopyPasteContextMenuStrip = False
        Me.TextChoice6.Size = New System.Drawing.Size(232, 50)
        Me.TextChoice6.TabIndex = 51
        Me.TextChoice6.Tag = "6"
        Me.TextChoice6.Text = ""
        Me.TextChoice6.UnderlineYOffset = 0
        Me.TextChoice6.UseAccurateBaselineOffsetMethod = False
        Me.TextChoice6.UseUndoCompatibleTextAccess = False
        '
        'TextChoice5
        '
        Me.TextChoice5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextChoice5.AutoWordSelection = True
        Me.TextChoice5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextChoice5.ContextMenuDefault = Nothing
        Me.TextChoice5.ContextMenuStripDefault = Nothing
        Me.TextChoice5.ForeColor = System.Drawing.Color.Black
        Me.TextChoice5.Location = New System.Drawing.Point(106, 536)
        Me.TextChoice5.MaxLength = 500
        Me.TextChoice5.Name = "TextChoice5"
        Me.TextChoice5.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextChoice5.ShowCutCopyPasteContextMenu = False
        Me.TextChoice5.ShowCutCopyPasteContextMenuStrip = False
        Me.TextChoice5.Size = New System.Drawing.Size(232, 50)
        Me.TextChoice5.TabIndex = 45
        Me.TextChoice5.Tag = "5"
        Me.TextChoice5.Text = ""
        Me.ToolTip1.SetToolTip(Me.TextChoice5, "hhkjhjk")
        Me.TextChoice5.UnderlineYOffset = 0
        Me.TextChoice5.UseAccurateBaselineOffsetMethod = False
        Me.TextChoice5.UseUndoCompatibleTextAccess = False
        '
        'TextChoice4
        '
        Me.TextChoice4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextChoice4.AutoWordSelection = True
        Me.TextChoice4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextChoice4.ContextMenuDefault = Nothing
        Me.TextChoice4.ContextMenuStripDefault = Nothing
        Me.TextChoice4.ForeColor = System.Drawing.Color.Black
        Me.TextChoice4.Location = New System.Drawing.Point(106, 470)
        Me.TextChoice4.MaxLength = 500
        Me.TextChoice4.Name = "TextChoice4"
        Me.TextChoice4.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextChoice4.ShowCutCopyPasteContextMenu = False
        Me.TextChoice4.ShowCutCopyPasteContextMenuStrip = False
        Me.TextChoice4.Size = New System.Drawing.Size(232, 50)
        Me.TextChoice4.TabIndex = 39
        Me.TextChoice4.Tag = "4"
        Me.TextChoice4.Text = ""
        Me.TextChoice4.UnderlineYOffset = 0
        Me.TextChoice4.UseAccurateBaselineOffsetMethod = False
        Me.TextChoice4.UseUndoCompatibleTextAccess = False
        '
        'TextChoice3
        '
        Me.TextChoice3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextChoice3.AutoWordSelection = True
        Me.TextChoice3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextChoice3.ContextMenuDefault = Nothing
        Me.TextChoice3.ContextMenuStripDefault = Nothing
        Me.TextChoice3.ForeColor = System.Drawing.Color.Black
        Me.TextChoice3.Location = New System.Drawing.Point(106, 404)
        Me.TextChoice3.MaxLength = 500
        Me.TextChoice3.Name = "TextChoice3"
        Me.TextChoice3.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextChoice3.ShowCutCopyPasteContextMenu = False
        Me.TextChoice3.ShowCutCopyPasteContextMenuStrip = False
        Me.TextChoice3.Size = New System.Drawing.Size(232, 50)
        Me.TextChoice3.TabIndex = 33
        Me.TextChoice3.Tag = "3"
        Me.TextChoice3.Text = ""
        Me.TextChoice3.UnderlineYOffset = 0
        Me.TextChoice3.UseAccurateBaselineOffsetMethod = False
        Me.TextChoice3.UseUndoCompatibleTextAccess = False
        '
        'TextChoice2
        '
        Me.TextChoice2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextChoice2.AutoWordSelection = True
        Me.TextChoice2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextChoice2.ContextMenuDefault = Nothing
        Me.TextChoice2.ContextMenuStripDefault = Nothing
        Me.TextChoice2.ForeColor = System.Drawing.Color.Black
        Me.TextChoice2.Location = New System.Drawing.Point(106, 338)
        Me.TextChoice2.MaxLength = 500
        Me.TextChoice2.Name = "TextChoice2"
        Me.TextChoice2.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextChoice2.ShowCutCopyPasteContextMenu = False
        Me.TextChoice2.ShowCutCopyPasteContextMenuStrip = False
        Me.TextChoice2.Size = New System.Drawing.Size(232, 50)
        Me.TextChoice2.TabIndex = 27
        Me.TextChoice2.Tag = "2"
        Me.TextChoice2.Text = ""
        Me.TextChoice2.UnderlineYOffset = 0
        Me.TextChoice2.UseAccurateBaselineOffsetMethod = False
        Me.TextChoice2.UseUndoCompatibleTextAccess = False
        '
        'TextChoice1
        '
        Me.TextChoice1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextChoice1.AutoWordSelection = True
        Me.TextChoice1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextChoice1.ContextMenuDefault = Nothing
        Me.TextChoice1.ContextMenuStripDefault = Nothing
        Me.TextChoice1.ForeColor = System.Drawing.Color.Black
        Me.TextChoice1.Location = New System.Drawing.Point(106, 272)
        Me.TextChoice1.MaxLength = 500
        Me.TextChoice1.Name = "TextChoice1"
        Me.TextChoice1.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextChoice1.ShowCutCopyPasteContextMenu = False
        Me.TextChoice1.ShowCutCopyPasteContextMenuStrip = False
        Me.TextChoice1.Size = New System.Drawing.Size(232, 50)
        Me.TextChoice1.TabIndex = 21
        Me.TextChoice1.Tag = "1"
        Me.TextChoice1.Text = ""
        Me.TextChoice1.UnderlineYOffset = 0
        Me.TextChoice1.UseAccurateBaselineOffsetMethod = False
        Me.TextChoice1.UseUndoCompatibleTextAccess = False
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
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(351, 90)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(43, 13)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Picture:"
        '
        'PictureBoxQuestion
        '
        Me.PictureBoxQuestion.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBoxQuestion.BackColor = System.Drawing.Color.White
        Me.PictureBoxQuestion.Location = New System.Drawing.Point(354, 107)
        Me.PictureBoxQuestion.Name = "PictureBoxQuestion"
        Me.PictureBoxQuestion.Size = New System.Drawing.Size(60, 60)
        Me.PictureBoxQuestion.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxQuestion.TabIndex = 111
        Me.PictureBoxQuestion.TabStop = False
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
        Me.TextQuestion.Size = New System.Drawing.Size(330, 104)
        Me.TextQuestion.TabIndex = 8
        Me.TextQuestion.Tag = "0"
        Me.TextQuestion.Text = ""
        Me.TextQuestion.UnderlineYOffset = 0
        Me.TextQuestion.UseAccurateBaselineOffsetMethod = False
        Me.TextQuestion.UseUndoCompatibleTextAccess = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(7, 89)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(52, 13)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Question:"
        '
        'MySuperTooltip1
        '
        Me.MySuperTooltip1.CheckTooltipPosition = False
        Me.MySuperTooltip1.DelayTooltipHideDuration = 500
        Me.MySuperTooltip1.HoverDelayMultiplier = 1
        Me.MySuperTooltip1.LicenseKey = "YOUR-LICENSE-KEY"
        Me.MySuperTooltip1.PositionBelowControl = False
        '
        'UItemMultipleChoice
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.Controls.Add(Me.Panel1)
        Me.Name = "UItemMultipleChoice"
        Me.Size = New System.Drawing.Size(460, 1310)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.PictureBoxChoice15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxChoice14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxChoice13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxChoice12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxChoice11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxChoice10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxChoice9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxChoice8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxChoice7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxChoice6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxChoice5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxChoice4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxChoice3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxChoice2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxChoice1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxQuestion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
End Namespace
