Namespace ZallaLor.ValraVo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UItemShortAnswer
    Inherits ZallaLor.ValraVo.UTextItem

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
            If disposing AndAlso _answerImage IsNot Nothing Then
                _answerImage.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents PictureBoxQuestion As System.Windows.Forms.PictureBox
    Friend WithEvents TextAnswer As ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents TextMarks As ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents CheckBoxKeepTogether As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxAlignment As System.Windows.Forms.ComboBox
    Friend WithEvents TextLevel As ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents LabelLevel As System.Windows.Forms.Label
    Friend WithEvents TextCategory As ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents LabelCategory As System.Windows.Forms.Label
    Friend WithEvents ButtonPictureQuestion As DevComponents.DotNetBar.ButtonX
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownExtraLines As System.Windows.Forms.NumericUpDown
    Friend WithEvents MySuperTooltip1 As ZallaLor.ValraVo.MySuperTooltip
    Friend WithEvents ButtonXAutoTags As DevComponents.DotNetBar.ButtonX
    Friend WithEvents TextQuestion As ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents PictureBoxAnswer As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonPictureAnswer As DevComponents.DotNetBar.ButtonX
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxAlignmentAnswer As System.Windows.Forms.ComboBox

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(UItemShortAnswer))
        Me.PictureBoxQuestion = New System.Windows.Forms.PictureBox
        Me.TextMarks = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
        Me.TextQuestion = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
        Me.TextAnswer = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.ButtonXAutoTags = New DevComponents.DotNetBar.ButtonX
        Me.Label6 = New System.Windows.Forms.Label
        Me.NumericUpDownExtraLines = New System.Windows.Forms.NumericUpDown
        Me.TextCategory = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
        Me.TextLevel = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
        Me.LabelCategory = New System.Windows.Forms.Label
        Me.LabelLevel = New System.Windows.Forms.Label
        Me.ButtonPictureQuestion = New DevComponents.DotNetBar.ButtonX
        Me.ComboBoxAlignment = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.CheckBoxKeepTogether = New System.Windows.Forms.CheckBox
        Me.MySuperTooltip1 = New ZallaLor.ValraVo.MySuperTooltip
        Me.PictureBoxAnswer = New System.Windows.Forms.PictureBox
        Me.ButtonPictureAnswer = New DevComponents.DotNetBar.ButtonX
        Me.Label7 = New System.Windows.Forms.Label
        Me.ComboBoxAlignmentAnswer = New System.Windows.Forms.ComboBox
        CType(Me.PictureBoxQuestion, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxAnswer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.NumericUpDownExtraLines, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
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
        Me.PictureBoxQuestion.TabIndex = 65
        Me.PictureBoxQuestion.TabStop = False
        '
        'TextMarks
        '
        Me.TextMarks.ContextMenuDefault = Nothing
        Me.TextMarks.ContextMenuStripDefault = Nothing
        Me.TextMarks.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        Me.TextQuestion.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        'TextAnswer
        '
        Me.TextAnswer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextAnswer.ContextMenuDefault = Nothing
        Me.TextAnswer.ContextMenuStripDefault = Nothing
        Me.TextAnswer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextAnswer.ForeColor = System.Drawing.Color.Red
        Me.TextAnswer.Location = New System.Drawing.Point(10, 215)
        Me.TextAnswer.MaxLength = 500
        Me.TextAnswer.Name = "TextAnswer"
        Me.TextAnswer.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextAnswer.ShowCutCopyPasteContextMenu = False
        Me.TextAnswer.ShowCutCopyPasteContextMenuStrip = False
        Me.TextAnswer.Size = New System.Drawing.Size(342, 122)
        Me.TextAnswer.TabIndex = 14
        Me.TextAnswer.Text = ""
        Me.TextAnswer.UnderlineYOffset = 0
        Me.TextAnswer.UseAccurateBaselineOffsetMethod = False
        Me.TextAnswer.UseUndoCompatibleTextAccess = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(7, 58)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(52, 13)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Question:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(7, 193)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(45, 13)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "Answer:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(7, 6)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(39, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Marks:"
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(355, 58)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(43, 13)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Picture:"
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.AutoScrollMargin = New System.Drawing.Size(10, 10)
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.Panel1.Controls.Add(Me.ButtonXAutoTags)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.NumericUpDownExtraLines)
        Me.Panel1.Controls.Add(Me.TextCategory)
        Me.Panel1.Controls.Add(Me.TextLevel)
        Me.Panel1.Controls.Add(Me.LabelCategory)
        Me.Panel1.Controls.Add(Me.LabelLevel)
        Me.Panel1.Controls.Add(Me.ButtonPictureQuestion)
        Me.Panel1.Controls.Add(Me.ComboBoxAlignment)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.CheckBoxKeepTogether)
        Me.Panel1.Controls.Add(Me.TextMarks)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.PictureBoxQuestion)
        Me.Panel1.Controls.Add(Me.TextQuestion)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.TextAnswer)
        Me.Panel1.Controls.Add(Me.PictureBoxAnswer)
        Me.Panel1.Controls.Add(Me.ButtonPictureAnswer)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.ComboBoxAlignmentAnswer)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(460, 365)
        Me.Panel1.TabIndex = 0
        '
        'ButtonXAutoTags
        '
        Me.ButtonXAutoTags.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonXAutoTags.ColorTable = DevComponents.DotNetBar.eButtonColor.Flat
        Me.ButtonXAutoTags.FocusCuesEnabled = False
        Me.ButtonXAutoTags.Image = My.Resources.Resources.Help_3
        Me.ButtonXAutoTags.Location = New System.Drawing.Point(422, 190)
        Me.ButtonXAutoTags.Name = "ButtonXAutoTags"
        Me.ButtonXAutoTags.Size = New System.Drawing.Size(24, 23)
        Me.ButtonXAutoTags.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.MySuperTooltip1.SetSuperTooltip(Me.ButtonXAutoTags, New DevComponents.DotNetBar.SuperTooltipInfo("Extra Answer Lines", "<a href=""Header"">Click here </a>for more help.", "Sets the number of additional answer lines. The base number of answer lines is dete" & _
                        "rmined by the length of the answer text.", Nothing, CType(resources.GetObject("ButtonXAutoTags.SuperTooltip"), System.Drawing.Image), DevComponents.DotNetBar.eTooltipColor.Office2007, True, False, New System.Drawing.Size(0, 0)))
        Me.ButtonXAutoTags.TabIndex = 68
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(277, 193)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(95, 13)
        Me.Label6.TabIndex = 67
        Me.Label6.Text = "Extra answer lines:"
        '
        'NumericUpDownExtraLines
        '
        Me.NumericUpDownExtraLines.Location = New System.Drawing.Point(378, 190)
        Me.NumericUpDownExtraLines.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NumericUpDownExtraLines.Name = "NumericUpDownExtraLines"
        Me.NumericUpDownExtraLines.Size = New System.Drawing.Size(40, 20)
        Me.NumericUpDownExtraLines.TabIndex = 66
        '
        'TextCategory
        '
        Me.TextCategory.ContextMenuDefault = Nothing
        Me.TextCategory.ContextMenuStripDefault = Nothing
        Me.TextCategory.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        'TextLevel
        '
        Me.TextLevel.ContextMenuDefault = Nothing
        Me.TextLevel.ContextMenuStripDefault = Nothing
        Me.TextLevel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        'LabelCategory
        '
        Me.LabelCategory.AutoSize = True
        Me.LabelCategory.Location = New System.Drawing.Point(219, 6)
        Me.LabelCategory.Name = "LabelCategory"
        Me.LabelCategory.Size = New System.Drawing.Size(52, 13)
        Me.LabelCategory.TabIndex = 4
        Me.LabelCategory.Text = "Category:"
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
        'ButtonPictureQuestion
        '
        Me.ButtonPictureQuestion.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonPictureQuestion.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonPictureQuestion.ColorTable = DevComponents.DotNetBar.eButtonColor.Magenta
        Me.ButtonPictureQuestion.Image = My.Resources.Resources.Image16
        Me.ButtonPictureQuestion.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonPictureQuestion.Location = New System.Drawing.Point(424, 110)
        Me.ButtonPictureQuestion.Name = "ButtonPictureQuestion"
        Me.ButtonPictureQuestion.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(2)
        Me.ButtonPictureQuestion.Size = New System.Drawing.Size(24, 24)
        Me.ButtonPictureQuestion.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ButtonPictureQuestion.TabIndex = 9
        '
        'ComboBoxAlignment
        '
        Me.ComboBoxAlignment.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBoxAlignment.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxAlignment.FormattingEnabled = True
        Me.ComboBoxAlignment.Items.AddRange(New Object() {"Top Left", "Top Center", "Top Right", "Left of Text", "Right of Text", "Bottom Left", "Bottom Center", "Bottom Right"})
        Me.ComboBoxAlignment.Location = New System.Drawing.Point(358, 157)
        Me.ComboBoxAlignment.Name = "ComboBoxAlignment"
        Me.ComboBoxAlignment.Size = New System.Drawing.Size(88, 21)
        Me.ComboBoxAlignment.TabIndex = 11
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(355, 141)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(68, 13)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "Picture align:"
        '
        'CheckBoxKeepTogether
        '
        Me.CheckBoxKeepTogether.AutoSize = True
        Me.CheckBoxKeepTogether.Checked = True
        Me.CheckBoxKeepTogether.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxKeepTogether.Location = New System.Drawing.Point(58, 192)
        Me.CheckBoxKeepTogether.Name = "CheckBoxKeepTogether"
        Me.CheckBoxKeepTogether.Size = New System.Drawing.Size(93, 17)
        Me.CheckBoxKeepTogether.TabIndex = 13
        Me.CheckBoxKeepTogether.Text = "Keep together"
        Me.CheckBoxKeepTogether.UseVisualStyleBackColor = True
        '
        'PictureBoxAnswer
        '
        Me.PictureBoxAnswer.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBoxAnswer.BackColor = System.Drawing.Color.White
        Me.PictureBoxAnswer.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBoxAnswer.Location = New System.Drawing.Point(358, 215)
        Me.PictureBoxAnswer.Name = "PictureBoxAnswer"
        Me.PictureBoxAnswer.Size = New System.Drawing.Size(60, 60)
        Me.PictureBoxAnswer.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxAnswer.TabIndex = 69
        Me.PictureBoxAnswer.TabStop = False
        '
        'ButtonPictureAnswer
        '
        Me.ButtonPictureAnswer.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonPictureAnswer.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonPictureAnswer.ColorTable = DevComponents.DotNetBar.eButtonColor.Magenta
        Me.ButtonPictureAnswer.Image = My.Resources.Resources.Image16
        Me.ButtonPictureAnswer.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonPictureAnswer.Location = New System.Drawing.Point(424, 251)
        Me.ButtonPictureAnswer.Name = "ButtonPictureAnswer"
        Me.ButtonPictureAnswer.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(2)
        Me.ButtonPictureAnswer.Size = New System.Drawing.Size(24, 24)
        Me.ButtonPictureAnswer.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ButtonPictureAnswer.TabIndex = 70
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(355, 282)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(68, 13)
        Me.Label7.TabIndex = 71
        Me.Label7.Text = "Picture align:"
        '
        'ComboBoxAlignmentAnswer
        '
        Me.ComboBoxAlignmentAnswer.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBoxAlignmentAnswer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxAlignmentAnswer.FormattingEnabled = True
        Me.ComboBoxAlignmentAnswer.Items.AddRange(New Object() {"Top Left", "Top Center", "Top Right", "Left of Text", "Right of Text", "Bottom Left", "Bottom Center", "Bottom Right"})
        Me.ComboBoxAlignmentAnswer.Location = New System.Drawing.Point(358, 298)
        Me.ComboBoxAlignmentAnswer.Name = "ComboBoxAlignmentAnswer"
        Me.ComboBoxAlignmentAnswer.Size = New System.Drawing.Size(88, 21)
        Me.ComboBoxAlignmentAnswer.TabIndex = 72
        '
        'MySuperTooltip1
        '
        Me.MySuperTooltip1.CheckTooltipPosition = False
        Me.MySuperTooltip1.DelayTooltipHideDuration = 500
        Me.MySuperTooltip1.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAB39962FC1F"
        Me.MySuperTooltip1.PositionBelowControl = False
        '
        'UItemShortAnswer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Controls.Add(Me.Panel1)
        Me.Name = "UItemShortAnswer"
        Me.Size = New System.Drawing.Size(460, 365)
        CType(Me.PictureBoxQuestion, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxAnswer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.NumericUpDownExtraLines, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
End Namespace
