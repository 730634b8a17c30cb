Namespace ZallaLor.ValraVo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UItemFillBlank
    Inherits UTextItem

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents LabelItemTitle As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TextMarks As ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents LabelLevel As System.Windows.Forms.Label
    Friend WithEvents TextLevel As ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents LabelCategory As System.Windows.Forms.Label
    Friend WithEvents TextCategory As ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents LabelAnswer As System.Windows.Forms.Label
    Friend WithEvents TextAnswer As ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents LabelQuestionPicture As System.Windows.Forms.Label
    Friend WithEvents PictureBoxQuestion As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonPictureQuestion As DevComponents.DotNetBar.ButtonX
    Friend WithEvents LabelQuestionAlign As System.Windows.Forms.Label
    Friend WithEvents ComboBoxAlignment As System.Windows.Forms.ComboBox
    Friend WithEvents ButtonMakeBlank As System.Windows.Forms.Button
    Friend WithEvents ButtonRemoveBlank As System.Windows.Forms.Button
    Friend WithEvents LabelLineLength As System.Windows.Forms.Label
    Friend WithEvents ComboBoxLineLength As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBoxKeepTogether As System.Windows.Forms.CheckBox
    Friend WithEvents LabelQuestion As System.Windows.Forms.Label
    Friend WithEvents TextQuestion As ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.LabelItemTitle = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.TextMarks = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
        Me.LabelLevel = New System.Windows.Forms.Label
        Me.TextLevel = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
        Me.LabelCategory = New System.Windows.Forms.Label
        Me.TextCategory = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
        Me.LabelAnswer = New System.Windows.Forms.Label
        Me.TextAnswer = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
        Me.LabelQuestionPicture = New System.Windows.Forms.Label
        Me.PictureBoxQuestion = New System.Windows.Forms.PictureBox
        Me.ButtonPictureQuestion = New DevComponents.DotNetBar.ButtonX
        Me.LabelQuestionAlign = New System.Windows.Forms.Label
        Me.ComboBoxAlignment = New System.Windows.Forms.ComboBox
        Me.ButtonMakeBlank = New System.Windows.Forms.Button
        Me.ButtonRemoveBlank = New System.Windows.Forms.Button
        Me.LabelLineLength = New System.Windows.Forms.Label
        Me.ComboBoxLineLength = New System.Windows.Forms.ComboBox
        Me.CheckBoxKeepTogether = New System.Windows.Forms.CheckBox
        Me.LabelQuestion = New System.Windows.Forms.Label
        Me.TextQuestion = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBoxQuestion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RapidSpell1
        '
        Me.RapidSpell1.AutoCorrectEnabled = False
        Me.RapidSpell1.IgnoreIncorrectSentenceCapitalization = True
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.AutoScrollMargin = New System.Drawing.Size(10, 10)
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.Panel1.Controls.Add(Me.LabelItemTitle)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.TextMarks)
        Me.Panel1.Controls.Add(Me.LabelLevel)
        Me.Panel1.Controls.Add(Me.TextLevel)
        Me.Panel1.Controls.Add(Me.LabelCategory)
        Me.Panel1.Controls.Add(Me.TextCategory)
        Me.Panel1.Controls.Add(Me.LabelAnswer)
        Me.Panel1.Controls.Add(Me.TextAnswer)
        Me.Panel1.Controls.Add(Me.LabelQuestionPicture)
        Me.Panel1.Controls.Add(Me.PictureBoxQuestion)
        Me.Panel1.Controls.Add(Me.ButtonPictureQuestion)
        Me.Panel1.Controls.Add(Me.LabelQuestionAlign)
        Me.Panel1.Controls.Add(Me.ComboBoxAlignment)
        Me.Panel1.Controls.Add(Me.ButtonMakeBlank)
        Me.Panel1.Controls.Add(Me.ButtonRemoveBlank)
        Me.Panel1.Controls.Add(Me.LabelLineLength)
        Me.Panel1.Controls.Add(Me.ComboBoxLineLength)
        Me.Panel1.Controls.Add(Me.CheckBoxKeepTogether)
        Me.Panel1.Controls.Add(Me.LabelQuestion)
        Me.Panel1.Controls.Add(Me.TextQuestion)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(460, 390)
        Me.Panel1.TabIndex = 0
        '
        'LabelItemTitle
        '
        Me.LabelItemTitle.AutoSize = True
        Me.LabelItemTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelItemTitle.Location = New System.Drawing.Point(4, 4)
        Me.LabelItemTitle.Name = "LabelItemTitle"
        Me.LabelItemTitle.Size = New System.Drawing.Size(180, 25)
        Me.LabelItemTitle.TabIndex = 0
        Me.LabelItemTitle.Text = "Fill-in-the-Blanks"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(7, 38)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(39, 13)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "Marks:"
        '
        'TextMarks
        '
        Me.TextMarks.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextMarks.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextMarks.Location = New System.Drawing.Point(10, 55)
        Me.TextMarks.MaxLength = 3
        Me.TextMarks.Multiline = False
        Me.TextMarks.Name = "TextMarks"
        Me.TextMarks.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.TextMarks.Size = New System.Drawing.Size(30, 22)
        Me.TextMarks.TabIndex = 2
        Me.TextMarks.Text = "1"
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
        'TextLevel
        '
        Me.TextLevel.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextLevel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextLevel.Location = New System.Drawing.Point(56, 55)
        Me.TextLevel.MaxLength = 20
        Me.TextLevel.Multiline = False
        Me.TextLevel.Name = "TextLevel"
        Me.TextLevel.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.TextLevel.Size = New System.Drawing.Size(150, 22)
        Me.TextLevel.TabIndex = 4
        Me.TextLevel.Text = ""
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
        'TextCategory
        '
        Me.TextCategory.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextCategory.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextCategory.Location = New System.Drawing.Point(222, 55)
        Me.TextCategory.MaxLength = 50
        Me.TextCategory.Multiline = False
        Me.TextCategory.Name = "TextCategory"
        Me.TextCategory.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.TextCategory.Size = New System.Drawing.Size(224, 22)
        Me.TextCategory.TabIndex = 6
        Me.TextCategory.Text = ""
        '
        'LabelAnswer
        '
        Me.LabelAnswer.AutoSize = True
        Me.LabelAnswer.Location = New System.Drawing.Point(7, 90)
        Me.LabelAnswer.Name = "LabelAnswer"
        Me.LabelAnswer.Size = New System.Drawing.Size(240, 13)
        Me.LabelAnswer.TabIndex = 7
        Me.LabelAnswer.Text = "Sentence (select a word and click Make Blank):"
        '
        'TextAnswer
        '
        Me.TextAnswer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextAnswer.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextAnswer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextAnswer.Location = New System.Drawing.Point(10, 107)
        Me.TextAnswer.MaxLength = 1000
        Me.TextAnswer.Name = "TextAnswer"
        Me.TextAnswer.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextAnswer.Size = New System.Drawing.Size(332, 104)
        Me.TextAnswer.TabIndex = 8
        Me.TextAnswer.Text = ""
        '
        'LabelQuestionPicture
        '
        Me.LabelQuestionPicture.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelQuestionPicture.AutoSize = True
        Me.LabelQuestionPicture.Location = New System.Drawing.Point(355, 91)
        Me.LabelQuestionPicture.Name = "LabelQuestionPicture"
        Me.LabelQuestionPicture.Size = New System.Drawing.Size(43, 13)
        Me.LabelQuestionPicture.TabIndex = 9
        Me.LabelQuestionPicture.Text = "Picture:"
        '
        'PictureBoxQuestion
        '
        Me.PictureBoxQuestion.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBoxQuestion.BackColor = System.Drawing.Color.White
        Me.PictureBoxQuestion.Location = New System.Drawing.Point(358, 107)
        Me.PictureBoxQuestion.Name = "PictureBoxQuestion"
        Me.PictureBoxQuestion.Size = New System.Drawing.Size(60, 60)
        Me.PictureBoxQuestion.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxQuestion.TabIndex = 10
        Me.PictureBoxQuestion.TabStop = False
        '
        'ButtonPictureQuestion
        '
        Me.ButtonPictureQuestion.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonPictureQuestion.Image = My.Resources.Image16
        Me.ButtonPictureQuestion.Location = New System.Drawing.Point(424, 143)
        Me.ButtonPictureQuestion.Name = "ButtonPictureQuestion"
        Me.ButtonPictureQuestion.Size = New System.Drawing.Size(24, 24)
        Me.ButtonPictureQuestion.TabIndex = 11
        '
        'LabelQuestionAlign
        '
        Me.LabelQuestionAlign.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelQuestionAlign.AutoSize = True
        Me.LabelQuestionAlign.Location = New System.Drawing.Point(355, 174)
        Me.LabelQuestionAlign.Name = "LabelQuestionAlign"
        Me.LabelQuestionAlign.Size = New System.Drawing.Size(68, 13)
        Me.LabelQuestionAlign.TabIndex = 12
        Me.LabelQuestionAlign.Text = "Picture align:"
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
        Me.ComboBoxAlignment.TabIndex = 13
        '
        'ButtonMakeBlank
        '
        Me.ButtonMakeBlank.Location = New System.Drawing.Point(10, 217)
        Me.ButtonMakeBlank.Name = "ButtonMakeBlank"
        Me.ButtonMakeBlank.Size = New System.Drawing.Size(90, 23)
        Me.ButtonMakeBlank.TabIndex = 14
        Me.ButtonMakeBlank.Text = "Make Blank"
        Me.ButtonMakeBlank.UseVisualStyleBackColor = True
        '
        'ButtonRemoveBlank
        '
        Me.ButtonRemoveBlank.Location = New System.Drawing.Point(106, 217)
        Me.ButtonRemoveBlank.Name = "ButtonRemoveBlank"
        Me.ButtonRemoveBlank.Size = New System.Drawing.Size(90, 23)
        Me.ButtonRemoveBlank.TabIndex = 15
        Me.ButtonRemoveBlank.Text = "Remove Blank"
        Me.ButtonRemoveBlank.UseVisualStyleBackColor = True
        '
        'LabelLineLength
        '
        Me.LabelLineLength.AutoSize = True
        Me.LabelLineLength.Location = New System.Drawing.Point(205, 222)
        Me.LabelLineLength.Name = "LabelLineLength"
        Me.LabelLineLength.Size = New System.Drawing.Size(56, 13)
        Me.LabelLineLength.TabIndex = 16
        Me.LabelLineLength.Text = "Blank line:"
        '
        'ComboBoxLineLength
        '
        Me.ComboBoxLineLength.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxLineLength.FormattingEnabled = True
        Me.ComboBoxLineLength.Items.AddRange(New Object() {"Short", "Standard", "Long"})
        Me.ComboBoxLineLength.Location = New System.Drawing.Point(265, 218)
        Me.ComboBoxLineLength.Name = "ComboBoxLineLength"
        Me.ComboBoxLineLength.Size = New System.Drawing.Size(77, 21)
        Me.ComboBoxLineLength.TabIndex = 17
        '
        'CheckBoxKeepTogether
        '
        Me.CheckBoxKeepTogether.AutoSize = True
        Me.CheckBoxKeepTogether.Location = New System.Drawing.Point(10, 248)
        Me.CheckBoxKeepTogether.Name = "CheckBoxKeepTogether"
        Me.CheckBoxKeepTogether.Size = New System.Drawing.Size(93, 17)
        Me.CheckBoxKeepTogether.TabIndex = 18
        Me.CheckBoxKeepTogether.Text = "Keep together"
        Me.CheckBoxKeepTogether.UseVisualStyleBackColor = True
        '
        'LabelQuestion
        '
        Me.LabelQuestion.AutoSize = True
        Me.LabelQuestion.Location = New System.Drawing.Point(7, 275)
        Me.LabelQuestion.Name = "LabelQuestion"
        Me.LabelQuestion.Size = New System.Drawing.Size(104, 13)
        Me.LabelQuestion.TabIndex = 19
        Me.LabelQuestion.Text = "Question as printed:"
        '
        'TextQuestion
        '
        Me.TextQuestion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextQuestion.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextQuestion.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextQuestion.Location = New System.Drawing.Point(10, 292)
        Me.TextQuestion.MaxLength = 5000
        Me.TextQuestion.ReadOnly = True
        Me.TextQuestion.Name = "TextQuestion"
        Me.TextQuestion.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextQuestion.Size = New System.Drawing.Size(332, 80)
        Me.TextQuestion.TabIndex = 20
        Me.TextQuestion.Text = ""
        '
        'UItemFillBlank
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.Controls.Add(Me.Panel1)
        Me.Name = "UItemFillBlank"
        Me.Size = New System.Drawing.Size(460, 390)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBoxQuestion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
