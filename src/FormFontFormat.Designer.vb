Namespace ZallaLor.ValraVo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormFontFormat
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormFontFormat))
        Me.ButtonOk = New System.Windows.Forms.Button
        Me.ButtonCancel = New System.Windows.Forms.Button
        Me.GroupBoxFont = New System.Windows.Forms.GroupBox
        Me.ColorPickerButton1 = New DevComponents.DotNetBar.ColorPickerButton
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx
        Me.LabelSampleText = New DevComponents.DotNetBar.LabelX
        Me.ComboBoxExStyles = New DevComponents.DotNetBar.Controls.ComboBoxEx
        Me.ComboBoxExSizes = New DevComponents.DotNetBar.Controls.ComboBoxEx
        Me.ComboBoxExFont = New DevComponents.DotNetBar.Controls.ComboBoxEx
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.LabelFontSize = New System.Windows.Forms.Label
        Me.LabelFontStyle = New System.Windows.Forms.Label
        Me.LabelFont = New System.Windows.Forms.Label
        Me.CheckBoxApplySize = New System.Windows.Forms.CheckBox
        Me.CheckBoxApplyStyle = New System.Windows.Forms.CheckBox
        Me.CheckBoxApplyFont = New System.Windows.Forms.CheckBox
        Me.GroupBoxApply = New System.Windows.Forms.GroupBox
        Me.CheckBoxSelectAll1 = New System.Windows.Forms.CheckBox
        Me.CheckBoxApplyColor = New System.Windows.Forms.CheckBox
        Me.CheckBoxMarks = New System.Windows.Forms.CheckBox
        Me.CheckBoxNumbering = New System.Windows.Forms.CheckBox
        Me.CheckBoxTextBlocks = New System.Windows.Forms.CheckBox
        Me.CheckBoxPictureCaptions = New System.Windows.Forms.CheckBox
        Me.CheckBoxSectionTitles = New System.Windows.Forms.CheckBox
        Me.CheckBoxInstructions = New System.Windows.Forms.CheckBox
        Me.CheckBoxQuestions = New System.Windows.Forms.CheckBox
        Me.CheckBoxMakeDefault = New System.Windows.Forms.CheckBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.CheckBoxSelectAll2 = New System.Windows.Forms.CheckBox
        Me.GroupBoxFont.SuspendLayout()
        Me.PanelEx1.SuspendLayout()
        Me.GroupBoxApply.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ButtonOk
        '
        Me.ButtonOk.DialogResult = System.Windows.Forms.DialogResult.OK
        resources.ApplyResources(Me.ButtonOk, "ButtonOk")
        Me.ButtonOk.Name = "ButtonOk"
        Me.ButtonOk.UseVisualStyleBackColor = True
        '
        'ButtonCancel
        '
        Me.ButtonCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        resources.ApplyResources(Me.ButtonCancel, "ButtonCancel")
        Me.ButtonCancel.Name = "ButtonCancel"
        Me.ButtonCancel.UseVisualStyleBackColor = True
        '
        'GroupBoxFont
        '
        Me.GroupBoxFont.Controls.Add(Me.ColorPickerButton1)
        Me.GroupBoxFont.Controls.Add(Me.PanelEx1)
        Me.GroupBoxFont.Controls.Add(Me.ComboBoxExStyles)
        Me.GroupBoxFont.Controls.Add(Me.ComboBoxExSizes)
        Me.GroupBoxFont.Controls.Add(Me.ComboBoxExFont)
        Me.GroupBoxFont.Controls.Add(Me.Label9)
        Me.GroupBoxFont.Controls.Add(Me.Label1)
        Me.GroupBoxFont.Controls.Add(Me.LabelFontSize)
        Me.GroupBoxFont.Controls.Add(Me.LabelFontStyle)
        Me.GroupBoxFont.Controls.Add(Me.LabelFont)
        resources.ApplyResources(Me.GroupBoxFont, "GroupBoxFont")
        Me.GroupBoxFont.Name = "GroupBoxFont"
        Me.GroupBoxFont.TabStop = False
        '
        'ColorPickerButton1
        '
        Me.ColorPickerButton1.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ColorPickerButton1.AutoExpandOnClick = True
        Me.ColorPickerButton1.CallBasePaintBackground = True
        Me.ColorPickerButton1.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.ColorPickerButton1.Image = CType(resources.GetObject("ColorPickerButton1.Image"), System.Drawing.Image)
        resources.ApplyResources(Me.ColorPickerButton1, "ColorPickerButton1")
        Me.ColorPickerButton1.Name = "ColorPickerButton1"
        Me.ColorPickerButton1.SelectedColorImageRectangle = New System.Drawing.Rectangle(2, 2, 12, 12)
        Me.ColorPickerButton1.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'PanelEx1
        '
        Me.PanelEx1.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx1.Controls.Add(Me.LabelSampleText)
        resources.ApplyResources(Me.PanelEx1, "PanelEx1")
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx1.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx1.Style.GradientAngle = 90
        '
        'LabelSampleText
        '
        Me.LabelSampleText.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.LabelSampleText.BackgroundStyle.BorderColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.LabelSampleText.BackgroundStyle.Class = ""
        Me.LabelSampleText.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        resources.ApplyResources(Me.LabelSampleText, "LabelSampleText")
        Me.LabelSampleText.Name = "LabelSampleText"
        Me.LabelSampleText.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.LabelSampleText.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'ComboBoxExStyles
        '
        Me.ComboBoxExStyles.DisplayMember = "Text"
        Me.ComboBoxExStyles.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ComboBoxExStyles.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxExStyles.FormattingEnabled = True
        resources.ApplyResources(Me.ComboBoxExStyles, "ComboBoxExStyles")
        Me.ComboBoxExStyles.Name = "ComboBoxExStyles"
        Me.ComboBoxExStyles.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'ComboBoxExSizes
        '
        Me.ComboBoxExSizes.DisplayMember = "Text"
        Me.ComboBoxExSizes.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ComboBoxExSizes.FormattingEnabled = True
        resources.ApplyResources(Me.ComboBoxExSizes, "ComboBoxExSizes")
        Me.ComboBoxExSizes.Name = "ComboBoxExSizes"
        Me.ComboBoxExSizes.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'ComboBoxExFont
        '
        Me.ComboBoxExFont.DisplayMember = "Text"
        Me.ComboBoxExFont.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
        Me.ComboBoxExFont.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxExFont.FormattingEnabled = True
        resources.ApplyResources(Me.ComboBoxExFont, "ComboBoxExFont")
        Me.ComboBoxExFont.MaximumSize = New System.Drawing.Size(368, 0)
        Me.ComboBoxExFont.Name = "ComboBoxExFont"
        Me.ComboBoxExFont.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'LabelFontSize
        '
        resources.ApplyResources(Me.LabelFontSize, "LabelFontSize")
        Me.LabelFontSize.Name = "LabelFontSize"
        '
        'LabelFontStyle
        '
        resources.ApplyResources(Me.LabelFontStyle, "LabelFontStyle")
        Me.LabelFontStyle.Name = "LabelFontStyle"
        '
        'LabelFont
        '
        resources.ApplyResources(Me.LabelFont, "LabelFont")
        Me.LabelFont.Name = "LabelFont"
        '
        'CheckBoxApplySize
        '
        resources.ApplyResources(Me.CheckBoxApplySize, "CheckBoxApplySize")
        Me.CheckBoxApplySize.Checked = True
        Me.CheckBoxApplySize.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxApplySize.Name = "CheckBoxApplySize"
        Me.CheckBoxApplySize.UseVisualStyleBackColor = True
        '
        'CheckBoxApplyStyle
        '
        resources.ApplyResources(Me.CheckBoxApplyStyle, "CheckBoxApplyStyle")
        Me.CheckBoxApplyStyle.Name = "CheckBoxApplyStyle"
        Me.CheckBoxApplyStyle.UseVisualStyleBackColor = True
        '
        'CheckBoxApplyFont
        '
        resources.ApplyResources(Me.CheckBoxApplyFont, "CheckBoxApplyFont")
        Me.CheckBoxApplyFont.Checked = True
        Me.CheckBoxApplyFont.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxApplyFont.Name = "CheckBoxApplyFont"
        Me.CheckBoxApplyFont.UseVisualStyleBackColor = True
        '
        'GroupBoxApply
        '
        Me.GroupBoxApply.Controls.Add(Me.CheckBoxSelectAll1)
        Me.GroupBoxApply.Controls.Add(Me.CheckBoxApplyColor)
        Me.GroupBoxApply.Controls.Add(Me.CheckBoxApplySize)
        Me.GroupBoxApply.Controls.Add(Me.CheckBoxApplyFont)
        Me.GroupBoxApply.Controls.Add(Me.CheckBoxApplyStyle)
        resources.ApplyResources(Me.GroupBoxApply, "GroupBoxApply")
        Me.GroupBoxApply.Name = "GroupBoxApply"
        Me.GroupBoxApply.TabStop = False
        '
        'CheckBoxSelectAll1
        '
        resources.ApplyResources(Me.CheckBoxSelectAll1, "CheckBoxSelectAll1")
        Me.CheckBoxSelectAll1.Name = "CheckBoxSelectAll1"
        Me.CheckBoxSelectAll1.UseVisualStyleBackColor = True
        '
        'CheckBoxApplyColor
        '
        resources.ApplyResources(Me.CheckBoxApplyColor, "CheckBoxApplyColor")
        Me.CheckBoxApplyColor.Checked = True
        Me.CheckBoxApplyColor.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxApplyColor.Name = "CheckBoxApplyColor"
        Me.CheckBoxApplyColor.UseVisualStyleBackColor = True
        '
        'CheckBoxMarks
        '
        resources.ApplyResources(Me.CheckBoxMarks, "CheckBoxMarks")
        Me.CheckBoxMarks.Name = "CheckBoxMarks"
        Me.CheckBoxMarks.UseVisualStyleBackColor = True
        '
        'CheckBoxNumbering
        '
        resources.ApplyResources(Me.CheckBoxNumbering, "CheckBoxNumbering")
        Me.CheckBoxNumbering.Name = "CheckBoxNumbering"
        Me.CheckBoxNumbering.UseVisualStyleBackColor = True
        '
        'CheckBoxTextBlocks
        '
        resources.ApplyResources(Me.CheckBoxTextBlocks, "CheckBoxTextBlocks")
        Me.CheckBoxTextBlocks.Name = "CheckBoxTextBlocks"
        Me.CheckBoxTextBlocks.UseVisualStyleBackColor = True
        '
        'CheckBoxPictureCaptions
        '
        resources.ApplyResources(Me.CheckBoxPictureCaptions, "CheckBoxPictureCaptions")
        Me.CheckBoxPictureCaptions.Name = "CheckBoxPictureCaptions"
        Me.CheckBoxPictureCaptions.UseVisualStyleBackColor = True
        '
        'CheckBoxSectionTitles
        '
        resources.ApplyResources(Me.CheckBoxSectionTitles, "CheckBoxSectionTitles")
        Me.CheckBoxSectionTitles.Name = "CheckBoxSectionTitles"
        Me.CheckBoxSectionTitles.UseVisualStyleBackColor = True
        '
        'CheckBoxInstructions
        '
        resources.ApplyResources(Me.CheckBoxInstructions, "CheckBoxInstructions")
        Me.CheckBoxInstructions.Name = "CheckBoxInstructions"
        Me.CheckBoxInstructions.UseVisualStyleBackColor = True
        '
        'CheckBoxQuestions
        '
        resources.ApplyResources(Me.CheckBoxQuestions, "CheckBoxQuestions")
        Me.CheckBoxQuestions.Name = "CheckBoxQuestions"
        Me.CheckBoxQuestions.UseVisualStyleBackColor = True
        '
        'CheckBoxMakeDefault
        '
        resources.ApplyResources(Me.CheckBoxMakeDefault, "CheckBoxMakeDefault")
        Me.CheckBoxMakeDefault.Checked = True
        Me.CheckBoxMakeDefault.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxMakeDefault.Name = "CheckBoxMakeDefault"
        Me.CheckBoxMakeDefault.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.CheckBoxSelectAll2)
        Me.GroupBox1.Controls.Add(Me.CheckBoxMarks)
        Me.GroupBox1.Controls.Add(Me.CheckBoxPictureCaptions)
        Me.GroupBox1.Controls.Add(Me.CheckBoxNumbering)
        Me.GroupBox1.Controls.Add(Me.CheckBoxQuestions)
        Me.GroupBox1.Controls.Add(Me.CheckBoxInstructions)
        Me.GroupBox1.Controls.Add(Me.CheckBoxSectionTitles)
        Me.GroupBox1.Controls.Add(Me.CheckBoxTextBlocks)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'CheckBoxSelectAll2
        '
        resources.ApplyResources(Me.CheckBoxSelectAll2, "CheckBoxSelectAll2")
        Me.CheckBoxSelectAll2.Name = "CheckBoxSelectAll2"
        Me.CheckBoxSelectAll2.UseVisualStyleBackColor = True
        '
        'FormFontFormat
        '
        Me.AcceptButton = Me.ButtonOk
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.ButtonCancel
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.CheckBoxMakeDefault)
        Me.Controls.Add(Me.GroupBoxApply)
        Me.Controls.Add(Me.GroupBoxFont)
        Me.Controls.Add(Me.ButtonCancel)
        Me.Controls.Add(Me.ButtonOk)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormFontFormat"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.GroupBoxFont.ResumeLayout(False)
        Me.GroupBoxFont.PerformLayout()
        Me.PanelEx1.ResumeLayout(False)
        Me.GroupBoxApply.ResumeLayout(False)
        Me.GroupBoxApply.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonOk As System.Windows.Forms.Button
    Friend WithEvents ButtonCancel As System.Windows.Forms.Button
    Friend WithEvents GroupBoxFont As System.Windows.Forms.GroupBox
    Friend WithEvents LabelFontSize As System.Windows.Forms.Label
    Friend WithEvents LabelFontStyle As System.Windows.Forms.Label
    Friend WithEvents LabelFont As System.Windows.Forms.Label
    Friend WithEvents CheckBoxApplySize As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxApplyFont As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxApplyStyle As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBoxApply As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBoxApplyColor As System.Windows.Forms.CheckBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents CheckBoxTextBlocks As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxPictureCaptions As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxSectionTitles As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxInstructions As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxQuestions As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxMakeDefault As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBoxExFont As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents ComboBoxExStyles As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents ComboBoxExSizes As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents LabelSampleText As DevComponents.DotNetBar.LabelX
    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents CheckBoxNumbering As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxMarks As System.Windows.Forms.CheckBox
    Friend WithEvents ColorPickerButton1 As DevComponents.DotNetBar.ColorPickerButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBoxSelectAll1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxSelectAll2 As System.Windows.Forms.CheckBox
End Class
End Namespace
