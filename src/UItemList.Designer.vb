Namespace ZallaLor.ValraVo
Partial Class UItemList
    Inherits ZallaLor.ValraVo.UTextItem

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextMarks As AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Picture1 As System.Windows.Forms.PictureBox
    Friend WithEvents TextQuestion As AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents TextItem1 As AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents TextItem15 As AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents TextItem14 As AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents TextItem13 As AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents TextItem12 As AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents TextItem11 As AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents TextItem10 As AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents TextItem9 As AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents TextItem8 As AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents TextItem6 As AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents TextItem7 As AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents TextItem5 As AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents TextItem4 As AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents TextItem3 As AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents TextItem2 As AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents CheckBoxKeepTogether As System.Windows.Forms.CheckBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxAlignment As System.Windows.Forms.ComboBox
    Friend WithEvents TextLevel As AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents LabelLevel As System.Windows.Forms.Label
    Friend WithEvents TextCategory As AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents LabelCategory As System.Windows.Forms.Label
    Friend WithEvents ButtonPictureQuestion As DevComponents.DotNetBar.ButtonX
    Friend WithEvents MySuperTooltip1 As MySuperTooltip
    Friend WithEvents LabelTipHiddenText As System.Windows.Forms.Label
    Friend WithEvents LabelItemTitle As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents ButtonShowMore As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(UItemList))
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
        Me.ButtonShowMore = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.TextItem11 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        Me.TextItem12 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        Me.TextItem13 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        Me.TextItem14 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        Me.TextItem15 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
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
        Me.TextItem10 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        Me.TextItem9 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        Me.TextItem8 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        Me.TextItem6 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        Me.TextItem7 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        Me.TextItem5 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        Me.TextItem4 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        Me.TextItem3 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        Me.TextItem2 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        Me.TextItem1 = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        Me.TextMarks = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Picture1 = New System.Windows.Forms.PictureBox()
        Me.TextQuestion = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.MySuperTooltip1 = New ZallaLor.ValraVo.MySuperTooltip()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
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
        Me.Label14.Location = New System.Drawing.Point(11, 74)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(17, 15)
        Me.Label14.TabIndex = 2
        Me.Label14.Text = "1."
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(11, 8)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(16, 15)
        Me.Label15.TabIndex = 0
        Me.Label15.Text = "k."
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(13, 862)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(13, 15)
        Me.Label10.TabIndex = 34
        Me.Label10.Text = "j."
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(13, 796)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(13, 15)
        Me.Label9.TabIndex = 32
        Me.Label9.Text = "i."
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(11, 272)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(17, 15)
        Me.Label11.TabIndex = 8
        Me.Label11.Text = "o."
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(11, 206)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(17, 15)
        Me.Label12.TabIndex = 6
        Me.Label12.Text = "n."
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(9, 140)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(21, 15)
        Me.Label13.TabIndex = 4
        Me.Label13.Text = "m."
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(11, 730)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(17, 15)
        Me.Label8.TabIndex = 30
        Me.Label8.Text = "h."
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(11, 664)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(17, 15)
        Me.Label7.TabIndex = 28
        Me.Label7.Text = "g."
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(13, 598)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(13, 15)
        Me.Label6.TabIndex = 26
        Me.Label6.Text = "f."
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(11, 532)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(17, 15)
        Me.Label5.TabIndex = 24
        Me.Label5.Text = "e."
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(11, 466)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(17, 15)
        Me.Label4.TabIndex = 22
        Me.Label4.Text = "d."
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(11, 397)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(16, 15)
        Me.Label3.TabIndex = 20
        Me.Label3.Text = "c."
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(11, 334)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(17, 15)
        Me.Label2.TabIndex = 18
        Me.Label2.Text = "b."
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(11, 268)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(17, 15)
        Me.Label1.TabIndex = 16
        Me.Label1.Text = "a."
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
        Me.Panel1.Controls.Add(Me.ButtonPictureQuestion)
        Me.Panel1.Controls.Add(Me.TextLevel)
        Me.Panel1.Controls.Add(Me.LabelLevel)
        Me.Panel1.Controls.Add(Me.TextCategory)
        Me.Panel1.Controls.Add(Me.LabelCategory)
        Me.Panel1.Controls.Add(Me.ComboBoxAlignment)
        Me.Panel1.Controls.Add(Me.Label20)
        Me.Panel1.Controls.Add(Me.CheckBoxKeepTogether)
        Me.Panel1.Controls.Add(Me.Label19)
        Me.Panel1.Controls.Add(Me.TextItem10)
        Me.Panel1.Controls.Add(Me.TextItem9)
        Me.Panel1.Controls.Add(Me.TextItem8)
        Me.Panel1.Controls.Add(Me.TextItem6)
        Me.Panel1.Controls.Add(Me.TextItem7)
        Me.Panel1.Controls.Add(Me.TextItem5)
        Me.Panel1.Controls.Add(Me.TextItem4)
        Me.Panel1.Controls.Add(Me.TextItem3)
        Me.Panel1.Controls.Add(Me.TextItem2)
        Me.Panel1.Controls.Add(Me.TextItem1)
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
        Me.Panel1.Size = New System.Drawing.Size(460, 1300)
        Me.Panel1.TabIndex = 0
        '
        'ButtonShowMore
        '
        Me.ButtonShowMore.Location = New System.Drawing.Point(34, 921)
        Me.ButtonShowMore.Name = "ButtonShowMore"
        Me.ButtonShowMore.Size = New System.Drawing.Size(75, 23)
        Me.ButtonShowMore.TabIndex = 36
        Me.ButtonShowMore.Text = "Show More"
        Me.ButtonShowMore.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.Controls.Add(Me.TextItem11)
        Me.Panel2.Controls.Add(Me.Label15)
        Me.Panel2.Controls.Add(Me.Label13)
        Me.Panel2.Controls.Add(Me.Label12)
        Me.Panel2.Controls.Add(Me.Label14)
        Me.Panel2.Controls.Add(Me.Label11)
        Me.Panel2.Controls.Add(Me.TextItem12)
        Me.Panel2.Controls.Add(Me.TextItem13)
        Me.Panel2.Controls.Add(Me.TextItem14)
        Me.Panel2.Controls.Add(Me.TextItem15)
        Me.Panel2.Location = New System.Drawing.Point(0, 950)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(460, 330)
        Me.Panel2.TabIndex = 37
        Me.Panel2.Visible = False
        '
        'TextItem11
        '
        Me.TextItem11.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextItem11.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextItem11.ContextMenuDefault = Nothing
        Me.TextItem11.ContextMenuStripDefault = Nothing
        Me.TextItem11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextItem11.ForeColor = System.Drawing.Color.Red
        Me.TextItem11.Location = New System.Drawing.Point(34, 5)
        Me.TextItem11.MaxLength = 500
        Me.TextItem11.Name = "TextItem11"
        Me.TextItem11.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextItem11.ShowCutCopyPasteContextMenu = False
        Me.TextItem11.ShowCutCopyPasteContextMenuStrip = False
        Me.TextItem11.Size = New System.Drawing.Size(412, 50)
        Me.TextItem11.TabIndex = 1
        Me.TextItem11.Tag = "11"
        Me.TextItem11.Text = ""
        Me.TextItem11.UnderlineYOffset = 0
        Me.TextItem11.UseAccurateBaselineOffsetMethod = False
        Me.TextItem11.UseUndoCompatibleTextAccess = False
        '
        'TextItem12
        '
        Me.TextItem12.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextItem12.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextItem12.ContextMenuDefault = Nothing
        Me.TextItem12.ContextMenuStripDefault = Nothing
        Me.TextItem12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextItem12.ForeColor = System.Drawing.Color.Red
        Me.TextItem12.Location = New System.Drawing.Point(34, 71)
        Me.TextItem12.MaxLength = 500
        Me.TextItem12.Name = "TextItem12"
        Me.TextItem12.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextItem12.ShowCutCopyPasteContextMenu = False
        Me.TextItem12.ShowCutCopyPasteContextMenuStrip = False
        Me.TextItem12.Size = New System.Drawing.Size(412, 50)
        Me.TextItem12.TabIndex = 3
        Me.TextItem12.Tag = "12"
        Me.TextItem12.Text = ""
        Me.TextItem12.UnderlineYOffset = 0
        Me.TextItem12.UseAccurateBaselineOffsetMethod = False
        Me.TextItem12.UseUndoCompatibleTextAccess = False
        '
        'TextItem13
        '
        Me.TextItem13.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextItem13.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextItem13.ContextMenuDefault = Nothing
        Me.TextItem13.ContextMenuStripDefault = Nothing
        Me.TextItem13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextItem13.ForeColor = System.Drawing.Color.Red
        Me.TextItem13.Location = New System.Drawing.Point(34, 137)
        Me.TextItem13.MaxLength = 500
        Me.TextItem13.Name = "TextItem13"
        Me.TextItem13.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextItem13.ShowCutCopyPasteContextMenu = False
        Me.TextItem13.ShowCutCopyPasteContextMenuStrip = False
        Me.TextItem13.Size = New System.Drawing.Size(412, 50)
        Me.TextItem13.TabIndex = 5
        Me.TextItem13.Tag = "13"
        Me.TextItem13.Text = ""
        Me.TextItem13.UnderlineYOffset = 0
        Me.TextItem13.UseAccurateBaselineOffsetMethod = False
        Me.TextItem13.UseUndoCompatibleTextAccess = False
        '
        'TextItem14
        '
        Me.TextItem14.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextItem14.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextItem14.ContextMenuDefault = Nothing
        Me.TextItem14.ContextMenuStripDefault = Nothing
        Me.TextItem14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextItem14.ForeColor = System.Drawing.Color.Red
        Me.TextItem14.Location = New System.Drawing.Point(34, 203)
        Me.TextItem14.MaxLength = 500
        Me.TextItem14.Name = "TextItem14"
        Me.TextItem14.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextItem14.ShowCutCopyPasteContextMenu = False
        Me.TextItem14.ShowCutCopyPasteContextMenuStrip = False
        Me.TextItem14.Size = New System.Drawing.Size(412, 50)
        Me.TextItem14.TabIndex = 7
        Me.TextItem14.Tag = "14"
        Me.TextItem14.Text = ""
        Me.TextItem14.UnderlineYOffset = 0
        Me.TextItem14.UseAccurateBaselineOffsetMethod = False
        Me.TextItem14.UseUndoCompatibleTextAccess = False
        '
        'TextItem15
        '
        Me.TextItem15.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextItem15.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextItem15.ContextMenuDefault = Nothing
        Me.TextItem15.ContextMenuStripDefault = Nothing
        Me.TextItem15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextItem15.ForeColor = System.Drawing.Color.Red
        Me.TextItem15.Location = New System.Drawing.Point(34, 269)
        Me.TextItem15.MaxLength = 500
        Me.TextItem15.Name = "TextItem15"
        Me.TextItem15.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextItem15.ShowCutCopyPasteContextMenu = False
        Me.TextItem15.ShowCutCopyPasteContextMenuStrip = False
        Me.TextItem15.Size = New System.Drawing.Size(412, 50)
        Me.TextItem15.TabIndex = 9
        Me.TextItem15.Tag = "15"
        Me.TextItem15.Text = ""
        Me.TextItem15.UnderlineYOffset = 0
        Me.TextItem15.UseAccurateBaselineOffsetMethod = False
        Me.TextItem15.UseUndoCompatibleTextAccess = False
        '
        'LabelItemTitle
        '
        Me.LabelItemTitle.AutoSize = True
        Me.LabelItemTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelItemTitle.Location = New System.Drawing.Point(4, 4)
        Me.LabelItemTitle.Name = "LabelItemTitle"
        Me.LabelItemTitle.Size = New System.Drawing.Size(46, 25)
        Me.LabelItemTitle.TabIndex = 0
        Me.LabelItemTitle.Text = "List"
        '
        'LabelTipHiddenText
        '
        Me.LabelTipHiddenText.AutoSize = True
        Me.LabelTipHiddenText.BackColor = System.Drawing.Color.Transparent
        Me.LabelTipHiddenText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelTipHiddenText.ForeColor = System.Drawing.Color.RoyalBlue
        Me.MySuperTooltip1.SetSuperTooltip(Me.LabelTipHiddenText, New DevComponents.DotNetBar.SuperTooltipInfo("Hidden Text", "<a href=""Header"">Click here </a>for more help.", "To hide text on test document and show on answer key, wrap the text in double curly" & _
                    " braces." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Example: {{text}}", Nothing, CType(resources.GetObject("LabelTipHiddenText.SuperTooltip"), System.Drawing.Image), CType(18, DevComponents.DotNetBar.eTooltipColor), True, False, New System.Drawing.Size(0, 0)))
        Me.LabelTipHiddenText.Location = New System.Drawing.Point(7, 215)
        Me.LabelTipHiddenText.Name = "LabelTipHiddenText"
        Me.LabelTipHiddenText.Size = New System.Drawing.Size(102, 13)
        Me.LabelTipHiddenText.TabIndex = 13
        Me.LabelTipHiddenText.Text = "Tip: Hidden Text"
        Me.LabelTipHiddenText.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ButtonPictureQuestion
        '
        Me.ButtonPictureQuestion.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonPictureQuestion.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonPictureQuestion.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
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
        Me.LabelLevel.ForeColor = System.Drawing.SystemColors.ControlText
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
        Me.LabelCategory.ForeColor = System.Drawing.SystemColors.ControlText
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
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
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
        Me.CheckBoxKeepTogether.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CheckBoxKeepTogether.Location = New System.Drawing.Point(58, 241)
        Me.CheckBoxKeepTogether.Name = "CheckBoxKeepTogether"
        Me.CheckBoxKeepTogether.Size = New System.Drawing.Size(93, 17)
        Me.CheckBoxKeepTogether.TabIndex = 15
        Me.CheckBoxKeepTogether.Text = "Keep together"
        Me.CheckBoxKeepTogether.UseVisualStyleBackColor = True
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(7, 38)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(39, 13)
        Me.Label19.TabIndex = 1
        Me.Label19.Text = "Marks:"
        '
        'TextItem10
        '
        Me.TextItem10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextItem10.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextItem10.ContextMenuDefault = Nothing
        Me.TextItem10.ContextMenuStripDefault = Nothing
        Me.TextItem10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextItem10.ForeColor = System.Drawing.Color.Red
        Me.TextItem10.Location = New System.Drawing.Point(34, 859)
        Me.TextItem10.MaxLength = 500
        Me.TextItem10.Name = "TextItem10"
        Me.TextItem10.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextItem10.ShowCutCopyPasteContextMenu = False
        Me.TextItem10.ShowCutCopyPasteContextMenuStrip = False
        Me.TextItem10.Size = New System.Drawing.Size(412, 50)
        Me.TextItem10.TabIndex = 35
        Me.TextItem10.Tag = "10"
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
        Me.TextItem9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextItem9.ForeColor = System.Drawing.Color.Red
        Me.TextItem9.Location = New System.Drawing.Point(34, 793)
        Me.TextItem9.MaxLength = 500
        Me.TextItem9.Name = "TextItem9"
        Me.TextItem9.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextItem9.ShowCutCopyPasteContextMenu = False
        Me.TextItem9.ShowCutCopyPasteContextMenuStrip = False
        Me.TextItem9.Size = New System.Drawing.Size(412, 50)
        Me.TextItem9.TabIndex = 33
        Me.TextItem9.Tag = "9"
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
        Me.TextItem8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextItem8.ForeColor = System.Drawing.Color.Red
        Me.TextItem8.Location = New System.Drawing.Point(34, 727)
        Me.TextItem8.MaxLength = 500
        Me.TextItem8.Name = "TextItem8"
        Me.TextItem8.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextItem8.ShowCutCopyPasteContextMenu = False
        Me.TextItem8.ShowCutCopyPasteContextMenuStrip = False
        Me.TextItem8.Size = New System.Drawing.Size(412, 50)
        Me.TextItem8.TabIndex = 31
        Me.TextItem8.Tag = "8"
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
        Me.TextItem6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextItem6.ForeColor = System.Drawing.Color.Red
        Me.TextItem6.Location = New System.Drawing.Point(34, 595)
        Me.TextItem6.MaxLength = 500
        Me.TextItem6.Name = "TextItem6"
        Me.TextItem6.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextItem6.ShowCutCopyPasteContextMenu = False
        Me.TextItem6.ShowCutCopyPasteContextMenuStrip = False
        Me.TextItem6.Size = New System.Drawing.Size(412, 50)
        Me.TextItem6.TabIndex = 27
        Me.TextItem6.Tag = "6"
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
        Me.TextItem7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextItem7.ForeColor = System.Drawing.Color.Red
        Me.TextItem7.Location = New System.Drawing.Point(34, 661)
        Me.TextItem7.MaxLength = 500
        Me.TextItem7.Name = "TextItem7"
        Me.TextItem7.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextItem7.ShowCutCopyPasteContextMenu = False
        Me.TextItem7.ShowCutCopyPasteContextMenuStrip = False
        Me.TextItem7.Size = New System.Drawing.Size(412, 50)
        Me.TextItem7.TabIndex = 29
        Me.TextItem7.Tag = "7"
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
        Me.TextItem5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextItem5.ForeColor = System.Drawing.Color.Red
        Me.TextItem5.Location = New System.Drawing.Point(34, 529)
        Me.TextItem5.MaxLength = 500
        Me.TextItem5.Name = "TextItem5"
        Me.TextItem5.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextItem5.ShowCutCopyPasteContextMenu = False
        Me.TextItem5.ShowCutCopyPasteContextMenuStrip = False
        Me.TextItem5.Size = New System.Drawing.Size(412, 50)
        Me.TextItem5.TabIndex = 25
        Me.TextItem5.Tag = "5"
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
        Me.TextItem4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextItem4.ForeColor = System.Drawing.Color.Red
        Me.TextItem4.Location = New System.Drawing.Point(34, 463)
        Me.TextItem4.MaxLength = 500
        Me.TextItem4.Name = "TextItem4"
        Me.TextItem4.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextItem4.ShowCutCopyPasteContextMenu = False
        Me.TextItem4.ShowCutCopyPasteContextMenuStrip = False
        Me.TextItem4.Size = New System.Drawing.Size(412, 50)
        Me.TextItem4.TabIndex = 23
        Me.TextItem4.Tag = "4"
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
        Me.TextItem3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextItem3.ForeColor = System.Drawing.Color.Red
        Me.TextItem3.Location = New System.Drawing.Point(34, 397)
        Me.TextItem3.MaxLength = 500
        Me.TextItem3.Name = "TextItem3"
        Me.TextItem3.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextItem3.ShowCutCopyPasteContextMenu = False
        Me.TextItem3.ShowCutCopyPasteContextMenuStrip = False
        Me.TextItem3.Size = New System.Drawing.Size(412, 50)
        Me.TextItem3.TabIndex = 21
        Me.TextItem3.Tag = "3"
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
        Me.TextItem2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextItem2.ForeColor = System.Drawing.Color.Red
        Me.TextItem2.Location = New System.Drawing.Point(34, 331)
        Me.TextItem2.MaxLength = 500
        Me.TextItem2.Name = "TextItem2"
        Me.TextItem2.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextItem2.ShowCutCopyPasteContextMenu = False
        Me.TextItem2.ShowCutCopyPasteContextMenuStrip = False
        Me.TextItem2.Size = New System.Drawing.Size(412, 50)
        Me.TextItem2.TabIndex = 19
        Me.TextItem2.Tag = "2"
        Me.TextItem2.Text = ""
        Me.TextItem2.UnderlineYOffset = 0
        Me.TextItem2.UseAccurateBaselineOffsetMethod = False
        Me.TextItem2.UseUndoCompatibleTextAccess = False
        '
        'TextItem1
        '
        Me.TextItem1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextItem1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextItem1.ContextMenuDefault = Nothing
        Me.TextItem1.ContextMenuStripDefault = Nothing
        Me.TextItem1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextItem1.ForeColor = System.Drawing.Color.Red
        Me.TextItem1.Location = New System.Drawing.Point(34, 265)
        Me.TextItem1.MaxLength = 500
        Me.TextItem1.Name = "TextItem1"
        Me.TextItem1.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextItem1.ShowCutCopyPasteContextMenu = False
        Me.TextItem1.ShowCutCopyPasteContextMenuStrip = False
        Me.TextItem1.Size = New System.Drawing.Size(412, 50)
        Me.TextItem1.TabIndex = 17
        Me.TextItem1.Tag = "1"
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
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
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
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(7, 242)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(45, 13)
        Me.Label17.TabIndex = 14
        Me.Label17.Text = "Answer:"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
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
        'UItemList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.Controls.Add(Me.Panel1)
        Me.Name = "UItemList"
        Me.Size = New System.Drawing.Size(460, 1300)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
