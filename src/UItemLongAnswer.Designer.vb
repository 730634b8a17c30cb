Namespace ZallaLor.ValraVo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UItemLongAnswer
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
    Friend WithEvents LabelQuestion As System.Windows.Forms.Label
    Friend WithEvents RichTextBoxQuestion As ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents LabelQuestionPicture As System.Windows.Forms.Label
    Friend WithEvents PictureBoxQuestion As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonPictureQuestion As DevComponents.DotNetBar.ButtonX
    Friend WithEvents LabelQuestionAlign As System.Windows.Forms.Label
    Friend WithEvents ComboBoxAlignment As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBoxKeepTogether As System.Windows.Forms.CheckBox
    Friend WithEvents LabelExtraLines As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownExtraLines As System.Windows.Forms.NumericUpDown
    Friend WithEvents LabelAnswer As System.Windows.Forms.Label
    Friend WithEvents RichTextBoxAnswer As ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents LabelAnswerPicture As System.Windows.Forms.Label
    Friend WithEvents PictureBoxAnswer As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonPictureAnswer As DevComponents.DotNetBar.ButtonX
    Friend WithEvents LabelAnswerAlign As System.Windows.Forms.Label
    Friend WithEvents ComboBoxAlignmentAnswer As System.Windows.Forms.ComboBox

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
        Me.LabelQuestion = New System.Windows.Forms.Label
        Me.RichTextBoxQuestion = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
        Me.LabelQuestionPicture = New System.Windows.Forms.Label
        Me.PictureBoxQuestion = New System.Windows.Forms.PictureBox
        Me.ButtonPictureQuestion = New DevComponents.DotNetBar.ButtonX
        Me.LabelQuestionAlign = New System.Windows.Forms.Label
        Me.ComboBoxAlignment = New System.Windows.Forms.ComboBox
        Me.CheckBoxKeepTogether = New System.Windows.Forms.CheckBox
        Me.LabelExtraLines = New System.Windows.Forms.Label
        Me.NumericUpDownExtraLines = New System.Windows.Forms.NumericUpDown
        Me.LabelAnswer = New System.Windows.Forms.Label
        Me.RichTextBoxAnswer = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
        Me.LabelAnswerPicture = New System.Windows.Forms.Label
        Me.PictureBoxAnswer = New System.Windows.Forms.PictureBox
        Me.ButtonPictureAnswer = New DevComponents.DotNetBar.ButtonX
        Me.LabelAnswerAlign = New System.Windows.Forms.Label
        Me.ComboBoxAlignmentAnswer = New System.Windows.Forms.ComboBox
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBoxQuestion, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownExtraLines, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxAnswer, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.Panel1.Controls.Add(Me.LabelQuestion)
        Me.Panel1.Controls.Add(Me.RichTextBoxQuestion)
        Me.Panel1.Controls.Add(Me.LabelQuestionPicture)
        Me.Panel1.Controls.Add(Me.PictureBoxQuestion)
        Me.Panel1.Controls.Add(Me.ButtonPictureQuestion)
        Me.Panel1.Controls.Add(Me.LabelQuestionAlign)
        Me.Panel1.Controls.Add(Me.ComboBoxAlignment)
        Me.Panel1.Controls.Add(Me.CheckBoxKeepTogether)
        Me.Panel1.Controls.Add(Me.LabelExtraLines)
        Me.Panel1.Controls.Add(Me.NumericUpDownExtraLines)
        Me.Panel1.Controls.Add(Me.LabelAnswer)
        Me.Panel1.Controls.Add(Me.RichTextBoxAnswer)
        Me.Panel1.Controls.Add(Me.LabelAnswerPicture)
        Me.Panel1.Controls.Add(Me.PictureBoxAnswer)
        Me.Panel1.Controls.Add(Me.ButtonPictureAnswer)
        Me.Panel1.Controls.Add(Me.LabelAnswerAlign)
        Me.Panel1.Controls.Add(Me.ComboBoxAlignmentAnswer)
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
        Me.LabelItemTitle.Size = New System.Drawing.Size(130, 25)
        Me.LabelItemTitle.TabIndex = 0
        Me.LabelItemTitle.Text = "Long Answer"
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
        'LabelQuestion
        '
        Me.LabelQuestion.AutoSize = True
        Me.LabelQuestion.Location = New System.Drawing.Point(7, 90)
        Me.LabelQuestion.Name = "LabelQuestion"
        Me.LabelQuestion.Size = New System.Drawing.Size(52, 13)
        Me.LabelQuestion.TabIndex = 7
        Me.LabelQuestion.Text = "Question:"
        '
        'RichTextBoxQuestion
        '
        Me.RichTextBoxQuestion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RichTextBoxQuestion.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RichTextBoxQuestion.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RichTextBoxQuestion.Location = New System.Drawing.Point(10, 107)
        Me.RichTextBoxQuestion.MaxLength = 1000
        Me.RichTextBoxQuestion.Name = "RichTextBoxQuestion"
        Me.RichTextBoxQuestion.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.RichTextBoxQuestion.Size = New System.Drawing.Size(332, 104)
        Me.RichTextBoxQuestion.TabIndex = 8
        Me.RichTextBoxQuestion.Text = ""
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
        'CheckBoxKeepTogether
        '
        Me.CheckBoxKeepTogether.AutoSize = True
        Me.CheckBoxKeepTogether.Location = New System.Drawing.Point(10, 222)
        Me.CheckBoxKeepTogether.Name = "CheckBoxKeepTogether"
        Me.CheckBoxKeepTogether.Size = New System.Drawing.Size(93, 17)
        Me.CheckBoxKeepTogether.TabIndex = 14
        Me.CheckBoxKeepTogether.Text = "Keep together"
        Me.CheckBoxKeepTogether.UseVisualStyleBackColor = True
        '
        'LabelExtraLines
        '
        Me.LabelExtraLines.AutoSize = True
        Me.LabelExtraLines.Location = New System.Drawing.Point(150, 223)
        Me.LabelExtraLines.Name = "LabelExtraLines"
        Me.LabelExtraLines.Size = New System.Drawing.Size(60, 13)
        Me.LabelExtraLines.TabIndex = 15
        Me.LabelExtraLines.Text = "Extra lines:"
        '
        'NumericUpDownExtraLines
        '
        Me.NumericUpDownExtraLines.Location = New System.Drawing.Point(215, 220)
        Me.NumericUpDownExtraLines.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.NumericUpDownExtraLines.Name = "NumericUpDownExtraLines"
        Me.NumericUpDownExtraLines.Size = New System.Drawing.Size(45, 20)
        Me.NumericUpDownExtraLines.TabIndex = 16
        '
        'LabelAnswer
        '
        Me.LabelAnswer.AutoSize = True
        Me.LabelAnswer.Location = New System.Drawing.Point(7, 252)
        Me.LabelAnswer.Name = "LabelAnswer"
        Me.LabelAnswer.Size = New System.Drawing.Size(45, 13)
        Me.LabelAnswer.TabIndex = 17
        Me.LabelAnswer.Text = "Answer:"
        '
        'RichTextBoxAnswer
        '
        Me.RichTextBoxAnswer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RichTextBoxAnswer.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RichTextBoxAnswer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RichTextBoxAnswer.Location = New System.Drawing.Point(10, 269)
        Me.RichTextBoxAnswer.MaxLength = 5000
        Me.RichTextBoxAnswer.Name = "RichTextBoxAnswer"
        Me.RichTextBoxAnswer.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.RichTextBoxAnswer.Size = New System.Drawing.Size(332, 104)
        Me.RichTextBoxAnswer.TabIndex = 18
        Me.RichTextBoxAnswer.Text = ""
        '
        'LabelAnswerPicture
        '
        Me.LabelAnswerPicture.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelAnswerPicture.AutoSize = True
        Me.LabelAnswerPicture.Location = New System.Drawing.Point(355, 253)
        Me.LabelAnswerPicture.Name = "LabelAnswerPicture"
        Me.LabelAnswerPicture.Size = New System.Drawing.Size(43, 13)
        Me.LabelAnswerPicture.TabIndex = 19
        Me.LabelAnswerPicture.Text = "Answer picture:"
        '
        'PictureBoxAnswer
        '
        Me.PictureBoxAnswer.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBoxAnswer.BackColor = System.Drawing.Color.White
        Me.PictureBoxAnswer.Location = New System.Drawing.Point(358, 269)
        Me.PictureBoxAnswer.Name = "PictureBoxAnswer"
        Me.PictureBoxAnswer.Size = New System.Drawing.Size(60, 60)
        Me.PictureBoxAnswer.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxAnswer.TabIndex = 20
        Me.PictureBoxAnswer.TabStop = False
        '
        'ButtonPictureAnswer
        '
        Me.ButtonPictureAnswer.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonPictureAnswer.Image = My.Resources.Image16
        Me.ButtonPictureAnswer.Location = New System.Drawing.Point(424, 305)
        Me.ButtonPictureAnswer.Name = "ButtonPictureAnswer"
        Me.ButtonPictureAnswer.Size = New System.Drawing.Size(24, 24)
        Me.ButtonPictureAnswer.TabIndex = 21
        '
        'LabelAnswerAlign
        '
        Me.LabelAnswerAlign.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelAnswerAlign.AutoSize = True
        Me.LabelAnswerAlign.Location = New System.Drawing.Point(355, 336)
        Me.LabelAnswerAlign.Name = "LabelAnswerAlign"
        Me.LabelAnswerAlign.Size = New System.Drawing.Size(68, 13)
        Me.LabelAnswerAlign.TabIndex = 22
        Me.LabelAnswerAlign.Text = "Picture align:"
        '
        'ComboBoxAlignmentAnswer
        '
        Me.ComboBoxAlignmentAnswer.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBoxAlignmentAnswer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxAlignmentAnswer.FormattingEnabled = True
        Me.ComboBoxAlignmentAnswer.Items.AddRange(New Object() {"Top Left", "Top Center", "Top Right", "Left of Text", "Right of Text", "Bottom Left", "Bottom Center", "Bottom Right"})
        Me.ComboBoxAlignmentAnswer.Location = New System.Drawing.Point(358, 352)
        Me.ComboBoxAlignmentAnswer.Name = "ComboBoxAlignmentAnswer"
        Me.ComboBoxAlignmentAnswer.Size = New System.Drawing.Size(92, 21)
        Me.ComboBoxAlignmentAnswer.TabIndex = 23
        '
        'UItemLongAnswer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.Controls.Add(Me.Panel1)
        Me.Name = "UItemLongAnswer"
        Me.Size = New System.Drawing.Size(460, 390)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBoxQuestion, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownExtraLines, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxAnswer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
