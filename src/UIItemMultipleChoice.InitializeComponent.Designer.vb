Namespace ZallaLor.ValraVo
Partial Class UIItemMultipleChoice
    Inherits UTextItem

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.CheckBoxKey6 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxKey5 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxKey4 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxKey3 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxKey2 = New System.Windows.Forms.CheckBox()
        Me.ButtonRandomize = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ComboBoxEx15 = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.ComboItem27 = New DevComponents.Editors.ComboItem()
        Me.ComboItem28 = New DevComponents.Editors.ComboItem()
        Me.ComboBoxEx14 = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.ComboItem25 = New DevComponents.Editors.ComboItem()
        Me.ComboItem26 = New DevComponents.Editors.ComboItem()
        Me.ComboBoxEx13 = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.ComboItem23 = New DevComponents.Editors.ComboItem()
        Me.ComboItem24 = New DevComponents.Editors.ComboItem()
        Me.ComboBoxEx12 = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.ComboItem21 = New DevComponents.Editors.ComboItem()
        Me.ComboItem22 = New DevComponents.Editors.ComboItem()
        Me.ComboBoxEx11 = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.ComboItem19 = New DevComponents.Editors.ComboItem()
        Me.ComboItem20 = New DevComponents.Editors.ComboItem()
        Me.ComboBoxEx10 = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.ComboItem17 = New DevComponents.Editors.ComboItem()
        Me.ComboItem18 = New DevComponents.Editors.ComboItem()
        Me.ComboBoxEx9 = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.ComboItem15 = New DevComponents.Editors.ComboItem()
        Me.ComboItem16 = New DevComponents.Editors.ComboItem()
        Me.ComboBoxEx8 = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.ComboItem13 = New DevComponents.Editors.ComboItem()
        Me.ComboItem14 = New DevComponents.Editors.ComboItem()
        Me.ComboBoxEx7 = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.ComboItem11 = New DevComponents.Editors.ComboItem()
        Me.ComboItem12 = New DevComponents.Editors.ComboItem()
        Me.ComboBoxEx6 = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.ComboItem9 = New DevComponents.Editors.ComboItem()
        Me.ComboItem10 = New DevComponents.Editors.ComboItem()
        Me.ComboBoxEx5 = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.ComboItem7 = New DevComponents.Editors.ComboItem()
        Me.ComboItem8 = New DevComponents.Editors.ComboItem()
        Me.ComboBoxEx4 = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.ComboItem5 = New DevComponents.Editors.ComboItem()
        Me.ComboItem6 = New DevComponents.Editors.ComboItem()
        Me.ComboBoxEx3 = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.ComboItem3 = New DevComponents.Editors.ComboItem()
        Me.ComboItem4 = New DevComponents.Editors.ComboItem()
        Me.ComboBoxEx2 = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.ComboItem1 = New DevComponents.Editors.ComboItem()
        Me.ComboItem2 = New DevComponents.Editors.ComboItem()
        Me.ComboBoxEx1 = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.ComboItemOn = New DevComponents.Editors.ComboItem()
        Me.ComboItemOff = New DevComponents.Editors.ComboItem()
        Me.CheckBoxKey1 = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ButtonPictureItem2 = New DevComponents.DotNetBar.ButtonX()
        Me.ButtonPictureItem3 = New DevComponents.DotNetBar.ButtonX()
        Me.ButtonPictureItem4 = New DevComponents.DotNetBar.ButtonX()
        Me.ButtonPictureItem5 = New DevComponents.DotNetBar.ButtonX()
        Me.ButtonPictureItem6 = New DevComponents.DotNetBar.ButtonX()
        Me.ButtonPictureItem7 = New DevComponents.DotNetBar.ButtonX()
        Me.ButtonPictureItem8 = New DevComponents.DotNetBar.ButtonX()
        Me.ButtonPictureItem9 = New DevComponents.DotNetBar.ButtonX()
        Me.ButtonPictureItem10 = New DevComponents.DotNetBar.ButtonX()
        Me.ButtonPictureItem11 = New DevComponents.DotNetBar.ButtonX()
        Me.ButtonPictureItem12 = New DevComponents.DotNetBar.ButtonX()
        Me.ButtonPictureItem13 = New DevComponents.DotNetBar.ButtonX()
        Me.ButtonPictureItem14 = New DevComponents.DotNetBar.ButtonX()
        Me.ButtonPictureItem15 = New DevComponents.DotNetBar.ButtonX()
        Me.ButtonPictureItem1 = New DevComponents.DotNetBar.ButtonX()
        Me.ButtonPictureQuestion = New DevComponents.DotNetBar.ButtonX()
        Me.PictureBoxChoice15 = New System.Windows.Forms.PictureBox()
        Me.PictureBoxChoice14 = New System.Windows.Forms.PictureBox()
        Me.PictureBoxChoice13 = New System.Windows.Forms.PictureBox()
        Me.PictureBoxChoice12 = New System.Windows.Forms.PictureBox()
        Me.PictureBoxChoice11 = New System.Windows.Forms.PictureBox()
        Me.PictureBoxChoice10 = New System.Windows.Forms.PictureBox()
        Me.PictureBoxChoice9 = New System.Windows.Forms.PictureBox()
        Me.PictureBoxChoice8 = New System.Windows.Forms.PictureBox()
        Me.PictureBoxChoice7 = New System.Windows.Forms.PictureBox()
        Me.PictureBoxChoice6 = New System.Windows.Forms.PictureBox()
        Me.PictureBoxChoice5 = New System.Windows.Forms.PictureBox()
        Me.PictureBoxChoice4 = New System.Windows.Forms.PictureBox()
        Me.PictureBoxChoice3 = New System.Windows.Forms.PictureBox()
        Me.PictureBoxChoice2 = New System.Windows.Forms.PictureBox()
        Me.PictureBoxChoice1 = New System.Windows.Forms.PictureBox()
        Me.TextLevel = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        Me.LabelLevel = New System.Windows.Forms.Label()
        Me.TextCategory = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        Me.LabelCategory = New System.Windows.Forms.Label()
        Me.ComboBoxAlignment = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextChoice15 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        Me.TextChoice14 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        Me.TextChoice13 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        Me.CheckBoxKey15 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxKey14 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxKey13 = New System.Windows.Forms.CheckBox()
        Me.TextChoice12 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        Me.TextChoice11 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        Me.TextChoice10 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        Me.TextChoice9 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        Me.TextChoice8 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        Me.TextChoice7 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        Me.CheckBoxKey12 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxKey11 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxKey10 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxKey9 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxKey8 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxKey7 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxKeepTogether = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextChoice6 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        Me.TextChoice5 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        Me.TextChoice4 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        Me.TextChoice3 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        Me.TextChoice2 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        Me.TextChoice1 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        Me.TextMarks = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.PictureBoxQuestion = New System.Windows.Forms.PictureBox()
        Me.TextQuestion = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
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
        'CheckBoxKey6
        '
        Me.CheckBoxKey6.AutoSize = True
        Me.CheckBoxKey6.Location = New System.Drawing.Point(69, 566)
        Me.CheckBoxKey6.Name = "CheckBoxKey6"
        Me.CheckBoxKey6.Size = New System.Drawing.Size(32, 17)
        Me.CheckBoxKey6.TabIndex = 36
        Me.CheckBoxKey6.Text = "f."
        '
        'CheckBoxKey5
        '
        Me.CheckBoxKey5.AutoSize = True
        Me.CheckBoxKey5.Location = New System.Drawing.Point(69, 500)
        Me.CheckBoxKey5.Name = "CheckBoxKey5"
        Me.CheckBoxKey5.Size = New System.Drawing.Size(35, 17)
        Me.CheckBoxKey5.TabIndex = 32
        Me.CheckBoxKey5.Text = "e."
        '
        'CheckBoxKey4
        '
        Me.CheckBoxKey4.AutoSize = True
        Me.CheckBoxKey4.Location = New System.Drawing.Point(69, 434)
        Me.CheckBoxKey4.Name = "CheckBoxKey4"
        Me.CheckBoxKey4.Size = New System.Drawing.Size(35, 17)
        Me.CheckBoxKey4.TabIndex = 28
        Me.CheckBoxKey4.Text = "d."
        '
        'CheckBoxKey3
        '
        Me.CheckBoxKey3.AutoSize = True
        Me.CheckBoxKey3.Location = New System.Drawing.Point(69, 368)
        Me.CheckBoxKey3.Name = "CheckBoxKey3"
        Me.CheckBoxKey3.Size = New System.Drawing.Size(35, 17)
        Me.CheckBoxKey3.TabIndex = 24
        Me.CheckBoxKey3.Text = "c."
        '
        'CheckBoxKey2
        '
        Me.CheckBoxKey2.AutoSize = True
        Me.CheckBoxKey2.Location = New System.Drawing.Point(69, 302)
        Me.CheckBoxKey2.Name = "CheckBoxKey2"
        Me.CheckBoxKey2.Size = New System.Drawing.Size(35, 17)
        Me.CheckBoxKey2.TabIndex = 20
        Me.CheckBoxKey2.Text = "b."
        '
        'ButtonRandomize
        '
        Me.ButtonRandomize.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.ButtonRandomize.ImageIndex = 6
        Me.ButtonRandomize.Location = New System.Drawing.Point(275, 196)
        Me.ButtonRandomize.Name = "ButtonRandomize"
        Me.ButtonRandomize.Size = New System.Drawing.Size(77, 23)
        Me.ButtonRandomize.TabIndex = 14
        Me.ButtonRandomize.Text = "&Randomize"
        Me.ButtonRandomize.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.AutoScrollMargin = New System.Drawing.Size(10, 10)
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(191, 205, 219)
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel1.Controls.Add(Me.ComboBoxEx15)
        Me.Panel1.Controls.Add(Me.ComboBoxEx14)
        Me.Panel1.Controls.Add(Me.ComboBoxEx13)
        Me.Panel1.Controls.Add(Me.ComboBoxEx12)
        Me.Panel1.Controls.Add(Me.ComboBoxEx11)
        Me.Panel1.Controls.Add(Me.ComboBoxEx10)
        Me.Panel1.Controls.Add(Me.ComboBoxEx9)
        Me.Panel1.Controls.Add(Me.ComboBoxEx8)
        Me.Panel1.Controls.Add(Me.ComboBoxEx7)
        Me.Panel1.Controls.Add(Me.ComboBoxEx6)
        Me.Panel1.Controls.Add(Me.ComboBoxEx5)
        Me.Panel1.Controls.Add(Me.ComboBoxEx4)
        Me.Panel1.Controls.Add(Me.ComboBoxEx3)
        Me.Panel1.Controls.Add(Me.ComboBoxEx2)
        Me.Panel1.Controls.Add(Me.ComboBoxEx1)
        Me.Panel1.Controls.Add(Me.CheckBoxKey1)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.ButtonPictureItem2)
        Me.Panel1.Controls.Add(Me.ButtonPictureItem3)
        Me.Panel1.Controls.Add(Me.ButtonPictureItem4)
        Me.Panel1.Controls.Add(Me.ButtonPictureItem5)
        Me.Panel1.Controls.Add(Me.ButtonPictureItem6)
        Me.Panel1.Controls.Add(Me.ButtonPictureItem7)
        Me.Panel1.Controls.Add(Me.ButtonPictureItem8)
        Me.Panel1.Controls.Add(Me.ButtonPictureItem9)
        Me.Panel1.Controls.Add(Me.ButtonPictureItem10)
        Me.Panel1.Controls.Add(Me.ButtonPictureItem11)
        Me.Panel1.Controls.Add(Me.ButtonPictureItem12)
        Me.Panel1.Controls.Add(Me.ButtonPictureItem13)
        Me.Panel1.Controls.Add(Me.ButtonPictureItem14)
        Me.Panel1.Controls.Add(Me.ButtonPictureItem15)
        Me.Panel1.Controls.Add(Me.ButtonPictureItem1)
        Me.Panel1.Controls.Add(Me.ButtonPictureQuestion)
        Me.Panel1.Controls.Add(Me.PictureBoxChoice15)
        Me.Panel1.Controls.Add(Me.PictureBoxChoice14)
        Me.Panel1.Controls.Add(Me.PictureBoxChoice13)
        Me.Panel1.Controls.Add(Me.PictureBoxChoice12)
        Me.Panel1.Controls.Add(Me.PictureBoxChoice11)
        Me.Panel1.Controls.Add(Me.PictureBoxChoice10)
        Me.Panel1.Controls.Add(Me.PictureBoxChoice9)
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
        Me.Panel1.Controls.Add(Me.TextChoice15)
        Me.Panel1.Controls.Add(Me.TextChoice14)
        Me.Panel1.Controls.Add(Me.TextChoice13)
        Me.Panel1.Controls.Add(Me.CheckBoxKey15)
        Me.Panel1.Controls.Add(Me.CheckBoxKey14)
        Me.Panel1.Controls.Add(Me.CheckBoxKey13)
        Me.Panel1.Controls.Add(Me.TextChoice12)
        Me.Panel1.Controls.Add(Me.TextChoice11)
        Me.Panel1.Controls.Add(Me.TextChoice10)
        Me.Panel1.Controls.Add(Me.TextChoice9)
        Me.Panel1.Controls.Add(Me.TextChoice8)
        Me.Panel1.Controls.Add(Me.TextChoice7)
        Me.Panel1.Controls.Add(Me.CheckBoxKey12)
        Me.Panel1.Controls.Add(Me.CheckBoxKey11)
        Me.Panel1.Controls.Add(Me.CheckBoxKey10)
        Me.Panel1.Controls.Add(Me.CheckBoxKey9)
        Me.Panel1.Controls.Add(Me.CheckBoxKey8)
        Me.Panel1.Controls.Add(Me.CheckBoxKey7)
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
        Me.Panel1.Controls.Add(Me.CheckBoxKey6)
        Me.Panel1.Controls.Add(Me.PictureBoxQuestion)
        Me.Panel1.Controls.Add(Me.CheckBoxKey5)
        Me.Panel1.Controls.Add(Me.TextQuestion)
        Me.Panel1.Controls.Add(Me.CheckBoxKey4)
        Me.Panel1.Controls.Add(Me.ButtonRandomize)
        Me.Panel1.Controls.Add(Me.CheckBoxKey3)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.CheckBoxKey2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(460, 1250)
        Me.Panel1.TabIndex = 0
        '
        'ComboBoxEx15
        '
        Me.ComboBoxEx15.DisplayMember = "Text"
        Me.ComboBoxEx15.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ComboBoxEx15.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxEx15.FormattingEnabled = True
        Me.ComboBoxEx15.ItemHeight = 14
        Me.ComboBoxEx15.Items.AddRange(New Object() {Me.ComboItem27, Me.ComboItem28})
        Me.ComboBoxEx15.Location = New System.Drawing.Point(11, 1158)
        Me.ComboBoxEx15.Name = "ComboBoxEx15"
        Me.ComboBoxEx15.Size = New System.Drawing.Size(43, 20)
        Me.ComboBoxEx15.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ComboBoxEx15.TabIndex = 71
        '
        'ComboItem27
        '
        Me.ComboItem27.Text = "On"
        '
        'ComboItem28
        '
        Me.ComboItem28.Text = "Off"
        '
        'ComboBoxEx14
        '
        Me.ComboBoxEx14.DisplayMember = "Text"
        Me.ComboBoxEx14.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ComboBoxEx14.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxEx14.FormattingEnabled = True
        Me.ComboBoxEx14.ItemHeight = 14
        Me.ComboBoxEx14.Items.AddRange(New Object() {Me.ComboItem25, Me.ComboItem26})
        Me.ComboBoxEx14.Location = New System.Drawing.Point(10, 1092)
        Me.ComboBoxEx14.Name = "ComboBoxEx14"
        Me.ComboBoxEx14.Size = New System.Drawing.Size(43, 20)
        Me.ComboBoxEx14.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ComboBoxEx14.TabIndex = 67
        '
        'ComboItem25
        '
        Me.ComboItem25.Text = "On"
        '
        'ComboItem26
        '
        Me.ComboItem26.Text = "Off"
        '
        'ComboBoxEx13
        '
        Me.ComboBoxEx13.DisplayMember = "Text"
        Me.ComboBoxEx13.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ComboBoxEx13.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxEx13.FormattingEnabled = True
        Me.ComboBoxEx13.ItemHeight = 14
        Me.ComboBoxEx13.Items.AddRange(New Object() {Me.ComboItem23, Me.ComboItem24})
        Me.ComboBoxEx13.Location = New System.Drawing.Point(11, 1026)
        Me.ComboBoxEx13.Name = "ComboBoxEx13"
        Me.ComboBoxEx13.Size = New System.Drawing.Size(43, 20)
        Me.ComboBoxEx13.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ComboBoxEx13.TabIndex = 63
        '
        'ComboItem23
        '
        Me.ComboItem23.Text = "On"
        '
        'ComboItem24
        '
        Me.ComboItem24.Text = "Off"
        '
        'ComboBoxEx12
        '
        Me.ComboBoxEx12.DisplayMember = "Text"
        Me.ComboBoxEx12.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ComboBoxEx12.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxEx12.FormattingEnabled = True
        Me.ComboBoxEx12.ItemHeight = 14
        Me.ComboBoxEx12.Items.AddRange(New Object() {Me.ComboItem21, Me.ComboItem22})
        Me.ComboBoxEx12.Location = New System.Drawing.Point(11, 960)
        Me.ComboBoxEx12.Name = "ComboBoxEx12"
        Me.ComboBoxEx12.Size = New System.Drawing.Size(43, 20)
        Me.ComboBoxEx12.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ComboBoxEx12.TabIndex = 59
        '
        'ComboItem21
        '
        Me.ComboItem21.Text = "On"
        '
        'ComboItem22
        '
        Me.ComboItem22.Text = "Off"
        '
        'ComboBoxEx11
        '
        Me.ComboBoxEx11.DisplayMember = "Text"
        Me.ComboBoxEx11.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ComboBoxEx11.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxEx11.FormattingEnabled = True
        Me.ComboBoxEx11.ItemHeight = 14
        Me.ComboBoxEx11.Items.AddRange(New Object() {Me.ComboItem19, Me.ComboItem20})
        Me.ComboBoxEx11.Location = New System.Drawing.Point(10, 894)
        Me.ComboBoxEx11.Name = "ComboBoxEx11"
        Me.ComboBoxEx11.Size = New System.Drawing.Size(43, 20)
        Me.ComboBoxEx11.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ComboBoxEx11.TabIndex = 55
        '
        'ComboItem19
        '
        Me.ComboItem19.Text = "On"
        '
        'ComboItem20
        '
        Me.ComboItem20.Text = "Off"
        '
        'ComboBoxEx10
        '
        Me.ComboBoxEx10.DisplayMember = "Text"
        Me.ComboBoxEx10.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ComboBoxEx10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxEx10.FormattingEnabled = True
        Me.ComboBoxEx10.ItemHeight = 14
        Me.ComboBoxEx10.Items.AddRange(New Object() {Me.ComboItem17, Me.ComboItem18})
        Me.ComboBoxEx10.Location = New System.Drawing.Point(11, 828)
        Me.ComboBoxEx10.Name = "ComboBoxEx10"
        Me.ComboBoxEx10.Size = New System.Drawing.Size(43, 20)
        Me.ComboBoxEx10.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ComboBoxEx10.TabIndex = 51
        '
        'ComboItem17
        '
        Me.ComboItem17.Text = "On"
        '
        'ComboItem18
        '
        Me.ComboItem18.Text = "Off"
        '
        'ComboBoxEx9
        '
        Me.ComboBoxEx9.DisplayMember = "Text"
        Me.ComboBoxEx9.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ComboBoxEx9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxEx9.FormattingEnabled = True
        Me.ComboBoxEx9.ItemHeight = 14
        Me.ComboBoxEx9.Items.AddRange(New Object() {Me.ComboItem15, Me.ComboItem16})
        Me.ComboBoxEx9.Location = New System.Drawing.Point(11, 762)
        Me.ComboBoxEx9.Name = "ComboBoxEx9"
        Me.ComboBoxEx9.Size = New System.Drawing.Size(43, 20)
        Me.ComboBoxEx9.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ComboBoxEx9.TabIndex = 47
        '
        'ComboItem15
        '
        Me.ComboItem15.Text = "On"
        '
        'ComboItem16
        '
        Me.ComboItem16.Text = "Off"
        '
        'ComboBoxEx8
        '
        Me.ComboBoxEx8.DisplayMember = "Text"
        Me.ComboBoxEx8.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ComboBoxEx8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxEx8.FormattingEnabled = True
        Me.ComboBoxEx8.ItemHeight = 14
        Me.ComboBoxEx8.Items.AddRange(New Object() {Me.ComboItem13, Me.ComboItem14})
        Me.ComboBoxEx8.Location = New System.Drawing.Point(10, 696)
        Me.ComboBoxEx8.Name = "ComboBoxEx8"
        Me.ComboBoxEx8.Size = New System.Drawing.Size(43, 20)
        Me.ComboBoxEx8.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ComboBoxEx8.TabIndex = 43
        '
        'ComboItem13
        '
        Me.ComboItem13.Text = "On"
        '
        'ComboItem14
        '
        Me.ComboItem14.Text = "Off"
        '
        'ComboBoxEx7
        '
        Me.ComboBoxEx7.DisplayMember = "Text"
        Me.ComboBoxEx7.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ComboBoxEx7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxEx7.FormattingEnabled = True
        Me.ComboBoxEx7.ItemHeight = 14
        Me.ComboBoxEx7.Items.AddRange(New Object() {Me.ComboItem11, Me.ComboItem12})
        Me.ComboBoxEx7.Location = New System.Drawing.Point(11, 630)
        Me.ComboBoxEx7.Name = "ComboBoxEx7"
        Me.ComboBoxEx7.Size = New System.Drawing.Size(43, 20)
        Me.ComboBoxEx7.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ComboBoxEx7.TabIndex = 39
        '
        'ComboItem11
        '
        Me.ComboItem11.Text = "On"
        '
        'ComboItem12
        '
        Me.ComboItem12.Text = "Off"
        '
        'ComboBoxEx6
        '
        Me.ComboBoxEx6.DisplayMember = "Text"
        Me.ComboBoxEx6.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ComboBoxEx6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxEx6.FormattingEnabled = True
        Me.ComboBoxEx6.ItemHeight = 14
        Me.ComboBoxEx6.Items.AddRange(New Object() {Me.ComboItem9, Me.ComboItem10})
        Me.ComboBoxEx6.Location = New System.Drawing.Point(10, 564)
        Me.ComboBoxEx6.Name = "ComboBoxEx6"
        Me.ComboBoxEx6.Size = New System.Drawing.Size(43, 20)
        Me.ComboBoxEx6.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ComboBoxEx6.TabIndex = 35
        '
        'ComboItem9
        '
        Me.ComboItem9.Text = "On"
        '
        'ComboItem10
        '
        Me.ComboItem10.Text = "Off"
        '
        'ComboBoxEx5
        '
        Me.ComboBoxEx5.DisplayMember = "Text"
        Me.ComboBoxEx5.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ComboBoxEx5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxEx5.FormattingEnabled = True
        Me.ComboBoxEx5.ItemHeight = 14
        Me.ComboBoxEx5.Items.AddRange(New Object() {Me.ComboItem7, Me.ComboItem8})
        Me.ComboBoxEx5.Location = New System.Drawing.Point(10, 498)
        Me.ComboBoxEx5.Name = "ComboBoxEx5"
        Me.ComboBoxEx5.Size = New System.Drawing.Size(43, 20)
        Me.ComboBoxEx5.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ComboBoxEx5.TabIndex = 31
        '
        'ComboItem7
        '
        Me.ComboItem7.Text = "On"
        '
        'ComboItem8
        '
        Me.ComboItem8.Text = "Off"
        '
        'ComboBoxEx4
        '
        Me.ComboBoxEx4.DisplayMember = "Text"
        Me.ComboBoxEx4.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ComboBoxEx4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxEx4.FormattingEnabled = True
        Me.ComboBoxEx4.ItemHeight = 14
        Me.ComboBoxEx4.Items.AddRange(New Object() {Me.ComboItem5, Me.ComboItem6})
        Me.ComboBoxEx4.Location = New System.Drawing.Point(10, 432)
        Me.ComboBoxEx4.Name = "ComboBoxEx4"
        Me.ComboBoxEx4.Size = New System.Drawing.Size(43, 20)
        Me.ComboBoxEx4.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ComboBoxEx4.TabIndex = 27
        '
        'ComboItem5
        '
        Me.ComboItem5.Text = "On"
        '
        'ComboItem6
        '
        Me.ComboItem6.Text = "Off"
        '
        'ComboBoxEx3
        '
        Me.ComboBoxEx3.DisplayMember = "Text"
        Me.ComboBoxEx3.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ComboBoxEx3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxEx3.FormattingEnabled = True
        Me.ComboBoxEx3.ItemHeight = 14
        Me.ComboBoxEx3.Items.AddRange(New Object() {Me.ComboItem3, Me.ComboItem4})
        Me.ComboBoxEx3.Location = New System.Drawing.Point(11, 366)
        Me.ComboBoxEx3.Name = "ComboBoxEx3"
        Me.ComboBoxEx3.Size = New System.Drawing.Size(43, 20)
        Me.ComboBoxEx3.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ComboBoxEx3.TabIndex = 23
        '
        'ComboItem3
        '
        Me.ComboItem3.Text = "On"
        '
        'ComboItem4
        '
        Me.ComboItem4.Text = "Off"
        '
        'ComboBoxEx2
        '
        Me.ComboBoxEx2.DisplayMember = "Text"
        Me.ComboBoxEx2.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ComboBoxEx2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxEx2.FormattingEnabled = True
        Me.ComboBoxEx2.ItemHeight = 14
        Me.ComboBoxEx2.Items.AddRange(New Object() {Me.ComboItem1, Me.ComboItem2})
        Me.ComboBoxEx2.Location = New System.Drawing.Point(10, 300)
        Me.ComboBoxEx2.Name = "ComboBoxEx2"
        Me.ComboBoxEx2.Size = New System.Drawing.Size(43, 20)
        Me.ComboBoxEx2.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ComboBoxEx2.TabIndex = 19
        '
        'ComboItem1
        '
        Me.ComboItem1.Text = "On"
        '
        'ComboItem2
        '
        Me.ComboItem2.Text = "Off"
        '
        'ComboBoxEx1
        '
        Me.ComboBoxEx1.DisplayMember = "Text"
        Me.ComboBoxEx1.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ComboBoxEx1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxEx1.FormattingEnabled = True
        Me.ComboBoxEx1.ItemHeight = 14
        Me.ComboBoxEx1.Items.AddRange(New Object() {Me.ComboItemOn, Me.ComboItemOff})
        Me.ComboBoxEx1.Location = New System.Drawing.Point(10, 234)
        Me.ComboBoxEx1.Name = "ComboBoxEx1"
        Me.ComboBoxEx1.Size = New System.Drawing.Size(43, 20)
        Me.ComboBoxEx1.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ComboBoxEx1.TabIndex = 15
        '
        'ComboItemOn
        '
        Me.ComboItemOn.Text = "On"
        '
        'ComboItemOff
        '
        Me.ComboItemOff.Text = "Off"
        '
        'CheckBoxKey1
        '
        Me.CheckBoxKey1.AutoSize = True
        Me.CheckBoxKey1.Location = New System.Drawing.Point(69, 236)
        Me.CheckBoxKey1.Name = "CheckBoxKey1"
        Me.CheckBoxKey1.Size = New System.Drawing.Size(35, 17)
        Me.CheckBoxKey1.TabIndex = 16
        Me.CheckBoxKey1.Text = "a."
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(7, 201)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(45, 13)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "Answer:"
        '
        'ButtonPictureItem2
        '
        Me.ButtonPictureItem2.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonPictureItem2.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.ButtonPictureItem2.ColorTable = CType(2, DevComponents.DotNetBar.eButtonColor)
        Me.ButtonPictureItem2.Image = Global.My.Resources.Resources.Image16
        Me.ButtonPictureItem2.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonPictureItem2.Location = New System.Drawing.Point(424, 336)
        Me.ButtonPictureItem2.Name = "ButtonPictureItem2"
        Me.ButtonPictureItem2.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(2)
        Me.ButtonPictureItem2.Size = New System.Drawing.Size(24, 24)
        Me.ButtonPictureItem2.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ButtonPictureItem2.TabIndex = 22
        Me.ButtonPictureItem2.Tag = "1"
        '
        'ButtonPictureItem3
        '
        Me.ButtonPictureItem3.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonPictureItem3.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.ButtonPictureItem3.ColorTable = CType(2, DevComponents.DotNetBar.eButtonColor)
        Me.ButtonPictureItem3.Image = Global.My.Resources.Resources.Image16
        Me.ButtonPictureItem3.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonPictureItem3.Location = New System.Drawing.Point(424, 402)
        Me.ButtonPictureItem3.Name = "ButtonPictureItem3"
        Me.ButtonPictureItem3.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(2)
        Me.ButtonPictureItem3.Size = New System.Drawing.Size(24, 24)
        Me.ButtonPictureItem3.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ButtonPictureItem3.TabIndex = 26
        Me.ButtonPictureItem3.Tag = "2"
        '
        'ButtonPictureItem4
        '
        Me.ButtonPictureItem4.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonPictureItem4.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.ButtonPictureItem4.ColorTable = CType(2, DevComponents.DotNetBar.eButtonColor)
        Me.ButtonPictureItem4.Image = Global.My.Resources.Resources.Image16
        Me.ButtonPictureItem4.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonPictureItem4.Location = New System.Drawing.Point(424, 468)
        Me.ButtonPictureItem4.Name = "ButtonPictureItem4"
        Me.ButtonPictureItem4.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(2)
        Me.ButtonPictureItem4.Size = New System.Drawing.Size(24, 24)
        Me.ButtonPictureItem4.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ButtonPictureItem4.TabIndex = 30
        Me.ButtonPictureItem4.Tag = "3"
        '
        'ButtonPictureItem5
        '
        Me.ButtonPictureItem5.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonPictureItem5.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.ButtonPictureItem5.ColorTable = CType(2, DevComponents.DotNetBar.eButtonColor)
        Me.ButtonPictureItem5.Image = Global.My.Resources.Resources.Image16
        Me.ButtonPictureItem5.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonPictureItem5.Location = New System.Drawing.Point(424, 534)
        Me.ButtonPictureItem5.Name = "ButtonPictureItem5"
        Me.ButtonPictureItem5.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(2)
        Me.ButtonPictureItem5.Size = New System.Drawing.Size(24, 24)
        Me.ButtonPictureItem5.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ButtonPictureItem5.TabIndex = 34
        Me.ButtonPictureItem5.Tag = "4"
        '
        'ButtonPictureItem6
        '
        Me.ButtonPictureItem6.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonPictureItem6.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.ButtonPictureItem6.ColorTable = CType(2, DevComponents.DotNetBar.eButtonColor)
        Me.ButtonPictureItem6.Image = Global.My.Resources.Resources.Image16
        Me.ButtonPictureItem6.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonPictureItem6.Location = New System.Drawing.Point(424, 600)
        Me.ButtonPictureItem6.Name = "ButtonPictureItem6"
        Me.ButtonPictureItem6.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(2)
        Me.ButtonPictureItem6.Size = New System.Drawing.Size(24, 24)
        Me.ButtonPictureItem6.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ButtonPictureItem6.TabIndex = 38
        Me.ButtonPictureItem6.Tag = "5"
        '
        'ButtonPictureItem7
        '
        Me.ButtonPictureItem7.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonPictureItem7.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.ButtonPictureItem7.ColorTable = CType(2, DevComponents.DotNetBar.eButtonColor)
        Me.ButtonPictureItem7.Image = Global.My.Resources.Resources.Image16
        Me.ButtonPictureItem7.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonPictureItem7.Location = New System.Drawing.Point(424, 669)
        Me.ButtonPictureItem7.Name = "ButtonPictureItem7"
        Me.ButtonPictureItem7.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(2)
        Me.ButtonPictureItem7.Size = New System.Drawing.Size(24, 24)
        Me.ButtonPictureItem7.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ButtonPictureItem7.TabIndex = 42
        Me.ButtonPictureItem7.Tag = "6"
        '
        'ButtonPictureItem8
        '
        Me.ButtonPictureItem8.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonPictureItem8.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.ButtonPictureItem8.ColorTable = CType(2, DevComponents.DotNetBar.eButtonColor)
        Me.ButtonPictureItem8.Image = Global.My.Resources.Resources.Image16
        Me.ButtonPictureItem8.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonPictureItem8.Location = New System.Drawing.Point(424, 732)
        Me.ButtonPictureItem8.Name = "ButtonPictureItem8"
        Me.ButtonPictureItem8.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(2)
        Me.ButtonPictureItem8.Size = New System.Drawing.Size(24, 24)
        Me.ButtonPictureItem8.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ButtonPictureItem8.TabIndex = 46
        Me.ButtonPictureItem8.Tag = "7"
        '
        'ButtonPictureItem9
        '
        Me.ButtonPictureItem9.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonPictureItem9.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.ButtonPictureItem9.ColorTable = CType(2, DevComponents.DotNetBar.eButtonColor)
        Me.ButtonPictureItem9.Image = Global.My.Resources.Resources.Image16
        Me.ButtonPictureItem9.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonPictureItem9.Location = New System.Drawing.Point(424, 798)
        Me.ButtonPictureItem9.Name = "ButtonPictureItem9"
        Me.ButtonPictureItem9.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(2)
        Me.ButtonPictureItem9.Size = New System.Drawing.Size(24, 24)
        Me.ButtonPictureItem9.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ButtonPictureItem9.TabIndex = 50
        Me.ButtonPictureItem9.Tag = "8"
        '
        'ButtonPictureItem10
        '
        Me.ButtonPictureItem10.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonPictureItem10.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.ButtonPictureItem10.ColorTable = CType(2, DevComponents.DotNetBar.eButtonColor)
        Me.ButtonPictureItem10.Image = Global.My.Resources.Resources.Image16
        Me.ButtonPictureItem10.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonPictureItem10.Location = New System.Drawing.Point(424, 864)
        Me.ButtonPictureItem10.Name = "ButtonPictureItem10"
        Me.ButtonPictureItem10.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(2)
        Me.ButtonPictureItem10.Size = New System.Drawing.Size(24, 24)
        Me.ButtonPictureItem10.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ButtonPictureItem10.TabIndex = 54
        Me.ButtonPictureItem10.Tag = "9"
        '
        'ButtonPictureItem11
        '
        Me.ButtonPictureItem11.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonPictureItem11.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.ButtonPictureItem11.ColorTable = CType(2, DevComponents.DotNetBar.eButtonColor)
        Me.ButtonPictureItem11.Image = Global.My.Resources.Resources.Image16
        Me.ButtonPictureItem11.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonPictureItem11.Location = New System.Drawing.Point(424, 930)
        Me.ButtonPictureItem11.Name = "ButtonPictureItem11"
        Me.ButtonPictureItem11.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(2)
        Me.ButtonPictureItem11.Size = New System.Drawing.Size(24, 24)
        Me.ButtonPictureItem11.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ButtonPictureItem11.TabIndex = 58
        Me.ButtonPictureItem11.Tag = "10"
        '
        'ButtonPictureItem12
        '
        Me.ButtonPictureItem12.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonPictureItem12.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.ButtonPictureItem12.ColorTable = CType(2, DevComponents.DotNetBar.eButtonColor)
        Me.ButtonPictureItem12.Image = Global.My.Resources.Resources.Image16
        Me.ButtonPictureItem12.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonPictureItem12.Location = New System.Drawing.Point(424, 996)
        Me.ButtonPictureItem12.Name = "ButtonPictureItem12"
        Me.ButtonPictureItem12.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(2)
        Me.ButtonPictureItem12.Size = New System.Drawing.Size(24, 24)
        Me.ButtonPictureItem12.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ButtonPictureItem12.TabIndex = 62
        Me.ButtonPictureItem12.Tag = "11"
        '
        'ButtonPictureItem13
        '
        Me.ButtonPictureItem13.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonPictureItem13.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.ButtonPictureItem13.ColorTable = CType(2, DevComponents.DotNetBar.eButtonColor)
        Me.ButtonPictureItem13.Image = Global.My.Resources.Resources.Image16
        Me.ButtonPictureItem13.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonPictureItem13.Location = New System.Drawing.Point(424, 1062)
        Me.ButtonPictureItem13.Name = "ButtonPictureItem13"
        Me.ButtonPictureItem13.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(2)
        Me.ButtonPictureItem13.Size = New System.Drawing.Size(24, 24)
        Me.ButtonPictureItem13.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ButtonPictureItem13.TabIndex = 66
        Me.ButtonPictureItem13.Tag = "12"
        '
        'ButtonPictureItem14
        '
        Me.ButtonPictureItem14.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonPictureItem14.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.ButtonPictureItem14.ColorTable = CType(2, DevComponents.DotNetBar.eButtonColor)
        Me.ButtonPictureItem14.Image = Global.My.Resources.Resources.Image16
        Me.ButtonPictureItem14.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonPictureItem14.Location = New System.Drawing.Point(424, 1128)
        Me.ButtonPictureItem14.Name = "ButtonPictureItem14"
        Me.ButtonPictureItem14.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(2)
        Me.ButtonPictureItem14.Size = New System.Drawing.Size(24, 24)
        Me.ButtonPictureItem14.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ButtonPictureItem14.TabIndex = 70
        Me.ButtonPictureItem14.Tag = "13"
        '
        'ButtonPictureItem15
        '
        Me.ButtonPictureItem15.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonPictureItem15.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.ButtonPictureItem15.ColorTable = CType(2, DevComponents.DotNetBar.eButtonColor)
        Me.ButtonPictureItem15.Image = Global.My.Resources.Resources.Image16
        Me.ButtonPictureItem15.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonPictureItem15.Location = New System.Drawing.Point(424, 1193)
        Me.ButtonPictureItem15.Name = "ButtonPictureItem15"
        Me.ButtonPictureItem15.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(2)
        Me.ButtonPictureItem15.Size = New System.Drawing.Size(24, 24)
        Me.ButtonPictureItem15.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ButtonPictureItem15.TabIndex = 74
        Me.ButtonPictureItem15.Tag = "14"
        '
        'ButtonPictureItem1
        '
        Me.ButtonPictureItem1.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonPictureItem1.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.ButtonPictureItem1.ColorTable = CType(2, DevComponents.DotNetBar.eButtonColor)
        Me.ButtonPictureItem1.Image = Global.My.Resources.Resources.Image16
        Me.ButtonPictureItem1.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonPictureItem1.Location = New System.Drawing.Point(424, 270)
        Me.ButtonPictureItem1.Name = "ButtonPictureItem1"
        Me.ButtonPictureItem1.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(2)
        Me.ButtonPictureItem1.Size = New System.Drawing.Size(24, 24)
        Me.ButtonPictureItem1.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ButtonPictureItem1.TabIndex = 18
        Me.ButtonPictureItem1.Tag = "0"
        '
        'ButtonPictureQuestion
        '
        Me.ButtonPictureQuestion.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonPictureQuestion.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.ButtonPictureQuestion.ColorTable = CType(2, DevComponents.DotNetBar.eButtonColor)
        Me.ButtonPictureQuestion.Image = Global.My.Resources.Resources.Image16
        Me.ButtonPictureQuestion.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonPictureQuestion.Location = New System.Drawing.Point(424, 111)
        Me.ButtonPictureQuestion.Name = "ButtonPictureQuestion"
        Me.ButtonPictureQuestion.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(2)
        Me.ButtonPictureQuestion.Size = New System.Drawing.Size(24, 24)
        Me.ButtonPictureQuestion.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ButtonPictureQuestion.TabIndex = 9
        '
        'PictureBoxChoice15
        '
        Me.PictureBoxChoice15.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.PictureBoxChoice15.BackColor = System.Drawing.Color.White
        Me.PictureBoxChoice15.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBoxChoice15.Location = New System.Drawing.Point(358, 1158)
        Me.PictureBoxChoice15.Name = "PictureBoxChoice15"
        Me.PictureBoxChoice15.Size = New System.Drawing.Size(60, 60)
        Me.PictureBoxChoice15.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxChoice15.TabIndex = 209
        Me.PictureBoxChoice15.TabStop = False
        Me.PictureBoxChoice15.Tag = "14"
        '
        'PictureBoxChoice14
        '
        Me.PictureBoxChoice14.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.PictureBoxChoice14.BackColor = System.Drawing.Color.White
        Me.PictureBoxChoice14.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBoxChoice14.Location = New System.Drawing.Point(358, 1092)
        Me.PictureBoxChoice14.Name = "PictureBoxChoice14"
        Me.PictureBoxChoice14.Size = New System.Drawing.Size(60, 60)
        Me.PictureBoxChoice14.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxChoice14.TabIndex = 208
        Me.PictureBoxChoice14.TabStop = False
        Me.PictureBoxChoice14.Tag = "13"
        '
        'PictureBoxChoice13
        '
        Me.PictureBoxChoice13.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.PictureBoxChoice13.BackColor = System.Drawing.Color.White
        Me.PictureBoxChoice13.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBoxChoice13.Location = New System.Drawing.Point(358, 1026)
        Me.PictureBoxChoice13.Name = "PictureBoxChoice13"
        Me.PictureBoxChoice13.Size = New System.Drawing.Size(60, 60)
        Me.PictureBoxChoice13.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxChoice13.TabIndex = 207
        Me.PictureBoxChoice13.TabStop = False
        Me.PictureBoxChoice13.Tag = "12"
        '
        'PictureBoxChoice12
        '
        Me.PictureBoxChoice12.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.PictureBoxChoice12.BackColor = System.Drawing.Color.White
        Me.PictureBoxChoice12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBoxChoice12.Location = New System.Drawing.Point(358, 960)
        Me.PictureBoxChoice12.Name = "PictureBoxChoice12"
        Me.PictureBoxChoice12.Size = New System.Drawing.Size(60, 60)
        Me.PictureBoxChoice12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxChoice12.TabIndex = 206
        Me.PictureBoxChoice12.TabStop = False
        Me.PictureBoxChoice12.Tag = "11"
        '
        'PictureBoxChoice11
        '
        Me.PictureBoxChoice11.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.PictureBoxChoice11.BackColor = System.Drawing.Color.White
        Me.PictureBoxChoice11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBoxChoice11.Location = New System.Drawing.Point(358, 894)
        Me.PictureBoxChoice11.Name = "PictureBoxChoice11"
        Me.PictureBoxChoice11.Size = New System.Drawing.Size(60, 60)
        Me.PictureBoxChoice11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxChoice11.TabIndex = 205
        Me.PictureBoxChoice11.TabStop = False
        Me.PictureBoxChoice11.Tag = "10"
        '
        'PictureBoxChoice10
        '
        Me.PictureBoxChoice10.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.PictureBoxChoice10.BackColor = System.Drawing.Color.White
        Me.PictureBoxChoice10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBoxChoice10.Location = New System.Drawing.Point(358, 828)
        Me.PictureBoxChoice10.Name = "PictureBoxChoice10"
        Me.PictureBoxChoice10.Size = New System.Drawing.Size(60, 60)
        Me.PictureBoxChoice10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxChoice10.TabIndex = 204
        Me.PictureBoxChoice10.TabStop = False
        Me.PictureBoxChoice10.Tag = "9"
        '
        'PictureBoxChoice9
        '
        Me.PictureBoxChoice9.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.PictureBoxChoice9.BackColor = System.Drawing.Color.White
        Me.PictureBoxChoice9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBoxChoice9.Location = New System.Drawing.Point(358, 762)
        Me.PictureBoxChoice9.Name = "PictureBoxChoice9"
        Me.PictureBoxChoice9.Size = New System.Drawing.Size(60, 60)
        Me.PictureBoxChoice9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxChoice9.TabIndex = 203
        Me.PictureBoxChoice9.TabStop = False
        Me.PictureBoxChoice9.Tag = "8"
        '
        'PictureBoxChoice8
        '
        Me.PictureBoxChoice8.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.PictureBoxChoice8.BackColor = System.Drawing.Color.White
        Me.PictureBoxChoice8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBoxChoice8.Location = New System.Drawing.Point(358, 696)
        Me.PictureBoxChoice8.Name = "PictureBoxChoice8"
        Me.PictureBoxChoice8.Size = New System.Drawing.Size(60, 60)
        Me.PictureBoxChoice8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxChoice8.TabIndex = 202
        Me.PictureBoxChoice8.TabStop = False
        Me.PictureBoxChoice8.Tag = "7"
        '
        'PictureBoxChoice7
        '
        Me.PictureBoxChoice7.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.PictureBoxChoice7.BackColor = System.Drawing.Color.White
        Me.PictureBoxChoice7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBoxChoice7.Location = New System.Drawing.Point(358, 630)
        Me.PictureBoxChoice7.Name = "PictureBoxChoice7"
        Me.PictureBoxChoice7.Size = New System.Drawing.Size(60, 60)
        Me.PictureBoxChoice7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxChoice7.TabIndex = 201
        Me.PictureBoxChoice7.TabStop = False
        Me.PictureBoxChoice7.Tag = "6"
        '
        'PictureBoxChoice6
        '
        Me.PictureBoxChoice6.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.PictureBoxChoice6.BackColor = System.Drawing.Color.White
        Me.PictureBoxChoice6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBoxChoice6.Location = New System.Drawing.Point(358, 564)
        Me.PictureBoxChoice6.Name = "PictureBoxChoice6"
        Me.PictureBoxChoice6.Size = New System.Drawing.Size(60, 60)
        Me.PictureBoxChoice6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxChoice6.TabIndex = 200
        Me.PictureBoxChoice6.TabStop = False
        Me.PictureBoxChoice6.Tag = "5"
        '
        'PictureBoxChoice5
        '
        Me.PictureBoxChoice5.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.PictureBoxChoice5.BackColor = System.Drawing.Color.White
        Me.PictureBoxChoice5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBoxChoice5.Location = New System.Drawing.Point(358, 498)
        Me.PictureBoxChoice5.Name = "PictureBoxChoice5"
        Me.PictureBoxChoice5.Size = New System.Drawing.Size(60, 60)
        Me.PictureBoxChoice5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxChoice5.TabIndex = 199
        Me.PictureBoxChoice5.TabStop = False
        Me.PictureBoxChoice5.Tag = "4"
        '
        'PictureBoxChoice4
        '
        Me.PictureBoxChoice4.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.PictureBoxChoice4.BackColor = System.Drawing.Color.White
        Me.PictureBoxChoice4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBoxChoice4.Location = New System.Drawing.Point(358, 432)
        Me.PictureBoxChoice4.Name = "PictureBoxChoice4"
        Me.PictureBoxChoice4.Size = New System.Drawing.Size(60, 60)
        Me.PictureBoxChoice4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxChoice4.TabIndex = 198
        Me.PictureBoxChoice4.TabStop = False
        Me.PictureBoxChoice4.Tag = "3"
        '
        'PictureBoxChoice3
        '
        Me.PictureBoxChoice3.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.PictureBoxChoice3.BackColor = System.Drawing.Color.White
        Me.PictureBoxChoice3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBoxChoice3.Location = New System.Drawing.Point(358, 366)
        Me.PictureBoxChoice3.Name = "PictureBoxChoice3"
        Me.PictureBoxChoice3.Size = New System.Drawing.Size(60, 60)
        Me.PictureBoxChoice3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxChoice3.TabIndex = 197
        Me.PictureBoxChoice3.TabStop = False
        Me.PictureBoxChoice3.Tag = "2"
        '
        'PictureBoxChoice2
        '
        Me.PictureBoxChoice2.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.PictureBoxChoice2.BackColor = System.Drawing.Color.White
        Me.PictureBoxChoice2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBoxChoice2.Location = New System.Drawing.Point(358, 300)
        Me.PictureBoxChoice2.Name = "PictureBoxChoice2"
        Me.PictureBoxChoice2.Size = New System.Drawing.Size(60, 60)
        Me.PictureBoxChoice2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxChoice2.TabIndex = 196
        Me.PictureBoxChoice2.TabStop = False
        Me.PictureBoxChoice2.Tag = "1"
        '
        'PictureBoxChoice1
        '
        Me.PictureBoxChoice1.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.PictureBoxChoice1.BackColor = System.Drawing.Color.White
        Me.PictureBoxChoice1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBoxChoice1.Location = New System.Drawing.Point(358, 234)
        Me.PictureBoxChoice1.Name = "PictureBoxChoice1"
        Me.PictureBoxChoice1.Size = New System.Drawing.Size(60, 60)
        Me.PictureBoxChoice1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxChoice1.TabIndex = 195
        Me.PictureBoxChoice1.TabStop = False
        Me.PictureBoxChoice1.Tag = "0"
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
        Me.LabelLevel.BackColor = System.Drawing.Color.Transparent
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
        Me.LabelCategory.BackColor = System.Drawing.Color.Transparent
        Me.LabelCategory.Location = New System.Drawing.Point(219, 6)
        Me.LabelCategory.Name = "LabelCategory"
        Me.LabelCategory.Size = New System.Drawing.Size(52, 13)
        Me.LabelCategory.TabIndex = 4
        Me.LabelCategory.Text = "Category:"
        '
        'ComboBoxAlignment
        '
        Me.ComboBoxAlignment.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.ComboBoxAlignment.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxAlignment.FormattingEnabled = True
        Me.ComboBoxAlignment.Items.AddRange(New Object() {"Top Left", "Top Center", "Top Right", "Left of Text", "Right of Text", "Bottom Left", "Bottom Center", "Bottom Right"})
        Me.ComboBoxAlignment.Location = New System.Drawing.Point(358, 156)
        Me.ComboBoxAlignment.Name = "ComboBoxAlignment"
        Me.ComboBoxAlignment.Size = New System.Drawing.Size(90, 21)
        Me.ComboBoxAlignment.TabIndex = 11
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(359, 140)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(68, 13)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "Picture align:"
        '
        'TextChoice15
        '
        Me.TextChoice15.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.TextChoice15.AutoWordSelection = True
        Me.TextChoice15.ContextMenuDefault = Nothing
        Me.TextChoice15.ContextMenuStripDefault = Nothing
        Me.TextChoice15.ForeColor = System.Drawing.Color.Black
        Me.TextChoice15.Location = New System.Drawing.Point(106, 1158)
        Me.TextChoice15.MaxLength = 500
        Me.TextChoice15.Name = "TextChoice15"
        Me.TextChoice15.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextChoice15.ShowCutCopyPasteContextMenu = False
        Me.TextChoice15.ShowCutCopyPasteContextMenuStrip = False
        Me.TextChoice15.Size = New System.Drawing.Size(246, 60)
        Me.TextChoice15.TabIndex = 73
        Me.TextChoice15.Tag = "15"
        Me.TextChoice15.Text = ""
        Me.TextChoice15.UnderlineYOffset = 0
        Me.TextChoice15.UseAccurateBaselineOffsetMethod = False
        Me.TextChoice15.UseUndoCompatibleTextAccess = False
        '
        'TextChoice14
        '
        Me.TextChoice14.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.TextChoice14.AutoWordSelection = True
        Me.TextChoice14.ContextMenuDefault = Nothing
        Me.TextChoice14.ContextMenuStripDefault = Nothing
        Me.TextChoice14.ForeColor = System.Drawing.Color.Black
        Me.TextChoice14.Location = New System.Drawing.Point(106, 1092)
        Me.TextChoice14.MaxLength = 500
        Me.TextChoice14.Name = "TextChoice14"
        Me.TextChoice14.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextChoice14.ShowCutCopyPasteContextMenu = False
        Me.TextChoice14.ShowCutCopyPasteContextMenuStrip = False
        Me.TextChoice14.Size = New System.Drawing.Size(246, 60)
        Me.TextChoice14.TabIndex = 69
        Me.TextChoice14.Tag = "14"
        Me.TextChoice14.Text = ""
        Me.TextChoice14.UnderlineYOffset = 0
        Me.TextChoice14.UseAccurateBaselineOffsetMethod = False
        Me.TextChoice14.UseUndoCompatibleTextAccess = False
        '
        'TextChoice13
        '
        Me.TextChoice13.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.TextChoice13.AutoWordSelection = True
        Me.TextChoice13.ContextMenuDefault = Nothing
        Me.TextChoice13.ContextMenuStripDefault = Nothing
        Me.TextChoice13.ForeColor = System.Drawing.Color.Black
        Me.TextChoice13.Location = New System.Drawing.Point(106, 1026)
        Me.TextChoice13.MaxLength = 500
        Me.TextChoice13.Name = "TextChoice13"
        Me.TextChoice13.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextChoice13.ShowCutCopyPasteContextMenu = False
        Me.TextChoice13.ShowCutCopyPasteContextMenuStrip = False
        Me.TextChoice13.Size = New System.Drawing.Size(246, 60)
        Me.TextChoice13.TabIndex = 65
        Me.TextChoice13.Tag = "13"
        Me.TextChoice13.Text = ""
        Me.TextChoice13.UnderlineYOffset = 0
        Me.TextChoice13.UseAccurateBaselineOffsetMethod = False
        Me.TextChoice13.UseUndoCompatibleTextAccess = False
        '
        'CheckBoxKey15
        '
        Me.CheckBoxKey15.AutoSize = True
        Me.CheckBoxKey15.Location = New System.Drawing.Point(69, 1160)
        Me.CheckBoxKey15.Name = "CheckBoxKey15"
        Me.CheckBoxKey15.Size = New System.Drawing.Size(35, 17)
        Me.CheckBoxKey15.TabIndex = 72
        Me.CheckBoxKey15.Text = "o."
        '
        'CheckBoxKey14
        '
        Me.CheckBoxKey14.AutoSize = True
        Me.CheckBoxKey14.Location = New System.Drawing.Point(69, 1094)
        Me.CheckBoxKey14.Name = "CheckBoxKey14"
        Me.CheckBoxKey14.Size = New System.Drawing.Size(35, 17)
        Me.CheckBoxKey14.TabIndex = 68
        Me.CheckBoxKey14.Text = "n."
        '
        'CheckBoxKey13
        '
        Me.CheckBoxKey13.AutoSize = True
        Me.CheckBoxKey13.Location = New System.Drawing.Point(69, 1028)
        Me.CheckBoxKey13.Name = "CheckBoxKey13"
        Me.CheckBoxKey13.Size = New System.Drawing.Size(37, 17)
        Me.CheckBoxKey13.TabIndex = 64
        Me.CheckBoxKey13.Text = "m."
        '
        'TextChoice12
        '
        Me.TextChoice12.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.TextChoice12.AutoWordSelection = True
        Me.TextChoice12.ContextMenuDefault = Nothing
        Me.TextChoice12.ContextMenuStripDefault = Nothing
        Me.TextChoice12.ForeColor = System.Drawing.Color.Black
        Me.TextChoice12.Location = New System.Drawing.Point(106, 960)
        Me.TextChoice12.MaxLength = 500
        Me.TextChoice12.Name = "TextChoice12"
        Me.TextChoice12.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextChoice12.ShowCutCopyPasteContextMenu = False
        Me.TextChoice12.ShowCutCopyPasteContextMenuStrip = False
        Me.TextChoice12.Size = New System.Drawing.Size(246, 60)
        Me.TextChoice12.TabIndex = 61
        Me.TextChoice12.Tag = "12"
        Me.TextChoice12.Text = ""
        Me.TextChoice12.UnderlineYOffset = 0
        Me.TextChoice12.UseAccurateBaselineOffsetMethod = False
        Me.TextChoice12.UseUndoCompatibleTextAccess = False
        '
        'TextChoice11
        '
        Me.TextChoice11.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.TextChoice11.AutoWordSelection = True
        Me.TextChoice11.ContextMenuDefault = Nothing
        Me.TextChoice11.ContextMenuStripDefault = Nothing
        Me.TextChoice11.ForeColor = System.Drawing.Color.Black
        Me.TextChoice11.Location = New System.Drawing.Point(106, 894)
        Me.TextChoice11.MaxLength = 500
        Me.TextChoice11.Name = "TextChoice11"
        Me.TextChoice11.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextChoice11.ShowCutCopyPasteContextMenu = False
        Me.TextChoice11.ShowCutCopyPasteContextMenuStrip = False
        Me.TextChoice11.Size = New System.Drawing.Size(246, 60)
        Me.TextChoice11.TabIndex = 57
        Me.TextChoice11.Tag = "11"
        Me.TextChoice11.Text = ""
        Me.TextChoice11.UnderlineYOffset = 0
        Me.TextChoice11.UseAccurateBaselineOffsetMethod = False
        Me.TextChoice11.UseUndoCompatibleTextAccess = False
        '
        'TextChoice10
        '
        Me.TextChoice10.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.TextChoice10.AutoWordSelection = True
        Me.TextChoice10.ContextMenuDefault = Nothing
        Me.TextChoice10.ContextMenuStripDefault = Nothing
        Me.TextChoice10.ForeColor = System.Drawing.Color.Black
        Me.TextChoice10.Location = New System.Drawing.Point(106, 828)
        Me.TextChoice10.MaxLength = 500
        Me.TextChoice10.Name = "TextChoice10"
        Me.TextChoice10.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextChoice10.ShowCutCopyPasteContextMenu = False
        Me.TextChoice10.ShowCutCopyPasteContextMenuStrip = False
        Me.TextChoice10.Size = New System.Drawing.Size(246, 60)
        Me.TextChoice10.TabIndex = 53
        Me.TextChoice10.Tag = "10"
        Me.TextChoice10.Text = ""
        Me.TextChoice10.UnderlineYOffset = 0
        Me.TextChoice10.UseAccurateBaselineOffsetMethod = False
        Me.TextChoice10.UseUndoCompatibleTextAccess = False
        '
        'TextChoice9
        '
        Me.TextChoice9.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.TextChoice9.AutoWordSelection = True
        Me.TextChoice9.ContextMenuDefault = Nothing
        Me.TextChoice9.ContextMenuStripDefault = Nothing
        Me.TextChoice9.ForeColor = System.Drawing.Color.Black
        Me.TextChoice9.Location = New System.Drawing.Point(106, 762)
        Me.TextChoice9.MaxLength = 500
        Me.TextChoice9.Name = "TextChoice9"
        Me.TextChoice9.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextChoice9.ShowCutCopyPasteContextMenu = False
        Me.TextChoice9.ShowCutCopyPasteContextMenuStrip = False
        Me.TextChoice9.Size = New System.Drawing.Size(246, 60)
        Me.TextChoice9.TabIndex = 49
        Me.TextChoice9.Tag = "9"
        Me.TextChoice9.Text = ""
        Me.TextChoice9.UnderlineYOffset = 0
        Me.TextChoice9.UseAccurateBaselineOffsetMethod = False
        Me.TextChoice9.UseUndoCompatibleTextAccess = False
        '
        'TextChoice8
        '
        Me.TextChoice8.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.TextChoice8.AutoWordSelection = True
        Me.TextChoice8.ContextMenuDefault = Nothing
        Me.TextChoice8.ContextMenuStripDefault = Nothing
        Me.TextChoice8.ForeColor = System.Drawing.Color.Black
        Me.TextChoice8.Location = New System.Drawing.Point(106, 696)
        Me.TextChoice8.MaxLength = 500
        Me.TextChoice8.Name = "TextChoice8"
        Me.TextChoice8.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextChoice8.ShowCutCopyPasteContextMenu = False
        Me.TextChoice8.ShowCutCopyPasteContextMenuStrip = False
        Me.TextChoice8.Size = New System.Drawing.Size(246, 60)
        Me.TextChoice8.TabIndex = 45
        Me.TextChoice8.Tag = "8"
        Me.TextChoice8.Text = ""
        Me.TextChoice8.UnderlineYOffset = 0
        Me.TextChoice8.UseAccurateBaselineOffsetMethod = False
        Me.TextChoice8.UseUndoCompatibleTextAccess = False
        '
        'TextChoice7
        '
        Me.TextChoice7.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.TextChoice7.AutoWordSelection = True
        Me.TextChoice7.ContextMenuDefault = Nothing
        Me.TextChoice7.ContextMenuStripDefault = Nothing
        Me.TextChoice7.ForeColor = System.Drawing.Color.Black
        Me.TextChoice7.Location = New System.Drawing.Point(106, 630)
        Me.TextChoice7.MaxLength = 500
        Me.TextChoice7.Name = "TextChoice7"
        Me.TextChoice7.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextChoice7.ShowCutCopyPasteContextMenu = False
        Me.TextChoice7.ShowCutCopyPasteContextMenuStrip = False
        Me.TextChoice7.Size = New System.Drawing.Size(246, 60)
        Me.TextChoice7.TabIndex = 41
        Me.TextChoice7.Tag = "7"
        Me.TextChoice7.Text = ""
        Me.TextChoice7.UnderlineYOffset = 0
        Me.TextChoice7.UseAccurateBaselineOffsetMethod = False
        Me.TextChoice7.UseUndoCompatibleTextAccess = False
        '
        'CheckBoxKey12
        '
        Me.CheckBoxKey12.AutoSize = True
        Me.CheckBoxKey12.Location = New System.Drawing.Point(69, 962)
        Me.CheckBoxKey12.Name = "CheckBoxKey12"
        Me.CheckBoxKey12.Size = New System.Drawing.Size(31, 17)
        Me.CheckBoxKey12.TabIndex = 60
        Me.CheckBoxKey12.Text = "l."
        '
        'CheckBoxKey11
        '
        Me.CheckBoxKey11.AutoSize = True
        Me.CheckBoxKey11.Location = New System.Drawing.Point(69, 896)
        Me.CheckBoxKey11.Name = "CheckBoxKey11"
        Me.CheckBoxKey11.Size = New System.Drawing.Size(35, 17)
        Me.CheckBoxKey11.TabIndex = 56
        Me.CheckBoxKey11.Text = "k."
        '
        'CheckBoxKey10
        '
        Me.CheckBoxKey10.AutoSize = True
        Me.CheckBoxKey10.Location = New System.Drawing.Point(69, 830)
        Me.CheckBoxKey10.Name = "CheckBoxKey10"
        Me.CheckBoxKey10.Size = New System.Drawing.Size(31, 17)
        Me.CheckBoxKey10.TabIndex = 52
        Me.CheckBoxKey10.Text = "j."
        '
        'CheckBoxKey9
        '
        Me.CheckBoxKey9.AutoSize = True
        Me.CheckBoxKey9.Location = New System.Drawing.Point(69, 764)
        Me.CheckBoxKey9.Name = "CheckBoxKey9"
        Me.CheckBoxKey9.Size = New System.Drawing.Size(31, 17)
        Me.CheckBoxKey9.TabIndex = 48
        Me.CheckBoxKey9.Text = "i."
        '
        'CheckBoxKey8
        '
        Me.CheckBoxKey8.AutoSize = True
        Me.CheckBoxKey8.Location = New System.Drawing.Point(69, 698)
        Me.CheckBoxKey8.Name = "CheckBoxKey8"
        Me.CheckBoxKey8.Size = New System.Drawing.Size(35, 17)
        Me.CheckBoxKey8.TabIndex = 44
        Me.CheckBoxKey8.Text = "h."
        '
        'CheckBoxKey7
        '
        Me.CheckBoxKey7.AutoSize = True
        Me.CheckBoxKey7.Location = New System.Drawing.Point(69, 632)
        Me.CheckBoxKey7.Name = "CheckBoxKey7"
        Me.CheckBoxKey7.Size = New System.Drawing.Size(35, 17)
        Me.CheckBoxKey7.TabIndex = 40
        Me.CheckBoxKey7.Text = "g."
        '
        'CheckBoxKeepTogether
        '
        Me.CheckBoxKeepTogether.AutoSize = True
        Me.CheckBoxKeepTogether.BackColor = System.Drawing.Color.Transparent
        Me.CheckBoxKeepTogether.Checked = True
        Me.CheckBoxKeepTogether.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxKeepTogether.Location = New System.Drawing.Point(54, 200)
        Me.CheckBoxKeepTogether.Name = "CheckBoxKeepTogether"
        Me.CheckBoxKeepTogether.Size = New System.Drawing.Size(93, 17)
        Me.CheckBoxKeepTogether.TabIndex = 13
        Me.CheckBoxKeepTogether.Text = "Keep together"
        Me.CheckBoxKeepTogether.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(8, 6)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(39, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Marks:"
        '
        'TextChoice6
        '
        Me.TextChoice6.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.TextChoice6.AutoWordSelection = True
        Me.TextChoice6.ContextMenuDefault = Nothing
        Me.TextChoice6.ContextMenuStripDefault = Nothing
        Me.TextChoice6.ForeColor = System.Drawing.Color.Black
        Me.TextChoice6.Location = New System.Drawing.Point(106, 564)
        Me.TextChoice6.MaxLength = 500
        Me.TextChoice6.Name = "TextChoice6"
        Me.TextChoice6.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextChoice6.ShowCutCopyPasteContextMenu = False
        Me.TextChoice6.ShowCutCopyPasteContextMenuStrip = False
        Me.TextChoice6.Size = New System.Drawing.Size(246, 60)
        Me.TextChoice6.TabIndex = 37
        Me.TextChoice6.Tag = "6"
        Me.TextChoice6.Text = ""
        Me.TextChoice6.UnderlineYOffset = 0
        Me.TextChoice6.UseAccurateBaselineOffsetMethod = False
        Me.TextChoice6.UseUndoCompatibleTextAccess = False
        '
        'TextChoice5
        '
        Me.TextChoice5.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.TextChoice5.AutoWordSelection = True
        Me.TextChoice5.ContextMenuDefault = Nothing
        Me.TextChoice5.ContextMenuStripDefault = Nothing
        Me.TextChoice5.ForeColor = System.Drawing.Color.Black
        Me.TextChoice5.Location = New System.Drawing.Point(106, 498)
        Me.TextChoice5.MaxLength = 500
        Me.TextChoice5.Name = "TextChoice5"
        Me.TextChoice5.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextChoice5.ShowCutCopyPasteContextMenu = False
        Me.TextChoice5.ShowCutCopyPasteContextMenuStrip = False
        Me.TextChoice5.Size = New System.Drawing.Size(246, 60)
        Me.TextChoice5.TabIndex = 33
        Me.TextChoice5.Tag = "5"
        Me.TextChoice5.Text = ""
        Me.TextChoice5.UnderlineYOffset = 0
        Me.TextChoice5.UseAccurateBaselineOffsetMethod = False
        Me.TextChoice5.UseUndoCompatibleTextAccess = False
        '
        'TextChoice4
        '
        Me.TextChoice4.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.TextChoice4.AutoWordSelection = True
        Me.TextChoice4.ContextMenuDefault = Nothing
        Me.TextChoice4.ContextMenuStripDefault = Nothing
        Me.TextChoice4.ForeColor = System.Drawing.Color.Black
        Me.TextChoice4.Location = New System.Drawing.Point(106, 432)
        Me.TextChoice4.MaxLength = 500
        Me.TextChoice4.Name = "TextChoice4"
        Me.TextChoice4.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextChoice4.ShowCutCopyPasteContextMenu = False
        Me.TextChoice4.ShowCutCopyPasteContextMenuStrip = False
        Me.TextChoice4.Size = New System.Drawing.Size(246, 60)
        Me.TextChoice4.TabIndex = 29
        Me.TextChoice4.Tag = "4"
        Me.TextChoice4.Text = ""
        Me.TextChoice4.UnderlineYOffset = 0
        Me.TextChoice4.UseAccurateBaselineOffsetMethod = False
        Me.TextChoice4.UseUndoCompatibleTextAccess = False
        '
        'TextChoice3
        '
        Me.TextChoice3.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.TextChoice3.AutoWordSelection = True
        Me.TextChoice3.ContextMenuDefault = Nothing
        Me.TextChoice3.ContextMenuStripDefault = Nothing
        Me.TextChoice3.ForeColor = System.Drawing.Color.Black
        Me.TextChoice3.Location = New System.Drawing.Point(106, 366)
        Me.TextChoice3.MaxLength = 500
        Me.TextChoice3.Name = "TextChoice3"
        Me.TextChoice3.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextChoice3.ShowCutCopyPasteContextMenu = False
        Me.TextChoice3.ShowCutCopyPasteContextMenuStrip = False
        Me.TextChoice3.Size = New System.Drawing.Size(246, 60)
        Me.TextChoice3.TabIndex = 25
        Me.TextChoice3.Tag = "3"
        Me.TextChoice3.Text = ""
        Me.TextChoice3.UnderlineYOffset = 0
        Me.TextChoice3.UseAccurateBaselineOffsetMethod = False
        Me.TextChoice3.UseUndoCompatibleTextAccess = False
        '
        'TextChoice2
        '
        Me.TextChoice2.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.TextChoice2.AutoWordSelection = True
        Me.TextChoice2.ContextMenuDefault = Nothing
        Me.TextChoice2.ContextMenuStripDefault = Nothing
        Me.TextChoice2.ForeColor = System.Drawing.Color.Black
        Me.TextChoice2.Location = New System.Drawing.Point(106, 300)
        Me.TextChoice2.MaxLength = 500
        Me.TextChoice2.Name = "TextChoice2"
        Me.TextChoice2.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextChoice2.ShowCutCopyPasteContextMenu = False
        Me.TextChoice2.ShowCutCopyPasteContextMenuStrip = False
        Me.TextChoice2.Size = New System.Drawing.Size(246, 60)
        Me.TextChoice2.TabIndex = 21
        Me.TextChoice2.Tag = "2"
        Me.TextChoice2.Text = ""
        Me.TextChoice2.UnderlineYOffset = 0
        Me.TextChoice2.UseAccurateBaselineOffsetMethod = False
        Me.TextChoice2.UseUndoCompatibleTextAccess = False
        '
        'TextChoice1
        '
        Me.TextChoice1.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.TextChoice1.AutoWordSelection = True
        Me.TextChoice1.ContextMenuDefault = Nothing
        Me.TextChoice1.ContextMenuStripDefault = Nothing
        Me.TextChoice1.ForeColor = System.Drawing.Color.Black
        Me.TextChoice1.Location = New System.Drawing.Point(106, 234)
        Me.TextChoice1.MaxLength = 500
        Me.TextChoice1.Name = "TextChoice1"
        Me.TextChoice1.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextChoice1.ShowCutCopyPasteContextMenu = False
        Me.TextChoice1.ShowCutCopyPasteContextMenuStrip = False
        Me.TextChoice1.Size = New System.Drawing.Size(246, 60)
        Me.TextChoice1.TabIndex = 17
        Me.TextChoice1.Tag = "1"
        Me.TextChoice1.Text = ""
        Me.TextChoice1.UnderlineYOffset = 0
        Me.TextChoice1.UseAccurateBaselineOffsetMethod = False
        Me.TextChoice1.UseUndoCompatibleTextAccess = False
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
        'Label5
        '
        Me.Label5.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(355, 58)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(43, 13)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Picture:"
        '
        'PictureBoxQuestion
        '
        Me.PictureBoxQuestion.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.PictureBoxQuestion.BackColor = System.Drawing.Color.White
        Me.PictureBoxQuestion.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBoxQuestion.Location = New System.Drawing.Point(358, 74)
        Me.PictureBoxQuestion.Name = "PictureBoxQuestion"
        Me.PictureBoxQuestion.Size = New System.Drawing.Size(60, 60)
        Me.PictureBoxQuestion.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxQuestion.TabIndex = 111
        Me.PictureBoxQuestion.TabStop = False
        '
        'TextQuestion
        '
        Me.TextQuestion.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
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
        Me.Label2.Location = New System.Drawing.Point(7, 58)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(52, 13)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Question:"
        '
        'UIItemMultipleChoice
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Controls.Add(Me.Panel1)
        Me.Name = "UIItemMultipleChoice"
        Me.Size = New System.Drawing.Size(460, 1250)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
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

    Friend WithEvents CheckBoxKey6 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxKey5 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxKey4 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxKey3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxKey2 As System.Windows.Forms.CheckBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents PictureBoxChoice15 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxChoice12 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxChoice11 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxChoice10 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxChoice9 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxChoice8 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxChoice7 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxChoice6 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxChoice5 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxChoice4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxChoice3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxChoice2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxChoice1 As System.Windows.Forms.PictureBox
    Friend WithEvents TextLevel As ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents LabelLevel As System.Windows.Forms.Label
    Friend WithEvents TextCategory As ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents LabelCategory As System.Windows.Forms.Label
    Friend WithEvents ComboBoxAlignment As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextChoice15 As ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents TextChoice14 As ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents TextChoice13 As ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents CheckBoxKey15 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxKey14 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxKey13 As System.Windows.Forms.CheckBox
    Friend WithEvents TextChoice12 As ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents TextChoice11 As ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents TextChoice10 As ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents TextChoice9 As ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents TextChoice8 As ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents TextChoice7 As ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents CheckBoxKey12 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxKey11 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxKey10 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxKey9 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxKey8 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxKey7 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxKeepTogether As System.Windows.Forms.CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TextChoice6 As ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents TextChoice5 As ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents TextChoice4 As ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents TextChoice3 As ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents TextChoice2 As ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents TextChoice1 As ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents TextMarks As ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents PictureBoxQuestion As System.Windows.Forms.PictureBox
    Friend WithEvents TextQuestion As ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents Label2 As System.Windows.Forms.Label

End Class
End Namespace
