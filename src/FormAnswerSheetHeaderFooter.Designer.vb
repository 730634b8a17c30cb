Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls
Namespace ZallaLor.ValraVo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormAnswerSheetHeaderFooter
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormAnswerSheetHeaderFooter))
        Me.GroupText = New System.Windows.Forms.GroupBox
        Me.ButtonXAutoDateTip = New DevComponents.DotNetBar.ButtonX
        Me.LabelTags = New System.Windows.Forms.Label
        Me.TextBoxRight = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.TextBoxCenter = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.TextBoxLeft = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.RadioButtonStartPage2 = New System.Windows.Forms.RadioButton
        Me.RadioButtonStartPage1 = New System.Windows.Forms.RadioButton
        Me.NumericUpDownPadding = New System.Windows.Forms.NumericUpDown
        Me.LabelPadding = New System.Windows.Forms.Label
        Me.LabelStart = New System.Windows.Forms.Label
        Me.GroupBoxFont = New System.Windows.Forms.GroupBox
        Me.ColorPickerButton1 = New DevComponents.DotNetBar.ColorPickerButton
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx
        Me.LabelSampleText = New DevComponents.DotNetBar.LabelX
        Me.ComboBoxExStyles = New DevComponents.DotNetBar.Controls.ComboBoxEx
        Me.ComboBoxExSizes = New DevComponents.DotNetBar.Controls.ComboBoxEx
        Me.ComboBoxExFont = New DevComponents.DotNetBar.Controls.ComboBoxEx
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.LabelFontSize = New System.Windows.Forms.Label
        Me.LabelFontStyle = New System.Windows.Forms.Label
        Me.LabelFont = New System.Windows.Forms.Label
        Me.ButtonLoadDefault = New System.Windows.Forms.Button
        Me.ButtonCancel = New System.Windows.Forms.Button
        Me.ButtonOK = New System.Windows.Forms.Button
        Me.CheckBoxVisible = New System.Windows.Forms.CheckBox
        Me.ButtonMakeDefault = New System.Windows.Forms.Button
        Me.MySuperTooltip1 = New ZallaLor.ValraVo.MySuperTooltip
        Me.GroupText.SuspendLayout()
        CType(Me.NumericUpDownPadding, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxFont.SuspendLayout()
        Me.PanelEx1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupText
        '
        Me.GroupText.Controls.Add(Me.ButtonXAutoDateTip)
        Me.GroupText.Controls.Add(Me.LabelTags)
        Me.GroupText.Controls.Add(Me.TextBoxRight)
        Me.GroupText.Controls.Add(Me.TextBoxCenter)
        Me.GroupText.Controls.Add(Me.TextBoxLeft)
        Me.GroupText.Controls.Add(Me.Label3)
        Me.GroupText.Controls.Add(Me.Label2)
        Me.GroupText.Controls.Add(Me.Label1)
        resources.ApplyResources(Me.GroupText, "GroupText")
        Me.GroupText.Name = "GroupText"
        Me.GroupText.TabStop = False
        '
        'ButtonXAutoDateTip
        '
        Me.ButtonXAutoDateTip.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonXAutoDateTip.CallBasePaintBackground = True
        Me.ButtonXAutoDateTip.ColorTable = DevComponents.DotNetBar.eButtonColor.Magenta
        Me.ButtonXAutoDateTip.FocusCuesEnabled = False
        Me.ButtonXAutoDateTip.Image = My.Resources.Resources.Help_3
        resources.ApplyResources(Me.ButtonXAutoDateTip, "ButtonXAutoDateTip")
        Me.ButtonXAutoDateTip.Name = "ButtonXAutoDateTip"
        Me.ButtonXAutoDateTip.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.MySuperTooltip1.SetSuperTooltip(Me.ButtonXAutoDateTip, New DevComponents.DotNetBar.SuperTooltipInfo(resources.GetString("ButtonXAutoDateTip.SuperTooltip"), resources.GetString("ButtonXAutoDateTip.SuperTooltip1"), resources.GetString("ButtonXAutoDateTip.SuperTooltip2"), Nothing, CType(resources.GetObject("ButtonXAutoDateTip.SuperTooltip3"), System.Drawing.Image), CType(resources.GetObject("ButtonXAutoDateTip.SuperTooltip4"), DevComponents.DotNetBar.eTooltipColor), CType(resources.GetObject("ButtonXAutoDateTip.SuperTooltip5"), Boolean), CType(resources.GetObject("ButtonXAutoDateTip.SuperTooltip6"), Boolean), CType(resources.GetObject("ButtonXAutoDateTip.SuperTooltip7"), System.Drawing.Size)))
        '
        'LabelTags
        '
        resources.ApplyResources(Me.LabelTags, "LabelTags")
        Me.LabelTags.Name = "LabelTags"
        '
        'TextBoxRight
        '
        '
        '
        '
        Me.TextBoxRight.Border.Class = "TextBoxBorder"
        Me.TextBoxRight.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        resources.ApplyResources(Me.TextBoxRight, "TextBoxRight")
        Me.TextBoxRight.Name = "TextBoxRight"
        '
        'TextBoxCenter
        '
        '
        '
        '
        Me.TextBoxCenter.Border.Class = "TextBoxBorder"
        Me.TextBoxCenter.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        resources.ApplyResources(Me.TextBoxCenter, "TextBoxCenter")
        Me.TextBoxCenter.Name = "TextBoxCenter"
        '
        'TextBoxLeft
        '
        '
        '
        '
        Me.TextBoxLeft.Border.Class = "TextBoxBorder"
        Me.TextBoxLeft.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        resources.ApplyResources(Me.TextBoxLeft, "TextBoxLeft")
        Me.TextBoxLeft.Name = "TextBoxLeft"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'RadioButtonStartPage2
        '
        resources.ApplyResources(Me.RadioButtonStartPage2, "RadioButtonStartPage2")
        Me.RadioButtonStartPage2.Name = "RadioButtonStartPage2"
        Me.RadioButtonStartPage2.UseVisualStyleBackColor = True
        '
        'RadioButtonStartPage1
        '
        resources.ApplyResources(Me.RadioButtonStartPage1, "RadioButtonStartPage1")
        Me.RadioButtonStartPage1.Checked = True
        Me.RadioButtonStartPage1.Name = "RadioButtonStartPage1"
        Me.RadioButtonStartPage1.TabStop = True
        Me.RadioButtonStartPage1.UseVisualStyleBackColor = True
        '
        'NumericUpDownPadding
        '
        resources.ApplyResources(Me.NumericUpDownPadding, "NumericUpDownPadding")
        Me.NumericUpDownPadding.Name = "NumericUpDownPadding"
        Me.NumericUpDownPadding.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'LabelPadding
        '
        resources.ApplyResources(Me.LabelPadding, "LabelPadding")
        Me.LabelPadding.Name = "LabelPadding"
        '
        'LabelStart
        '
        resources.ApplyResources(Me.LabelStart, "LabelStart")
        Me.LabelStart.Name = "LabelStart"
        '
        'GroupBoxFont
        '
        Me.GroupBoxFont.Controls.Add(Me.ColorPickerButton1)
        Me.GroupBoxFont.Controls.Add(Me.PanelEx1)
        Me.GroupBoxFont.Controls.Add(Me.ComboBoxExStyles)
        Me.GroupBoxFont.Controls.Add(Me.ComboBoxExSizes)
        Me.GroupBoxFont.Controls.Add(Me.ComboBoxExFont)
        Me.GroupBoxFont.Controls.Add(Me.Label9)
        Me.GroupBoxFont.Controls.Add(Me.Label8)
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
        Me.ColorPickerButton1.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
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
        Me.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.Etched
        Me.PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx1.Style.GradientAngle = 90
        '
        'LabelSampleText
        '
        Me.LabelSampleText.BackColor = System.Drawing.Color.White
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
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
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
        'ButtonLoadDefault
        '
        resources.ApplyResources(Me.ButtonLoadDefault, "ButtonLoadDefault")
        Me.ButtonLoadDefault.Name = "ButtonLoadDefault"
        '
        'ButtonCancel
        '
        Me.ButtonCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        resources.ApplyResources(Me.ButtonCancel, "ButtonCancel")
        Me.ButtonCancel.Name = "ButtonCancel"
        '
        'ButtonOK
        '
        Me.ButtonOK.DialogResult = System.Windows.Forms.DialogResult.OK
        resources.ApplyResources(Me.ButtonOK, "ButtonOK")
        Me.ButtonOK.Name = "ButtonOK"
        '
        'CheckBoxVisible
        '
        resources.ApplyResources(Me.CheckBoxVisible, "CheckBoxVisible")
        Me.CheckBoxVisible.Name = "CheckBoxVisible"
        Me.CheckBoxVisible.UseVisualStyleBackColor = True
        '
        'ButtonMakeDefault
        '
        resources.ApplyResources(Me.ButtonMakeDefault, "ButtonMakeDefault")
        Me.ButtonMakeDefault.Name = "ButtonMakeDefault"
        Me.ButtonMakeDefault.UseVisualStyleBackColor = True
        '
        'MySuperTooltip1
        '
        Me.MySuperTooltip1.CheckTooltipPosition = False
        Me.MySuperTooltip1.DelayTooltipHideDuration = 200
        Me.MySuperTooltip1.LicenseKey = "YOUR-LICENSE-KEY"
        Me.MySuperTooltip1.MinimumTooltipSize = New System.Drawing.Size(220, 24)
        Me.MySuperTooltip1.PositionBelowControl = False
        Me.MySuperTooltip1.ShowTooltipImmediately = True
        Me.MySuperTooltip1.TooltipDuration = 30
        '
        'FormAnswerSheetHeaderFooter
        '
        Me.AcceptButton = Me.ButtonOK
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.ButtonCancel
        Me.Controls.Add(Me.ButtonMakeDefault)
        Me.Controls.Add(Me.CheckBoxVisible)
        Me.Controls.Add(Me.ButtonLoadDefault)
        Me.Controls.Add(Me.ButtonCancel)
        Me.Controls.Add(Me.ButtonOK)
        Me.Controls.Add(Me.GroupBoxFont)
        Me.Controls.Add(Me.RadioButtonStartPage2)
        Me.Controls.Add(Me.RadioButtonStartPage1)
        Me.Controls.Add(Me.NumericUpDownPadding)
        Me.Controls.Add(Me.LabelPadding)
        Me.Controls.Add(Me.LabelStart)
        Me.Controls.Add(Me.GroupText)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormAnswerSheetHeaderFooter"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.GroupText.ResumeLayout(False)
        Me.GroupText.PerformLayout()
        CType(Me.NumericUpDownPadding, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxFont.ResumeLayout(False)
        Me.GroupBoxFont.PerformLayout()
        Me.PanelEx1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupText As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents RadioButtonStartPage2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonStartPage1 As System.Windows.Forms.RadioButton
    Friend WithEvents NumericUpDownPadding As System.Windows.Forms.NumericUpDown
    Friend WithEvents LabelPadding As System.Windows.Forms.Label
    Friend WithEvents LabelStart As System.Windows.Forms.Label
    Friend WithEvents GroupBoxFont As System.Windows.Forms.GroupBox
    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents LabelSampleText As DevComponents.DotNetBar.LabelX
    Friend WithEvents ComboBoxExStyles As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents ComboBoxExSizes As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents ComboBoxExFont As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents LabelFontSize As System.Windows.Forms.Label
    Friend WithEvents LabelFontStyle As System.Windows.Forms.Label
    Friend WithEvents LabelFont As System.Windows.Forms.Label
    Friend WithEvents TextBoxRight As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents TextBoxCenter As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents TextBoxLeft As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents MySuperTooltip1 As MySuperTooltip
    Friend WithEvents ButtonLoadDefault As System.Windows.Forms.Button
    Friend WithEvents ButtonCancel As System.Windows.Forms.Button
    Friend WithEvents ButtonOK As System.Windows.Forms.Button
    Friend WithEvents CheckBoxVisible As System.Windows.Forms.CheckBox
    Friend WithEvents ColorPickerButton1 As DevComponents.DotNetBar.ColorPickerButton
    Friend WithEvents LabelTags As System.Windows.Forms.Label
    Friend WithEvents ButtonXAutoDateTip As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ButtonMakeDefault As System.Windows.Forms.Button

End Class
End Namespace
