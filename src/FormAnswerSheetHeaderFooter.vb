' Edits either the header or the footer settings of an answer sheet in one dialog, and the form's
' Text caption ("Header" or "Footer") selects which. LoadHeaderProperties or LoadFooterProperties
' sets that caption and copies the object into the controls through UpdateControls. The OK and
' Make Default handlers then test the caption to pick which object to write back. The font, style
' and size combos and the colour picker feed ShowSample, which styles LabelSampleText. The update
' methods read font and colour back from that label rather than from the combos. A load method
' must run before OK or Make Default, because the update methods write into the loaded object
' instead of creating one.
Imports DevComponents.DotNetBar.Controls
Imports DevComponents.DotNetBar
Namespace ZallaLor.ValraVo
Public Class FormAnswerSheetHeaderFooter
    ''' <summary>
    ''' True while UpdateControls pushes values into the controls, so the combo handlers neither
    ''' rebuild the style list nor redraw the sample part-way through a load; UpdateControls calls
    ''' ShowSample itself once everything is set.
    ''' </summary>
    Private m_BlockEvents As Boolean

    Public Property HeaderProperties() As AnswerSheetHeaderProperties
    Public Property FooterProperties() As AnswerSheetFooterProperties


    ''' <summary>
    ''' The order fills the font list and the fixed size list before any properties are loaded, and
    ''' sets the enabled state to match the check box's initial value.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        Font = FormWorkspace.Font
        ComboBoxExFont.LoadFonts()
        ComboBoxExFont.DropDownWidth = 368
        GetFontSizes()
        EnableDisableControls()
        SetStyleColors()
    End Sub

    Private Sub FormDocumentHeaderFooter_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub

    ''' <summary>
    ''' Applies the shared text-style colour to the form and both group boxes so their captions and
    ''' labels match the rest of the workspace.
    ''' </summary>
    Private Sub SetStyleColors()
        Dim col As Color = FontUtilities.GetTextStyleColor()
        ForeColor = col
        GroupText.ForeColor = col
        GroupBoxFont.ForeColor = col
    End Sub

    ''' <summary>
    ''' Any caption other than "Header" is treated as footer mode.
    ''' </summary>
    Private Sub ButtonOkClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOK.Click
        If Text = "Header" Then
            UpdateHeaderProperties()
        Else
            UpdateFooterProperties()
        End If
    End Sub

    ''' <summary>
    ''' The stored default is deep-cloned so that edits made afterwards in the dialog touch only the
    ''' copy; AppSettings changes only through Make Default.
    ''' </summary>
    Private Sub ButtonLoadDefaultClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLoadDefault.Click
        If Text = "Header" Then
            HeaderProperties = CType(Utilities.DeepClone(FormWorkspace.AppSettings.DefaultAnswerSheetHeaderProperties), AnswerSheetHeaderProperties)
            UpdateControls(HeaderProperties)
        Else
            FooterProperties = CType(Utilities.DeepClone(FormWorkspace.AppSettings.DefaultAnswerSheetFooterProperties), AnswerSheetFooterProperties)
            UpdateControls(FooterProperties)
        End If
    End Sub

    ''' <summary>
    ''' Passing Nothing throws at once instead of failing later inside UpdateControls.
    ''' </summary>
    Public Sub LoadHeaderProperties(ByVal properties As AnswerSheetHeaderProperties)
        If properties Is Nothing Then
            Throw New ArgumentNullException("properties")
        End If

        HeaderProperties = properties
        Text = "Header"
        UpdateControls(HeaderProperties)
    End Sub

    Public Sub LoadFooterProperties(ByVal properties As AnswerSheetFooterProperties)
        If properties Is Nothing Then
            Throw New ArgumentNullException("properties")
        End If

        FooterProperties = properties
        Text = "Footer"
        UpdateControls(FooterProperties)
    End Sub


    ''' <summary>
    ''' Any StartPage other than 1 selects the page 2 radio button, so a stored 3 is shown as 2 and
    ''' written back as 2. The font name is set before GetFontStyles so the style list is built for
    ''' that family; then the style is set by name, and Bold|Italic formats as "Bold, Italic",
    ''' matching the combined entry GetFontStyles adds. A colour the picker rejects with
    ''' ArgumentException is ignored, and the picker keeps its previous colour.
    ''' </summary>
    Public Sub UpdateControls(ByVal properties As AnswerSheetHeaderProperties)
        m_BlockEvents = True

        CheckBoxVisible.Checked = properties.Visible
        If properties.StartPage = 1 Then
            RadioButtonStartPage1.Checked = True
        Else
            RadioButtonStartPage2.Checked = True
        End If

        NumericUpDownPadding.Value = CType(properties.Padding, Decimal)
        TextBoxLeft.Text = properties.Fields.Field1
        TextBoxCenter.Text = properties.Fields.Field2
        TextBoxRight.Text = properties.Fields.Field3

        ComboBoxExFont.Text = properties.Fields.FieldFont.Name
        GetFontStyles(properties.Fields.FieldFont.Name)
        ComboBoxExStyles.Text = properties.Fields.FieldFont.Style.ToString()
        ComboBoxExSizes.Text = CStr(properties.Fields.FieldFont.Size)

        Try
            ColorPickerButton1.SelectedColor = properties.Fields.FieldColor
        Catch ex As ArgumentException
            'ignore exception
        End Try

        ShowSample()

        m_BlockEvents = False
    End Sub

    ''' <summary>
    ''' Footer twin of the header overload, with the same StartPage mapping, font ordering and
    ''' colour handling; keep the two in step when a field is added.
    ''' </summary>
    Public Sub UpdateControls(ByVal properties As AnswerSheetFooterProperties)
        m_BlockEvents = True

        CheckBoxVisible.Checked = properties.Visible
        If properties.StartPage = 1 Then
            RadioButtonStartPage1.Checked = True
        Else
            RadioButtonStartPage2.Checked = True
        End If

        NumericUpDownPadding.Value = CType(properties.Padding, Decimal)
        TextBoxLeft.Text = properties.Fields.Field1
        TextBoxCenter.Text = properties.Fields.Field2
        TextBoxRight.Text = properties.Fields.Field3

        ComboBoxExFont.Text = properties.Fields.FieldFont.Name
        GetFontStyles(properties.Fields.FieldFont.Name)
        ComboBoxExStyles.Text = properties.Fields.FieldFont.Style.ToString()
        ComboBoxExSizes.Text = CStr(properties.Fields.FieldFont.Size)

        Try
            ColorPickerButton1.SelectedColor = properties.Fields.FieldColor
        Catch ex As ArgumentException
            'ignore exception
        End Try

        ShowSample()
        m_BlockEvents = False
    End Sub

    Private Sub CheckBoxVisibleCheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxVisible.CheckedChanged
        EnableDisableControls()
    End Sub

    ''' <summary>
    ''' Only the form's direct child controls are toggled. When the check box is cleared, the check
    ''' box itself plus OK and Cancel are re-enabled so the user can turn the section back on or
    ''' close the dialog; Load Default and Make Default stay disabled.
    ''' </summary>
    Private Sub EnableDisableControls()
        If CheckBoxVisible.Checked Then
            For Each ctl As Control In Controls
                ctl.Enabled = True
            Next ctl
        Else
            For Each ctl As Control In Controls
                ctl.Enabled = False
            Next ctl
            CheckBoxVisible.Enabled = True
            ButtonOK.Enabled = True
            ButtonCancel.Enabled = True
        End If
    End Sub


    ''' <summary>
    ''' Font and colour come from the sample label, not the combos, so a size refused by FontSizeOk
    ''' leaves the last accepted font in place. CType to Integer rounds the padding to the nearest
    ''' whole number, with ties going to even (2.5 becomes 2).
    ''' </summary>
    Public Sub UpdateHeaderProperties()
        HeaderProperties.Visible = CheckBoxVisible.Checked
        If RadioButtonStartPage1.Checked Then
            HeaderProperties.StartPage = 1
        Else
            HeaderProperties.StartPage = 2
        End If
        HeaderProperties.Padding = CType(NumericUpDownPadding.Value, Integer)
        HeaderProperties.Fields.Field1 = TextBoxLeft.Text
        HeaderProperties.Fields.Field2 = TextBoxCenter.Text
        HeaderProperties.Fields.Field3 = TextBoxRight.Text
        HeaderProperties.Fields.FieldFont = LabelSampleText.Font
        HeaderProperties.Fields.FieldColor = LabelSampleText.ForeColor
    End Sub

    ''' <summary>
    ''' Footer twin of UpdateHeaderProperties, with the same label-sourced font and colour and the
    ''' same padding rounding.
    ''' </summary>
    Public Sub UpdateFooterProperties()
        FooterProperties.Visible = CheckBoxVisible.Checked
        If RadioButtonStartPage1.Checked Then
            FooterProperties.StartPage = 1
        Else
            FooterProperties.StartPage = 2
        End If
        FooterProperties.Padding = CType(NumericUpDownPadding.Value, Integer)
        FooterProperties.Fields.Field1 = TextBoxLeft.Text
        FooterProperties.Fields.Field2 = TextBoxCenter.Text
        FooterProperties.Fields.Field3 = TextBoxRight.Text
        FooterProperties.Fields.FieldFont = LabelSampleText.Font
        FooterProperties.Fields.FieldColor = LabelSampleText.ForeColor
    End Sub

    ''' <summary>
    ''' Rebuilds the style list for the given family, keeping the current style when the new family
    ''' offers it and otherwise selecting the first entry. For example, with "Bold" chosen and a new
    ''' family that offers only Regular, "Bold" is not found and index 0 ("Regular") is selected.
    ''' </summary>
    Private Sub GetFontStyles(ByVal fontName As String)
        Dim intCtr As Integer
        Dim fntTemp As FontFamily
        Dim blnFound As Boolean

        'Saves the name of the existing style to be restored, if possible
        Dim strExistingStyle As String
        strExistingStyle = ComboBoxExStyles.Text

        'Build collection of styles
        fntTemp = New FontFamily(fontName)

        'Clears the combo
        ComboBoxExStyles.Items.Clear()

        'Add the possibles... 
        If fntTemp.IsStyleAvailable(FontStyle.Regular) Then
            ComboBoxExStyles.Items.Add(FontStyle.Regular.ToString())
        End If

        'Add the possibles... 
        If fntTemp.IsStyleAvailable(FontStyle.Italic) Then
            ComboBoxExStyles.Items.Add(FontStyle.Italic.ToString())
        End If

        'Add the possibles... 
        If fntTemp.IsStyleAvailable(FontStyle.Bold) Then
            ComboBoxExStyles.Items.Add(FontStyle.Bold.ToString())
        End If

        'Add the possibles... 
        If fntTemp.IsStyleAvailable(FontStyle.Italic) And fntTemp.IsStyleAvailable(FontStyle.Bold) Then
            ' The combined entry appears only when the family supports both Bold and Italic
            ' separately.
            ComboBoxExStyles.Items.Add(FontStyle.Bold.ToString() & ", " & FontStyle.Italic.ToString())
        End If
        ' The FontFamily is needed only to query styles and is released once the list is built.
        fntTemp.Dispose()

        For intCtr = 0 To ComboBoxExStyles.Items.Count - 1
            If ComboBoxExStyles.Items(intCtr).ToString() = strExistingStyle Then
                ComboBoxExStyles.Text = strExistingStyle
                blnFound = True
                Exit For
            End If
        Next

        If Not blnFound Then
            If ComboBoxExStyles.Items.Count > 0 Then
                ComboBoxExStyles.SelectedIndex = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' These are only the drop-down choices; typed sizes are also accepted if FontSizeOk passes
    ''' them.
    ''' </summary>
    Private Sub GetFontSizes()
        ComboBoxExSizes.Items.Add(8)
        ComboBoxExSizes.Items.Add(9)
        ComboBoxExSizes.Items.Add(10)
        ComboBoxExSizes.Items.Add(11)
        ComboBoxExSizes.Items.Add(12)
        ComboBoxExSizes.Items.Add(13)
        ComboBoxExSizes.Items.Add(14)
        ComboBoxExSizes.Items.Add(15)
        ComboBoxExSizes.Items.Add(16)
        ComboBoxExSizes.Items.Add(18)
        ComboBoxExSizes.Items.Add(20)
        ComboBoxExSizes.Items.Add(22)
        ComboBoxExSizes.Items.Add(24)
        ComboBoxExSizes.Items.Add(26)
        ComboBoxExSizes.Items.Add(28)
        ComboBoxExSizes.Items.Add(36)
        ComboBoxExSizes.Items.Add(48)
        ComboBoxExSizes.Items.Add(72)

    End Sub

    ''' <summary>
    ''' Redraws nothing unless the size text is numeric and within range. If the Font constructor
    ''' rejects the name and style combination, the default font at the same size is used instead.
    ''' </summary>
    Private Sub ShowSample()

        If FontSizeOk() Then

            Dim fStyle As System.Drawing.FontStyle
            fStyle = GetFontStyleFromString(ComboBoxExStyles.Text)
            Dim fntSize As Single
            fntSize = CType(ComboBoxExSizes.Text, Single)
            Dim fntName As String
            fntName = ComboBoxExFont.Text
            Dim f As Font = Nothing
            Try
                f = New Font(fntName, fntSize, fStyle)
            Catch ex As ArgumentException
                'not a problem
                f = FontUtilities.GetInitialDefaultFont(fntSize)
            End Try

            LabelSampleText.Font = f
            LabelSampleText.ForeColor = ColorPickerButton1.SelectedColor
        End If

    End Sub

    ''' <summary>
    ''' Maps the combo's style text back to a FontStyle. Any text not in the list, including an
    ''' empty string, gives Regular.
    ''' </summary>
    Private Shared Function GetFontStyleFromString(ByVal styleName As String) As System.Drawing.FontStyle
        Select Case styleName
            Case "Regular"
                Return FontStyle.Regular
            Case "Bold"
                Return FontStyle.Bold
            Case "Italic"
                Return FontStyle.Italic
            Case "Bold, Italic"
                Return FontStyle.Bold Or FontStyle.Italic
            Case Else
                Return FontStyle.Regular
        End Select

    End Function

    ''' <summary>
    ''' Only rebuilds the style list; the sample is redrawn when the rebuild changes the style
    ''' selection and raises the style combo's SelectedIndexChanged.
    ''' </summary>
    Private Sub ComboBoxFonts_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxExFont.SelectedIndexChanged
        If Not m_BlockEvents Then
            GetFontStyles(ComboBoxExFont.Text)
        End If
    End Sub

    Private Sub ComboBoxStyle_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxExStyles.SelectedIndexChanged
        If Not m_BlockEvents Then
            ShowSample()
        End If
    End Sub

    ''' <summary>
    ''' Digits and control keys such as Backspace pass; every other key is swallowed, so a decimal
    ''' point cannot be typed into the size box.
    ''' </summary>
    Private Sub ComboBoxSizes_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBoxExSizes.KeyPress
        Dim blnAllow As Boolean
        blnAllow = True
        If blnAllow = Char.IsNumber(e.KeyChar) Then
            e.Handled = False
        ElseIf blnAllow = Char.IsControl(e.KeyChar) Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Applies a size typed by hand once focus leaves the box, since typing raises no
    ''' SelectedIndexChanged.
    ''' </summary>
    Private Sub ComboBoxSizes_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxExSizes.Leave
        If Not m_BlockEvents Then
            ShowSample()
        End If
    End Sub

    Private Sub ComboBoxSizes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxExSizes.SelectedIndexChanged
        If Not m_BlockEvents Then
            ShowSample()
        End If
    End Sub

    ''' <summary>
    ''' The range is inclusive, from 4 to 144. Non-numeric or empty text returns False with no
    ''' message. A number such as 200 shows a warning, moves focus back to the size box and returns
    ''' False.
    ''' </summary>
    Private Function FontSizeOk() As Boolean
        If IsNumeric(ComboBoxExSizes.Text) Then
            Dim fntSize As Single
            fntSize = CType(ComboBoxExSizes.Text, Single)
            If fntSize < 4 Or fntSize > 144 Then
                Utilities.ShowWarningMessage("Font size must be between 4 and 144.")
                ComboBoxExSizes.Focus()

            Else
                Return True
            End If
        End If
        Return False
    End Function

    ''' <summary>
    ''' An empty colour is ignored so the sample keeps its last real colour.
    ''' </summary>
    Private Sub ColorPickerButton1_SelectedColorChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ColorPickerButton1.SelectedColorChanged
        If Not ColorPickerButton1.SelectedColor.IsEmpty Then
            LabelSampleText.ForeColor = ColorPickerButton1.SelectedColor
        End If
    End Sub

    Private Sub ButtonMakeDefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonMakeDefault.Click

        If Text = "Header" Then
            ' The controls are written to HeaderProperties first, so the default is what the
            ' dialog shows.
            UpdateHeaderProperties()
            ' Stores a deep clone so later edits to HeaderProperties in this dialog do not alter
            ' the saved default.
            FormWorkspace.AppSettings.DefaultAnswerSheetHeaderProperties = CType(Utilities.DeepClone(HeaderProperties), AnswerSheetHeaderProperties)

        ElseIf Text = "Footer" Then
            UpdateFooterProperties()
            FormWorkspace.AppSettings.DefaultAnswerSheetFooterProperties = CType(Utilities.DeepClone(FooterProperties), AnswerSheetFooterProperties)

        End If

    End Sub

End Class
End Namespace
