Namespace ZallaLor.ValraVo
Partial Class UItemMatching
    Inherits ZallaLor.ValraVo.UTextItem

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.lblRight7 = New System.Windows.Forms.Label()
        Me.lblRight6 = New System.Windows.Forms.Label()
        Me.lblMatch11 = New System.Windows.Forms.Label()
        Me.lblMatch12 = New System.Windows.Forms.Label()
        Me.lblRight8 = New System.Windows.Forms.Label()
        Me.lblRight5 = New System.Windows.Forms.Label()
        Me.lblRight9 = New System.Windows.Forms.Label()
        Me.lblRight4 = New System.Windows.Forms.Label()
        Me.lblMatch10 = New System.Windows.Forms.Label()
        Me.lblMatch13 = New System.Windows.Forms.Label()
        Me.lblRight10 = New System.Windows.Forms.Label()
        Me.lblRight11 = New System.Windows.Forms.Label()
        Me.lblRight12 = New System.Windows.Forms.Label()
        Me.lblMatch9 = New System.Windows.Forms.Label()
        Me.lblRight13 = New System.Windows.Forms.Label()
        Me.lblMatch8 = New System.Windows.Forms.Label()
        Me.lblMatch7 = New System.Windows.Forms.Label()
        Me.lblMatch6 = New System.Windows.Forms.Label()
        Me.lblMatch5 = New System.Windows.Forms.Label()
        Me.lblMatch4 = New System.Windows.Forms.Label()
        Me.lblRight3 = New System.Windows.Forms.Label()
        Me.lblMatch3 = New System.Windows.Forms.Label()
        Me.lblRight2 = New System.Windows.Forms.Label()
        Me.lblMatch2 = New System.Windows.Forms.Label()
        Me.lblRight14 = New System.Windows.Forms.Label()
        Me.lblMatch15 = New System.Windows.Forms.Label()
        Me.PictureBoxItem12 = New System.Windows.Forms.PictureBox()
        Me.lblRight15 = New System.Windows.Forms.Label()
        Me.PictureBoxItem11 = New System.Windows.Forms.PictureBox()
        Me.lblMatch14 = New System.Windows.Forms.Label()
        Me.ButtonPictureItem1 = New DevComponents.DotNetBar.ButtonX()
        Me.PictureBoxItem10 = New System.Windows.Forms.PictureBox()
        Me.PictureBoxItem2 = New System.Windows.Forms.PictureBox()
        Me.lblMatch16 = New System.Windows.Forms.Label()
        Me.PictureBoxItem9 = New System.Windows.Forms.PictureBox()
        Me.PictureBoxItem1 = New System.Windows.Forms.PictureBox()
        Me.lblMatch17 = New System.Windows.Forms.Label()
        Me.PictureBoxItem8 = New System.Windows.Forms.PictureBox()
        Me.lblMatch18 = New System.Windows.Forms.Label()
        Me.PictureBoxItem7 = New System.Windows.Forms.PictureBox()
        Me.PictureBoxItem3 = New System.Windows.Forms.PictureBox()
        Me.lblMatch19 = New System.Windows.Forms.Label()
        Me.PictureBoxItem6 = New System.Windows.Forms.PictureBox()
        Me.PictureBoxItem5 = New System.Windows.Forms.PictureBox()
        Me.lblRight1 = New System.Windows.Forms.Label()
        Me.lblMatch20 = New System.Windows.Forms.Label()
        Me.PictureBoxItem4 = New System.Windows.Forms.PictureBox()
        Me.lblMatch1 = New System.Windows.Forms.Label()
        Me.ButtonPictureItem9 = New DevComponents.DotNetBar.ButtonX()
        Me.ButtonPictureItem8 = New DevComponents.DotNetBar.ButtonX()
        Me.lblRight21 = New System.Windows.Forms.Label()
        Me.ButtonPictureItem7 = New DevComponents.DotNetBar.ButtonX()
        Me.LabelQuestion = New System.Windows.Forms.Label()
        Me.lblMatch21 = New System.Windows.Forms.Label()
        Me.ButtonPictureItem6 = New DevComponents.DotNetBar.ButtonX()
        Me.lblRight20 = New System.Windows.Forms.Label()
        Me.ButtonPictureItem2 = New DevComponents.DotNetBar.ButtonX()
        Me.ButtonPictureItem5 = New DevComponents.DotNetBar.ButtonX()
        Me.lblRight19 = New System.Windows.Forms.Label()
        Me.ButtonPictureItem3 = New DevComponents.DotNetBar.ButtonX()
        Me.ButtonPictureItem4 = New DevComponents.DotNetBar.ButtonX()
        Me.lblRight18 = New System.Windows.Forms.Label()
        Me.LabelMarks = New System.Windows.Forms.Label()
        Me.LabelItems = New System.Windows.Forms.Label()
        Me.lblRight17 = New System.Windows.Forms.Label()
        Me.TextQuestion = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        Me.PictureBoxQuestion = New System.Windows.Forms.PictureBox()
        Me.lblRight16 = New System.Windows.Forms.Label()
        Me.PictureBoxItem21 = New System.Windows.Forms.PictureBox()
        Me.ButtonPictureItem12 = New DevComponents.DotNetBar.ButtonX()
        Me.PictureBoxItem20 = New System.Windows.Forms.PictureBox()
        Me.LabelPicture = New System.Windows.Forms.Label()
        Me.PictureBoxItem19 = New System.Windows.Forms.PictureBox()
        Me.ButtonPictureItem11 = New DevComponents.DotNetBar.ButtonX()
        Me.PictureBoxItem18 = New System.Windows.Forms.PictureBox()
        Me.TextMarks = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        Me.PictureBoxItem17 = New System.Windows.Forms.PictureBox()
        Me.ButtonPictureItem10 = New DevComponents.DotNetBar.ButtonX()
        Me.PictureBoxItem16 = New System.Windows.Forms.PictureBox()
        Me.PictureBoxItem15 = New System.Windows.Forms.PictureBox()
        Me.PictureBoxItem14 = New System.Windows.Forms.PictureBox()
        Me.PictureBoxItem13 = New System.Windows.Forms.PictureBox()
        Me.ButtonPictureItem15 = New DevComponents.DotNetBar.ButtonX()
        Me.CheckBoxKeepTogether = New System.Windows.Forms.CheckBox()
        Me.ButtonPictureItem14 = New DevComponents.DotNetBar.ButtonX()
        Me.ButtonPictureItem13 = New DevComponents.DotNetBar.ButtonX()
        Me.LabelAlignment = New System.Windows.Forms.Label()
        Me.ComboBoxAlignment = New System.Windows.Forms.ComboBox()
        Me.ButtonPictureItem21 = New DevComponents.DotNetBar.ButtonX()
        Me.LabelCategory = New System.Windows.Forms.Label()
        Me.ButtonPictureItem20 = New DevComponents.DotNetBar.ButtonX()
        Me.PictureBoxItem26 = New System.Windows.Forms.PictureBox()
        Me.lblRight25 = New System.Windows.Forms.Label()
        Me.ButtonPictureItem19 = New DevComponents.DotNetBar.ButtonX()
        Me.lblRight24 = New System.Windows.Forms.Label()
        Me.PictureBoxItem25 = New System.Windows.Forms.PictureBox()
        Me.lblRight23 = New System.Windows.Forms.Label()
        Me.TextCategory = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        Me.lblRight22 = New System.Windows.Forms.Label()
        Me.PictureBoxItem24 = New System.Windows.Forms.PictureBox()
        Me.lblMatch26 = New System.Windows.Forms.Label()
        Me.ButtonPictureItem18 = New DevComponents.DotNetBar.ButtonX()
        Me.PictureBoxItem23 = New System.Windows.Forms.PictureBox()
        Me.lblRight26 = New System.Windows.Forms.Label()
        Me.LabelLevel = New System.Windows.Forms.Label()
        Me.lblMatch22 = New System.Windows.Forms.Label()
        Me.PictureBoxItem22 = New System.Windows.Forms.PictureBox()
        Me.ButtonPictureItem17 = New DevComponents.DotNetBar.ButtonX()
        Me.lblMatch23 = New System.Windows.Forms.Label()
        Me.ButtonPictureItem24 = New DevComponents.DotNetBar.ButtonX()
        Me.TextLevel = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        Me.lblMatch24 = New System.Windows.Forms.Label()
        Me.ButtonPictureItem23 = New DevComponents.DotNetBar.ButtonX()
        Me.ButtonPictureItem16 = New DevComponents.DotNetBar.ButtonX()
        Me.lblMatch25 = New System.Windows.Forms.Label()
        Me.ButtonPictureItem22 = New DevComponents.DotNetBar.ButtonX()
        Me.ButtonPictureQuestion = New DevComponents.DotNetBar.ButtonX()
        Me.ButtonPictureItem25 = New DevComponents.DotNetBar.ButtonX()
        Me.ButtonPictureItem26 = New DevComponents.DotNetBar.ButtonX()
        Me.ButtonRandomize = New System.Windows.Forms.Button()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.TextLeft1 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        Me.TextRight1 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        Me.LabelIndex1 = New System.Windows.Forms.Label()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.TextLeft2 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        Me.TextRight2 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        Me.LabelIndex2 = New System.Windows.Forms.Label()
        Me.SplitContainer3 = New System.Windows.Forms.SplitContainer()
        Me.TextLeft3 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        Me.TextRight3 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        Me.LabelIndex3 = New System.Windows.Forms.Label()
        Me.SplitContainer4 = New System.Windows.Forms.SplitContainer()
        Me.TextLeft4 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        Me.TextRight4 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        Me.LabelIndex4 = New System.Windows.Forms.Label()
        Me.SplitContainer5 = New System.Windows.Forms.SplitContainer()
        Me.TextLeft5 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        Me.TextRight5 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        Me.LabelIndex5 = New System.Windows.Forms.Label()
        Me.SplitContainer10 = New System.Windows.Forms.SplitContainer()
        Me.TextLeft6 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        Me.TextRight6 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.SplitContainer9 = New System.Windows.Forms.SplitContainer()
        Me.TextLeft7 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        Me.TextRight7 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.SplitContainer8 = New System.Windows.Forms.SplitContainer()
        Me.TextLeft8 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        Me.TextRight8 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.SplitContainer7 = New System.Windows.Forms.SplitContainer()
        Me.TextLeft9 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        Me.TextRight9 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.SplitContainer6 = New System.Windows.Forms.SplitContainer()
        Me.TextLeft10 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        Me.TextRight10 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SplitContainer15 = New System.Windows.Forms.SplitContainer()
        Me.TextLeft16 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        Me.TextRight16 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.SplitContainer14 = New System.Windows.Forms.SplitContainer()
        Me.TextLeft17 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        Me.TextRight17 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.SplitContainer13 = New System.Windows.Forms.SplitContainer()
        Me.TextLeft18 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        Me.TextRight18 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.SplitContainer12 = New System.Windows.Forms.SplitContainer()
        Me.TextLeft19 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        Me.TextRight19 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.SplitContainer11 = New System.Windows.Forms.SplitContainer()
        Me.TextLeft20 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        Me.TextRight20 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.SplitContainer20 = New System.Windows.Forms.SplitContainer()
        Me.TextLeft11 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        Me.TextRight11 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.SplitContainer24 = New System.Windows.Forms.SplitContainer()
        Me.TextLeft22 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        Me.TextRight22 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.SplitContainer19 = New System.Windows.Forms.SplitContainer()
        Me.TextLeft12 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        Me.TextRight12 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.SplitContainer23 = New System.Windows.Forms.SplitContainer()
        Me.TextLeft23 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        Me.TextRight23 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.SplitContainer25 = New System.Windows.Forms.SplitContainer()
        Me.TextLeft21 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        Me.TextRight21 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.SplitContainer18 = New System.Windows.Forms.SplitContainer()
        Me.TextLeft13 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        Me.TextRight13 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.SplitContainer22 = New System.Windows.Forms.SplitContainer()
        Me.TextLeft24 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        Me.TextRight24 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.SplitContainer17 = New System.Windows.Forms.SplitContainer()
        Me.TextLeft14 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        Me.TextRight14 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.SplitContainer16 = New System.Windows.Forms.SplitContainer()
        Me.TextLeft15 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        Me.TextRight15 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.SplitContainer21 = New System.Windows.Forms.SplitContainer()
        Me.TextLeft25 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        Me.TextRight25 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.SplitContainer26 = New System.Windows.Forms.SplitContainer()
        Me.TextLeft26 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        Me.TextRight26 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.LabelTipHiddenText = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.LabelItemTitle = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.ButtonShowMore = New System.Windows.Forms.Button()
        Me.MySuperTooltip1 = New ZallaLor.ValraVo.MySuperTooltip()
        CType(Me.PictureBoxItem12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxItem11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxItem10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxItem9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxItem8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxItem7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxItem6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxQuestion, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxItem21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxItem20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxItem19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxItem18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxItem17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxItem16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxItem15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxItem14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxItem13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxItem26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxItem25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxItem24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxItem23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxItem22, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        Me.SplitContainer3.Panel1.SuspendLayout()
        Me.SplitContainer3.Panel2.SuspendLayout()
        Me.SplitContainer3.SuspendLayout()
        Me.SplitContainer4.Panel1.SuspendLayout()
        Me.SplitContainer4.Panel2.SuspendLayout()
        Me.SplitContainer4.SuspendLayout()
        Me.SplitContainer5.Panel1.SuspendLayout()
        Me.SplitContainer5.Panel2.SuspendLayout()
        Me.SplitContainer5.SuspendLayout()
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
        Me.SplitContainer11.Panel1.SuspendLayout()
        Me.SplitContainer11.Panel2.SuspendLayout()
        Me.SplitContainer11.SuspendLayout()
        Me.SplitContainer20.Panel1.SuspendLayout()
        Me.SplitContainer20.Panel2.SuspendLayout()
        Me.SplitContainer20.SuspendLayout()
        Me.SplitContainer24.Panel1.SuspendLayout()
        Me.SplitContainer24.Panel2.SuspendLayout()
        Me.SplitContainer24.SuspendLayout()
        Me.SplitContainer19.Panel1.SuspendLayout()
        Me.SplitContainer19.Panel2.SuspendLayout()
        Me.SplitContainer19.SuspendLayout()
        Me.SplitContainer23.Panel1.SuspendLayout()
        Me.SplitContainer23.Panel2.SuspendLayout()
        Me.SplitContainer23.SuspendLayout()
        Me.SplitContainer25.Panel1.SuspendLayout()
        Me.SplitContainer25.Panel2.SuspendLayout()
        Me.SplitContainer25.SuspendLayout()
        Me.SplitContainer18.Panel1.SuspendLayout()
        Me.SplitContainer18.Panel2.SuspendLayout()
        Me.SplitContainer18.SuspendLayout()
        Me.SplitContainer22.Panel1.SuspendLayout()
        Me.SplitContainer22.Panel2.SuspendLayout()
        Me.SplitContainer22.SuspendLayout()
        Me.SplitContainer17.Panel1.SuspendLayout()
        Me.SplitContainer17.Panel2.SuspendLayout()
        Me.SplitContainer17.SuspendLayout()
        Me.SplitContainer16.Panel1.SuspendLayout()
        Me.SplitContainer16.Panel2.SuspendLayout()
        Me.SplitContainer16.SuspendLayout()
        Me.SplitContainer21.Panel1.SuspendLayout()
        Me.SplitContainer21.Panel2.SuspendLayout()
        Me.SplitContainer21.SuspendLayout()
        Me.SplitContainer26.Panel1.SuspendLayout()
        Me.SplitContainer26.Panel2.SuspendLayout()
        Me.SplitContainer26.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'RapidSpell1
        '
        Me.RapidSpell1.AutoCorrectEnabled = False
        Me.RapidSpell1.IgnoreIncorrectSentenceCapitalization = True
        '
        'LabelQuestion
        '
        Me.LabelQuestion.AutoSize = True
        Me.LabelQuestion.Location = New System.Drawing.Point(7, 90)
        Me.LabelQuestion.Name = "LabelQuestion"
        Me.LabelQuestion.Size = New System.Drawing.Size(52, 13)
        Me.LabelQuestion.TabIndex = 7
        Me.LabelQuestion.Text = "Question:"
        '
        'LabelTipHiddenText
        '
        Me.LabelTipHiddenText.AutoSize = True
        Me.LabelTipHiddenText.BackColor = System.Drawing.Color.Transparent
        Me.LabelTipHiddenText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelTipHiddenText.ForeColor = System.Drawing.Color.RoyalBlue
        Me.MySuperTooltip1.SetSuperTooltip(Me.LabelTipHiddenText, New DevComponents.DotNetBar.SuperTooltipInfo("Hidden Text", "<a href=""Header"">Click here </a>for more help.", "To hide text on test document and show on answer key, wrap the text in double curly" & _
                    " braces." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Example: {{text}}", Nothing, Nothing, CType(18, DevComponents.DotNetBar.eTooltipColor), True, False, New System.Drawing.Size(0, 0)))
        Me.LabelTipHiddenText.Location = New System.Drawing.Point(7, 215)
        Me.LabelTipHiddenText.Name = "LabelTipHiddenText"
        Me.LabelTipHiddenText.Size = New System.Drawing.Size(102, 13)
        Me.LabelTipHiddenText.TabIndex = 13
        Me.LabelTipHiddenText.Text = "Tip: Hidden Text"
        Me.LabelTipHiddenText.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRight1
        '
        Me.lblRight1.AutoSize = True
        Me.lblRight1.Location = New System.Drawing.Point(7, 271)
        Me.lblRight1.Name = "lblRight1"
        Me.lblRight1.Size = New System.Drawing.Size(16, 13)
        Me.lblRight1.TabIndex = 17
        Me.lblRight1.Text = "1."
        '
        'lblMatch1
        '
        Me.lblMatch1.ForeColor = System.Drawing.Color.Red
        Me.lblMatch1.Location = New System.Drawing.Point(34, 270)
        Me.lblMatch1.Name = "lblMatch1"
        Me.lblMatch1.Size = New System.Drawing.Size(24, 17)
        Me.lblMatch1.TabIndex = 18
        Me.lblMatch1.Text = "a"
        Me.lblMatch1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBoxItem1
        '
        Me.PictureBoxItem1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBoxItem1.BackColor = System.Drawing.Color.White
        Me.PictureBoxItem1.Location = New System.Drawing.Point(358, 267)
        Me.PictureBoxItem1.Name = "PictureBoxItem1"
        Me.PictureBoxItem1.Size = New System.Drawing.Size(60, 50)
        Me.PictureBoxItem1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxItem1.TabIndex = 260
        Me.PictureBoxItem1.TabStop = False
        Me.PictureBoxItem1.Tag = "0"
        '
        'ButtonPictureItem1
        '
        Me.ButtonPictureItem1.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonPictureItem1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonPictureItem1.ColorTable = CType(2, DevComponents.DotNetBar.eButtonColor)
        Me.ButtonPictureItem1.Image = Global.My.Resources.Resources.Image16
        Me.ButtonPictureItem1.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonPictureItem1.Location = New System.Drawing.Point(424, 293)
        Me.ButtonPictureItem1.Name = "ButtonPictureItem1"
        Me.ButtonPictureItem1.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(2)
        Me.ButtonPictureItem1.Size = New System.Drawing.Size(24, 24)
        Me.ButtonPictureItem1.Style = CType(8, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.ButtonPictureItem1.TabIndex = 20
        Me.ButtonPictureItem1.Tag = "0"
        '
        'lblRight2
        '
        Me.lblRight2.AutoSize = True
        Me.lblRight2.Location = New System.Drawing.Point(7, 337)
        Me.lblRight2.Name = "lblRight2"
        Me.lblRight2.Size = New System.Drawing.Size(16, 13)
        Me.lblRight2.TabIndex = 21
        Me.lblRight2.Text = "2."
        '
        'lblMatch2
        '
        Me.lblMatch2.ForeColor = System.Drawing.Color.Red
        Me.lblMatch2.Location = New System.Drawing.Point(34, 336)
        Me.lblMatch2.Name = "lblMatch2"
        Me.lblMatch2.Size = New System.Drawing.Size(24, 17)
        Me.lblMatch2.TabIndex = 22
        Me.lblMatch2.Text = "b"
        Me.lblMatch2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBoxItem2
        '
        Me.PictureBoxItem2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBoxItem2.BackColor = System.Drawing.Color.White
        Me.PictureBoxItem2.Location = New System.Drawing.Point(358, 333)
        Me.PictureBoxItem2.Name = "PictureBoxItem2"
        Me.PictureBoxItem2.Size = New System.Drawing.Size(60, 50)
        Me.PictureBoxItem2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxItem2.TabIndex = 259
        Me.PictureBoxItem2.TabStop = False
        Me.PictureBoxItem2.Tag = "1"
        '
        'lblRight3
        '
        Me.lblRight3.AutoSize = True
        Me.lblRight3.Location = New System.Drawing.Point(7, 403)
        Me.lblRight3.Name = "lblRight3"
        Me.lblRight3.Size = New System.Drawing.Size(16, 13)
        Me.lblRight3.TabIndex = 25
        Me.lblRight3.Text = "3."
        '
        'lblMatch3
        '
        Me.lblMatch3.ForeColor = System.Drawing.Color.Red
        Me.lblMatch3.Location = New System.Drawing.Point(34, 402)
        Me.lblMatch3.Name = "lblMatch3"
        Me.lblMatch3.Size = New System.Drawing.Size(24, 17)
        Me.lblMatch3.TabIndex = 26
        Me.lblMatch3.Text = "c"
        Me.lblMatch3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBoxItem3
        '
        Me.PictureBoxItem3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBoxItem3.BackColor = System.Drawing.Color.White
        Me.PictureBoxItem3.Location = New System.Drawing.Point(358, 399)
        Me.PictureBoxItem3.Name = "PictureBoxItem3"
        Me.PictureBoxItem3.Size = New System.Drawing.Size(60, 50)
        Me.PictureBoxItem3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxItem3.TabIndex = 258
        Me.PictureBoxItem3.TabStop = False
        Me.PictureBoxItem3.Tag = "2"
        '
        'lblRight4
        '
        Me.lblRight4.AutoSize = True
        Me.lblRight4.Location = New System.Drawing.Point(7, 469)
        Me.lblRight4.Name = "lblRight4"
        Me.lblRight4.Size = New System.Drawing.Size(16, 13)
        Me.lblRight4.TabIndex = 29
        Me.lblRight4.Text = "4."
        '
        'lblMatch4
        '
        Me.lblMatch4.ForeColor = System.Drawing.Color.Red
        Me.lblMatch4.Location = New System.Drawing.Point(34, 468)
        Me.lblMatch4.Name = "lblMatch4"
        Me.lblMatch4.Size = New System.Drawing.Size(24, 17)
        Me.lblMatch4.TabIndex = 30
        Me.lblMatch4.Text = "d"
        Me.lblMatch4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBoxItem4
        '
        Me.PictureBoxItem4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBoxItem4.BackColor = System.Drawing.Color.White
        Me.PictureBoxItem4.Location = New System.Drawing.Point(358, 465)
        Me.PictureBoxItem4.Name = "PictureBoxItem4"
        Me.PictureBoxItem4.Size = New System.Drawing.Size(60, 50)
        Me.PictureBoxItem4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxItem4.TabIndex = 257
        Me.PictureBoxItem4.TabStop = False
        Me.PictureBoxItem4.Tag = "3"
        '
        'lblRight5
        '
        Me.lblRight5.AutoSize = True
        Me.lblRight5.Location = New System.Drawing.Point(7, 535)
        Me.lblRight5.Name = "lblRight5"
        Me.lblRight5.Size = New System.Drawing.Size(16, 13)
        Me.lblRight5.TabIndex = 33
        Me.lblRight5.Text = "5."
        '
        'lblMatch5
        '
        Me.lblMatch5.ForeColor = System.Drawing.Color.Red
        Me.lblMatch5.Location = New System.Drawing.Point(34, 534)
        Me.lblMatch5.Name = "lblMatch5"
        Me.lblMatch5.Size = New System.Drawing.Size(24, 17)
        Me.lblMatch5.TabIndex = 34
        Me.lblMatch5.Text = "e"
        Me.lblMatch5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBoxItem5
        '
        Me.PictureBoxItem5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBoxItem5.BackColor = System.Drawing.Color.White
        Me.PictureBoxItem5.Location = New System.Drawing.Point(358, 531)
        Me.PictureBoxItem5.Name = "PictureBoxItem5"
        Me.PictureBoxItem5.Size = New System.Drawing.Size(60, 50)
        Me.PictureBoxItem5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxItem5.TabIndex = 256
        Me.PictureBoxItem5.TabStop = False
        Me.PictureBoxItem5.Tag = "4"
        '
        'lblRight6
        '
        Me.lblRight6.AutoSize = True
        Me.lblRight6.Location = New System.Drawing.Point(7, 601)
        Me.lblRight6.Name = "lblRight6"
        Me.lblRight6.Size = New System.Drawing.Size(16, 13)
        Me.lblRight6.TabIndex = 37
        Me.lblRight6.Text = "6."
        '
        'lblMatch6
        '
        Me.lblMatch6.ForeColor = System.Drawing.Color.Red
        Me.lblMatch6.Location = New System.Drawing.Point(34, 600)
        Me.lblMatch6.Name = "lblMatch6"
        Me.lblMatch6.Size = New System.Drawing.Size(24, 17)
        Me.lblMatch6.TabIndex = 38
        Me.lblMatch6.Text = "f"
        Me.lblMatch6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBoxItem6
        '
        Me.PictureBoxItem6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBoxItem6.BackColor = System.Drawing.Color.White
        Me.PictureBoxItem6.Location = New System.Drawing.Point(358, 597)
        Me.PictureBoxItem6.Name = "PictureBoxItem6"
        Me.PictureBoxItem6.Size = New System.Drawing.Size(60, 50)
        Me.PictureBoxItem6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxItem6.TabIndex = 255
        Me.PictureBoxItem6.TabStop = False
        Me.PictureBoxItem6.Tag = "5"
        '
        'ButtonPictureItem6
        '
        Me.ButtonPictureItem6.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonPictureItem6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonPictureItem6.ColorTable = CType(2, DevComponents.DotNetBar.eButtonColor)
        Me.ButtonPictureItem6.Image = Global.My.Resources.Resources.Image16
        Me.ButtonPictureItem6.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonPictureItem6.Location = New System.Drawing.Point(424, 623)
        Me.ButtonPictureItem6.Name = "ButtonPictureItem6"
        Me.ButtonPictureItem6.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(2)
        Me.ButtonPictureItem6.Size = New System.Drawing.Size(24, 24)
        Me.ButtonPictureItem6.Style = CType(8, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.ButtonPictureItem6.TabIndex = 40
        Me.ButtonPictureItem6.Tag = "5"
        '
        'lblRight7
        '
        Me.lblRight7.AutoSize = True
        Me.lblRight7.Location = New System.Drawing.Point(7, 667)
        Me.lblRight7.Name = "lblRight7"
        Me.lblRight7.Size = New System.Drawing.Size(16, 13)
        Me.lblRight7.TabIndex = 41
        Me.lblRight7.Text = "7."
        '
        'lblMatch7
        '
        Me.lblMatch7.ForeColor = System.Drawing.Color.Red
        Me.lblMatch7.Location = New System.Drawing.Point(34, 666)
        Me.lblMatch7.Name = "lblMatch7"
        Me.lblMatch7.Size = New System.Drawing.Size(24, 17)
        Me.lblMatch7.TabIndex = 42
        Me.lblMatch7.Text = "g"
        Me.lblMatch7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBoxItem7
        '
        Me.PictureBoxItem7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBoxItem7.BackColor = System.Drawing.Color.White
        Me.PictureBoxItem7.Location = New System.Drawing.Point(358, 663)
        Me.PictureBoxItem7.Name = "PictureBoxItem7"
        Me.PictureBoxItem7.Size = New System.Drawing.Size(60, 50)
        Me.PictureBoxItem7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxItem7.TabIndex = 254
        Me.PictureBoxItem7.TabStop = False
        Me.PictureBoxItem7.Tag = "6"
        '
        'ButtonPictureItem7
        '
        Me.ButtonPictureItem7.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonPictureItem7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonPictureItem7.ColorTable = CType(2, DevComponents.DotNetBar.eButtonColor)
        Me.ButtonPictureItem7.Image = Global.My.Resources.Resources.Image16
        Me.ButtonPictureItem7.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonPictureItem7.Location = New System.Drawing.Point(424, 689)
        Me.ButtonPictureItem7.Name = "ButtonPictureItem7"
        Me.ButtonPictureItem7.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(2)
        Me.ButtonPictureItem7.Size = New System.Drawing.Size(24, 24)
        Me.ButtonPictureItem7.Style = CType(8, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.ButtonPictureItem7.TabIndex = 44
        Me.ButtonPictureItem7.Tag = "6"
        '
        'lblRight8
        '
        Me.lblRight8.AutoSize = True
        Me.lblRight8.Location = New System.Drawing.Point(7, 733)
        Me.lblRight8.Name = "lblRight8"
        Me.lblRight8.Size = New System.Drawing.Size(16, 13)
        Me.lblRight8.TabIndex = 45
        Me.lblRight8.Text = "8."
        '
        'lblMatch8
        '
        Me.lblMatch8.ForeColor = System.Drawing.Color.Red
        Me.lblMatch8.Location = New System.Drawing.Point(34, 732)
        Me.lblMatch8.Name = "lblMatch8"
        Me.lblMatch8.Size = New System.Drawing.Size(24, 17)
        Me.lblMatch8.TabIndex = 46
        Me.lblMatch8.Text = "h"
        Me.lblMatch8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBoxItem8
        '
        Me.PictureBoxItem8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBoxItem8.BackColor = System.Drawing.Color.White
        Me.PictureBoxItem8.Location = New System.Drawing.Point(358, 729)
        Me.PictureBoxItem8.Name = "PictureBoxItem8"
        Me.PictureBoxItem8.Size = New System.Drawing.Size(60, 50)
        Me.PictureBoxItem8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxItem8.TabIndex = 253
        Me.PictureBoxItem8.TabStop = False
        Me.PictureBoxItem8.Tag = "7"
        '
        'ButtonPictureItem8
        '
        Me.ButtonPictureItem8.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonPictureItem8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonPictureItem8.ColorTable = CType(2, DevComponents.DotNetBar.eButtonColor)
        Me.ButtonPictureItem8.Image = Global.My.Resources.Resources.Image16
        Me.ButtonPictureItem8.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonPictureItem8.Location = New System.Drawing.Point(424, 755)
        Me.ButtonPictureItem8.Name = "ButtonPictureItem8"
        Me.ButtonPictureItem8.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(2)
        Me.ButtonPictureItem8.Size = New System.Drawing.Size(24, 24)
        Me.ButtonPictureItem8.Style = CType(8, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.ButtonPictureItem8.TabIndex = 48
        Me.ButtonPictureItem8.Tag = "7"
        '
        'lblRight9
        '
        Me.lblRight9.AutoSize = True
        Me.lblRight9.Location = New System.Drawing.Point(7, 799)
        Me.lblRight9.Name = "lblRight9"
        Me.lblRight9.Size = New System.Drawing.Size(16, 13)
        Me.lblRight9.TabIndex = 49
        Me.lblRight9.Text = "9."
        '
        'lblMatch9
        '
        Me.lblMatch9.ForeColor = System.Drawing.Color.Red
        Me.lblMatch9.Location = New System.Drawing.Point(34, 798)
        Me.lblMatch9.Name = "lblMatch9"
        Me.lblMatch9.Size = New System.Drawing.Size(24, 17)
        Me.lblMatch9.TabIndex = 50
        Me.lblMatch9.Text = "i"
        Me.lblMatch9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBoxItem9
        '
        Me.PictureBoxItem9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBoxItem9.BackColor = System.Drawing.Color.White
        Me.PictureBoxItem9.Location = New System.Drawing.Point(358, 795)
        Me.PictureBoxItem9.Name = "PictureBoxItem9"
        Me.PictureBoxItem9.Size = New System.Drawing.Size(60, 50)
        Me.PictureBoxItem9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxItem9.TabIndex = 252
        Me.PictureBoxItem9.TabStop = False
        Me.PictureBoxItem9.Tag = "8"
        '
        'ButtonPictureItem9
        '
        Me.ButtonPictureItem9.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonPictureItem9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonPictureItem9.ColorTable = CType(2, DevComponents.DotNetBar.eButtonColor)
        Me.ButtonPictureItem9.Image = Global.My.Resources.Resources.Image16
        Me.ButtonPictureItem9.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonPictureItem9.Location = New System.Drawing.Point(424, 821)
        Me.ButtonPictureItem9.Name = "ButtonPictureItem9"
        Me.ButtonPictureItem9.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(2)
        Me.ButtonPictureItem9.Size = New System.Drawing.Size(24, 24)
        Me.ButtonPictureItem9.Style = CType(8, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.ButtonPictureItem9.TabIndex = 52
        Me.ButtonPictureItem9.Tag = "8"
        '
        'lblRight10
        '
        Me.lblRight10.AutoSize = True
        Me.lblRight10.Location = New System.Drawing.Point(7, 865)
        Me.lblRight10.Name = "lblRight10"
        Me.lblRight10.Size = New System.Drawing.Size(22, 13)
        Me.lblRight10.TabIndex = 53
        Me.lblRight10.Text = "10."
        '
        'lblMatch10
        '
        Me.lblMatch10.ForeColor = System.Drawing.Color.Red
        Me.lblMatch10.Location = New System.Drawing.Point(34, 864)
        Me.lblMatch10.Name = "lblMatch10"
        Me.lblMatch10.Size = New System.Drawing.Size(24, 17)
        Me.lblMatch10.TabIndex = 54
        Me.lblMatch10.Text = "j"
        Me.lblMatch10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBoxItem10
        '
        Me.PictureBoxItem10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBoxItem10.BackColor = System.Drawing.Color.White
        Me.PictureBoxItem10.Location = New System.Drawing.Point(358, 861)
        Me.PictureBoxItem10.Name = "PictureBoxItem10"
        Me.PictureBoxItem10.Size = New System.Drawing.Size(60, 50)
        Me.PictureBoxItem10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxItem10.TabIndex = 251
        Me.PictureBoxItem10.TabStop = False
        Me.PictureBoxItem10.Tag = "9"
        '
        'lblRight11
        '
        Me.lblRight11.AutoSize = True
        Me.lblRight11.Location = New System.Drawing.Point(7, 931)
        Me.lblRight11.Name = "lblRight11"
        Me.lblRight11.Size = New System.Drawing.Size(22, 13)
        Me.lblRight11.TabIndex = 57
        Me.lblRight11.Text = "11."
        '
        'lblMatch11
        '
        Me.lblMatch11.ForeColor = System.Drawing.Color.Red
        Me.lblMatch11.Location = New System.Drawing.Point(34, 930)
        Me.lblMatch11.Name = "lblMatch11"
        Me.lblMatch11.Size = New System.Drawing.Size(24, 17)
        Me.lblMatch11.TabIndex = 58
        Me.lblMatch11.Text = "k"
        Me.lblMatch11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBoxItem11
        '
        Me.PictureBoxItem11.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBoxItem11.BackColor = System.Drawing.Color.White
        Me.PictureBoxItem11.Location = New System.Drawing.Point(358, 927)
        Me.PictureBoxItem11.Name = "PictureBoxItem11"
        Me.PictureBoxItem11.Size = New System.Drawing.Size(60, 50)
        Me.PictureBoxItem11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxItem11.TabIndex = 250
        Me.PictureBoxItem11.TabStop = False
        Me.PictureBoxItem11.Tag = "10"
        '
        'lblRight12
        '
        Me.lblRight12.AutoSize = True
        Me.lblRight12.Location = New System.Drawing.Point(7, 997)
        Me.lblRight12.Name = "lblRight12"
        Me.lblRight12.Size = New System.Drawing.Size(22, 13)
        Me.lblRight12.TabIndex = 61
        Me.lblRight12.Text = "12."
        '
        'lblMatch12
        '
        Me.lblMatch12.ForeColor = System.Drawing.Color.Red
        Me.lblMatch12.Location = New System.Drawing.Point(34, 996)
        Me.lblMatch12.Name = "lblMatch12"
        Me.lblMatch12.Size = New System.Drawing.Size(24, 17)
        Me.lblMatch12.TabIndex = 62
        Me.lblMatch12.Text = "l"
        Me.lblMatch12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBoxItem12
        '
        Me.PictureBoxItem12.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBoxItem12.BackColor = System.Drawing.Color.White
        Me.PictureBoxItem12.Location = New System.Drawing.Point(358, 993)
        Me.PictureBoxItem12.Name = "PictureBoxItem12"
        Me.PictureBoxItem12.Size = New System.Drawing.Size(60, 50)
        Me.PictureBoxItem12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxItem12.TabIndex = 249
        Me.PictureBoxItem12.TabStop = False
        Me.PictureBoxItem12.Tag = "11"
        '
        'lblRight13
        '
        Me.lblRight13.AutoSize = True
        Me.lblRight13.Location = New System.Drawing.Point(7, 9)
        Me.lblRight13.Name = "lblRight13"
        Me.lblRight13.Size = New System.Drawing.Size(22, 13)
        Me.lblRight13.TabIndex = 0
        Me.lblRight13.Text = "13."
        '
        'lblMatch13
        '
        Me.lblMatch13.ForeColor = System.Drawing.Color.Red
        Me.lblMatch13.Location = New System.Drawing.Point(34, 8)
        Me.lblMatch13.Name = "lblMatch13"
        Me.lblMatch13.Size = New System.Drawing.Size(24, 17)
        Me.lblMatch13.TabIndex = 1
        Me.lblMatch13.Text = "m"
        Me.lblMatch13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblRight14
        '
        Me.lblRight14.AutoSize = True
        Me.lblRight14.Location = New System.Drawing.Point(7, 75)
        Me.lblRight14.Name = "lblRight14"
        Me.lblRight14.Size = New System.Drawing.Size(22, 13)
        Me.lblRight14.TabIndex = 4
        Me.lblRight14.Text = "14."
        '
        'lblMatch14
        '
        Me.lblMatch14.ForeColor = System.Drawing.Color.Red
        Me.lblMatch14.Location = New System.Drawing.Point(34, 74)
        Me.lblMatch14.Name = "lblMatch14"
        Me.lblMatch14.Size = New System.Drawing.Size(24, 17)
        Me.lblMatch14.TabIndex = 5
        Me.lblMatch14.Text = "n"
        Me.lblMatch14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblRight15
        '
        Me.lblRight15.AutoSize = True
        Me.lblRight15.Location = New System.Drawing.Point(7, 141)
        Me.lblRight15.Name = "lblRight15"
        Me.lblRight15.Size = New System.Drawing.Size(22, 13)
        Me.lblRight15.TabIndex = 8
        Me.lblRight15.Text = "15."
        '
        'lblMatch15
        '
        Me.lblMatch15.ForeColor = System.Drawing.Color.Red
        Me.lblMatch15.Location = New System.Drawing.Point(34, 140)
        Me.lblMatch15.Name = "lblMatch15"
        Me.lblMatch15.Size = New System.Drawing.Size(24, 17)
        Me.lblMatch15.TabIndex = 9
        Me.lblMatch15.Text = "o"
        Me.lblMatch15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMatch16
        '
        Me.lblMatch16.ForeColor = System.Drawing.Color.Red
        Me.lblMatch16.Location = New System.Drawing.Point(34, 206)
        Me.lblMatch16.Name = "lblMatch16"
        Me.lblMatch16.Size = New System.Drawing.Size(24, 17)
        Me.lblMatch16.TabIndex = 13
        Me.lblMatch16.Text = "p"
        Me.lblMatch16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMatch17
        '
        Me.lblMatch17.ForeColor = System.Drawing.Color.Red
        Me.lblMatch17.Location = New System.Drawing.Point(34, 272)
        Me.lblMatch17.Name = "lblMatch17"
        Me.lblMatch17.Size = New System.Drawing.Size(24, 17)
        Me.lblMatch17.TabIndex = 17
        Me.lblMatch17.Text = "q"
        Me.lblMatch17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMatch18
        '
        Me.lblMatch18.ForeColor = System.Drawing.Color.Red
        Me.lblMatch18.Location = New System.Drawing.Point(34, 338)
        Me.lblMatch18.Name = "lblMatch18"
        Me.lblMatch18.Size = New System.Drawing.Size(24, 17)
        Me.lblMatch18.TabIndex = 21
        Me.lblMatch18.Text = "r"
        Me.lblMatch18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMatch19
        '
        Me.lblMatch19.ForeColor = System.Drawing.Color.Red
        Me.lblMatch19.Location = New System.Drawing.Point(34, 404)
        Me.lblMatch19.Name = "lblMatch19"
        Me.lblMatch19.Size = New System.Drawing.Size(24, 17)
        Me.lblMatch19.TabIndex = 25
        Me.lblMatch19.Text = "s"
        Me.lblMatch19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMatch20
        '
        Me.lblMatch20.ForeColor = System.Drawing.Color.Red
        Me.lblMatch20.Location = New System.Drawing.Point(34, 470)
        Me.lblMatch20.Name = "lblMatch20"
        Me.lblMatch20.Size = New System.Drawing.Size(24, 17)
        Me.lblMatch20.TabIndex = 29
        Me.lblMatch20.Text = "t"
        Me.lblMatch20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblRight21
        '
        Me.lblRight21.AutoSize = True
        Me.lblRight21.Location = New System.Drawing.Point(7, 537)
        Me.lblRight21.Name = "lblRight21"
        Me.lblRight21.Size = New System.Drawing.Size(22, 13)
        Me.lblRight21.TabIndex = 32
        Me.lblRight21.Text = "21."
        '
        'lblMatch21
        '
        Me.lblMatch21.ForeColor = System.Drawing.Color.Red
        Me.lblMatch21.Location = New System.Drawing.Point(34, 536)
        Me.lblMatch21.Name = "lblMatch21"
        Me.lblMatch21.Size = New System.Drawing.Size(24, 17)
        Me.lblMatch21.TabIndex = 33
        Me.lblMatch21.Text = "u"
        Me.lblMatch21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'MySuperTooltip1
        '
        Me.MySuperTooltip1.CheckTooltipPosition = False
        Me.MySuperTooltip1.DelayTooltipHideDuration = 500
        Me.MySuperTooltip1.HoverDelayMultiplier = 1
        Me.MySuperTooltip1.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAB39962FC1F"
        Me.MySuperTooltip1.PositionBelowControl = False
        '
        'lblRight20
        '
        Me.lblRight20.AutoSize = True
        Me.lblRight20.Location = New System.Drawing.Point(7, 471)
        Me.lblRight20.Name = "lblRight20"
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()

    End Sub

End Class
End Namespace
