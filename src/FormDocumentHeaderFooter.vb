' A dialog edits either a document header or a footer through one shared set of controls. The
' caller picks the mode with LoadHeaderProperties or LoadFooterProperties, which stores the
' object, sets the caption to "Header" or "Footer" and fills the controls. From then on the
' caption is the mode switch for OK, Load Default and Make Default. UpdateControls fills the
' controls while m_BlockEvents holds back the combo handlers, and ShowSample builds the preview
' font on LabelSampleText. UpdateHeaderProperties and UpdateFooterProperties read the font and
' colour back from that label into the stored object. Defaults in FormWorkspace.AppSettings are
' passed in and out only through DeepClone copies.
Imports ZallaLor.ValraVo.Utilities
Imports System.Drawing
Imports System.Drawing.Text
Imports DevComponents.DotNetBar.Controls

Namespace ZallaLor.ValraVo

Public Class FormDocumentHeaderFooter

    ''' <summary>
    ''' True only while UpdateControls runs, so the font, style and size handlers skip GetFontStyles
    ''' and ShowSample on half-filled controls. The CheckBoxVisible and colour picker handlers do
    ''' not check it.
    ''' </summary>
    Private m_BlockEvents As Boolean

    Public Property HeaderProperties() As DocumentHeaderProperties
        Get
            Return _headerProperties
        End Get
        Set(ByVal value As DocumentHeaderProperties)
            _headerProperties = value
        End Set
    End Property
    ''' <summary>
    ''' Holds the reference passed to LoadHeaderProperties, so UpdateHeaderProperties changes the
    ''' caller's object in place until Load Default swaps in a copy.
    ''' </summary>
    Private _headerProperties As DocumentHeaderProperties

    Public Property FooterProperties() As DocumentFooterProperties
        Get
            Return _footerProperties
        End Get
        Set(ByVal value As DocumentFooterProperties)
            _footerProperties = value
        End Set
    End Property
    Private _footerProperties As DocumentFooterProperties

    ''' <summary>
    ''' GetFontSizes must fill the size list before any properties are loaded. EnableDisableControls
    ''' and SetStyleColors then act on the designer's initial control state.
    ''' </summary>
    Sub New()
        InitializeComponent()
        Font = FormWorkspace.Font
        MySuperTooltip1.DefaultFont = System.Drawing.SystemFonts.MessageBoxFont
        ComboBoxExFont.LoadFonts()
        ComboBoxExFont.DropDownWidth = 368
        GetFontSizes()
        EnableDisableControls()
        SetStyleColors()
    End Sub

    Private Sub FormDocumentHeaderFooter_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' Applies one text colour to the form and its three groups, so their child labels that inherit
    ''' ForeColor match.
    ''' </summary>
    Private Sub SetStyleColors()
        Dim col As Color = FontUtilities.GetTextStyleColor
        Me.ForeColor = col
        GroupText.ForeColor = col
        GroupBoxFont.ForeColor = col
        GroupLine.ForeColor = col
    End Sub

    Private Sub ButtonOkClick(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles ButtonOK.Click
        ' Any caption other than "Header" is treated as footer here, whereas Make Default checks
        ' both captions explicitly.
        If Me.Text = "Header" Then
            UpdateHeaderProperties()
        Else
            UpdateFooterProperties()
        End If
    End Sub

    Private Sub ButtonLoadDefaultClick(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles ButtonLoadDefault.Click
        If Me.Text = "Header" Then
            ' This replaces the stored reference with a copy of the default, so the object first
            ' given to LoadHeaderProperties is no longer edited. The caller must read
            ' HeaderProperties afterwards to get the result.
            _headerProperties = CType(DeepClone(FormWorkspace.AppSettings.DefaultDocumentHeaderProperties),  _
            DocumentHeaderProperties)
            UpdateControls(_headerProperties)
        Else
            _footerProperties = CType(DeepClone(FormWorkspace.AppSettings.DefaultDocumentFooterProperties), _
                DocumentFooterProperties)
            UpdateControls(_footerProperties)
        End If
    End Sub

    ''' <summary>
    ''' Rejects Nothing before touching any state. One of the two Load methods must be called before
    ''' OK is pressed, since OK dereferences the stored object.
    ''' </summary>
    Public Sub LoadHeaderProperties(ByVal properties As DocumentHeaderProperties)
        If properties Is Nothing Then
            Throw New ArgumentNullException("properties")
        End If
        _headerProperties = properties
        Me.Text = "Header"
        UpdateControls(_headerProperties)
    End Sub

    Public Sub LoadFooterProperties(ByVal properties As DocumentFooterProperties)
        If properties Is Nothing Then
            Throw New ArgumentNullException("properties")
        End If
        _footerProperties = properties
        Me.Text = "Footer"
        UpdateControls(_footerProperties)
    End Sub

    ''' <summary>
    ''' The font name is set before GetFontStyles so that the style list matches that family before
    ''' the style text is chosen. For example, Bold Or Italic turns into "Bold, Italic", which
    ''' matches the combined entry in the list.
    ''' </summary>
    Public Sub UpdateControls(ByVal properties As DocumentHeaderProperties)
        m_BlockEvents = True
        CheckBoxVisible.Checked = properties.Visible
        ' Any StartPage other than 1 selects the second button, so a stored 3 is saved back as 2.
        If properties.StartPage = 1 Then
            RadioButtonStartPage1.Checked = True
        Else
            RadioButtonStartPage2.Checked = True
        End If
        ' NumericUpDown throws ArgumentOutOfRangeException for a value outside its Minimum and
        ' Maximum, and nothing here catches it.
        NumericUpDownPadding.Value = properties.Padding
        TextBoxLeft.Text = properties.Fields.Field1
        TextBoxCenter.Text = properties.Fields.Field2
        TextBoxRight.Text = properties.Fields.Field3
        ComboBoxExFont.Text = properties.Fields.FieldFont.Name
        GetFontStyles(properties.Fields.FieldFont.Name)
        ComboBoxExStyles.Text = properties.Fields.FieldFont.Style.ToString
        ComboBoxExSizes.Text = CStr(properties.Fields.FieldFont.Size)
        CheckBoxLineVisible.Checked = properties.Line.Visible
        NumericUpDownLineWidth.Value = properties.Line.LineWidth
        NumericUpDownLinePadding.Value = properties.Line.LinePadding
        ' A colour the picker rejects is ignored, so the picker keeps its previous colour and the
        ' remaining steps still run.
        Try
            ColorPickerButton1.SelectedColor = properties.Fields.FieldColor
            ColorPickerButton2.SelectedColor = properties.Line.LineColor
        Catch ex As ArgumentException

        End Try
        ' ShowSample is called directly because the blocked handlers did not run. The flag is
        ' cleared only after the preview matches the loaded values.
        ShowSample()
        m_BlockEvents = False
    End Sub

    ''' <summary>
    ''' Mirrors the header overload line for line, so any change must be made in both.
    ''' </summary>
    Public Sub UpdateControls(ByVal properties As DocumentFooterProperties)
        m_BlockEvents = True
        CheckBoxVisible.Checked = properties.Visible
        If properties.StartPage = 1 Then
            RadioButtonStartPage1.Checked = True
        Else
            RadioButtonStartPage2.Checked = True
        End If
        NumericUpDownPadding.Value = properties.Padding
        TextBoxLeft.Text = properties.Fields.Field1
        TextBoxCenter.Text = properties.Fields.Field2
        TextBoxRight.Text = properties.Fields.Field3
        ComboBoxExFont.Text = properties.Fields.FieldFont.Name
        GetFontStyles(properties.Fields.FieldFont.Name)
        ComboBoxExStyles.Text = properties.Fields.FieldFont.Style.ToString
        ComboBoxExSizes.Text = CStr(properties.Fields.FieldFont.Size)
        CheckBoxLineVisible.Checked = properties.Line.Visible
        NumericUpDownLineWidth.Value = properties.Line.LineWidth
        NumericUpDownLinePadding.Value = properties.Line.LinePadding
        Try
            ColorPickerButton1.SelectedColor = properties.Fields.FieldColor
            ColorPickerButton2.SelectedColor = properties.Line.LineColor
        Catch ex As ArgumentException

        End Try
        ShowSample()
        m_BlockEvents = False
    End Sub

    Private Sub CheckBoxVisibleCheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles CheckBoxVisible.CheckedChanged
        EnableDisableControls()
    End Sub

    ''' <summary>
    ''' Walks only the form's top-level controls, and controls inside group boxes follow their
    ''' container's Enabled state. When hidden, the checkbox, OK and Cancel are re-enabled so the
    ''' user can switch it back on or close, while Load Default and Make Default stay disabled.
    ''' </summary>
    Private Sub EnableDisableControls()
        If CheckBoxVisible.Checked Then
            For Each control As Control In Me.Controls
                control.Enabled = True
            Next
        Else
            For Each control As Control In Me.Controls
                control.Enabled = False
            Next
            CheckBoxVisible.Enabled = True
            ButtonOK.Enabled = True
            ButtonCancel.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Font and field colour come from LabelSampleText, not from the combos, so they are whatever
    ''' ShowSample or the colour handler last applied. An invalid size therefore keeps the previous
    ''' font.
    ''' </summary>
    Public Sub UpdateHeaderProperties()
        HeaderProperties.Visible = CheckBoxVisible.Checked
        If RadioButtonStartPage1.Checked Then
            HeaderProperties.StartPage = 1
        Else
            HeaderProperties.StartPage = 2
        End If
        ' Convert.ToInt32 on a Decimal rounds halves to even, so 2.5 becomes 2 and 3.5 becomes 4.
        HeaderProperties.Padding = Convert.ToInt32(NumericUpDownPadding.Value)
        HeaderProperties.Fields.Field1 = TextBoxLeft.Text
        HeaderProperties.Fields.Field2 = TextBoxCenter.Text
        HeaderProperties.Fields.Field3 = TextBoxRight.Text
        HeaderProperties.Fields.FieldFont = LabelSampleText.Font
        HeaderProperties.Fields.FieldColor = LabelSampleText.ForeColor
        HeaderProperties.Line.Visible = CheckBoxLineVisible.Checked
        HeaderProperties.Line.LineWidth = Convert.ToInt32(NumericUpDownLineWidth.Value)
        HeaderProperties.Line.LinePadding = Convert.ToInt32(NumericUpDownLinePadding.Value)
        HeaderProperties.Line.LineColor = ColorPickerButton2.SelectedColor
    End Sub

    Public Sub UpdateFooterProperties()
        FooterProperties.Visible = CheckBoxVisible.Checked
        If RadioButtonStartPage1.Checked Then
            FooterProperties.StartPage = 1
        Else
            FooterProperties.StartPage = 2
        End If
        FooterProperties.Padding = Convert.ToInt32(NumericUpDownPadding.Value)
        FooterProperties.Fields.Field1 = TextBoxLeft.Text
        FooterProperties.Fields.Field2 = TextBoxCenter.Text
        FooterProperties.Fields.Field3 = TextBoxRight.Text
        FooterProperties.Fields.FieldFont = LabelSampleText.Font
        FooterProperties.Fields.FieldColor = LabelSampleText.ForeColor
        FooterProperties.Line.Visible = CheckBoxLineVisible.Checked
        FooterProperties.Line.LineWidth = Convert.ToInt32(NumericUpDownLineWidth.Value)
        FooterProperties.Line.LinePadding = Convert.ToInt32(NumericUpDownLinePadding.Value)
        FooterProperties.Line.LineColor = ColorPickerButton2.SelectedColor
    End Sub

    ''' <summary>
    ''' Remembers the current style text, rebuilds the list from the styles the family supports, and
    ''' restores the text if it is still listed. Otherwise the first entry is selected. For example,
    ''' "Bold, Italic" on a family that only has Regular leaves ["Regular"] at index 0, which raises
    ''' SelectedIndexChanged and so ShowSample.
    ''' </summary>
    Private Sub GetFontStyles(ByVal fontName As String)
        Dim i As Int32
        Dim bFound As Boolean
        Dim strStyleSelect As String
        strStyleSelect = ComboBoxExStyles.Text
        'Bold, Bold Italic, Underline etc.
        Dim f As New System.Drawing.FontFamily(fontName)
        ' The FontFamily constructor throws ArgumentException for a family that is not installed,
        ' and nothing in this method catches it.
        ComboBoxExStyles.Items.Clear()
        ' Find out which styles are available.
        If f.IsStyleAvailable(FontStyle.Regular) = True Then _
            ComboBoxExStyles.Items.Add(FontStyle.Regular.ToString)
        If f.IsStyleAvailable(FontStyle.Italic) = True Then _
            ComboBoxExStyles.Items.Add(FontStyle.Italic.ToString)
        If f.IsStyleAvailable(FontStyle.Bold) = True Then _
            ComboBoxExStyles.Items.Add(FontStyle.Bold.ToString)
        ' The combined entry is spelled exactly as FontStyle's ToString writes Bold Or Italic, and
        ' as GetFontStyleFromString expects it.
        If f.IsStyleAvailable(FontStyle.Italic) And f.IsStyleAvailable(FontStyle.Bold) = True Then _
            ComboBoxExStyles.Items.Add(FontStyle.Bold.ToString & ", " & FontStyle.Italic.ToString)
        f.Dispose()
        ' The match is exact and case-sensitive.
        For i = 0 To ComboBoxExStyles.Items.Count - 1
            If ComboBoxExStyles.Items(i).ToString = strStyleSelect Then
                ComboBoxExStyles.Text = strStyleSelect
                bFound = True
                Exit For
            End If
        Next
        If bFound = False Then
            If ComboBoxExStyles.Items.Count > 0 Then
                ComboBoxExStyles.SelectedIndex = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' A fixed list of common sizes. Other sizes can be typed, and they are checked by the KeyPress
    ''' filter and FontSizeOk.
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
    ''' Does nothing when the size text fails FontSizeOk. If the Font constructor throws
    ''' ArgumentException, for example for a style the family lacks, the fallback default font at
    ''' the same size is used.
    ''' </summary>
    Private Sub ShowSample()
        If FontSizeOk() = True Then
            Dim FontStyleSelect As FontStyle = GetFontStyleFromString(ComboBoxExStyles.Text)
            Dim fontSize As Single = CSng(ComboBoxExSizes.Text)
            Dim fontName As String = ComboBoxExFont.Text
            Dim fnt As System.Drawing.Font = Nothing
            Try
                fnt = New System.Drawing.Font(fontName, fontSize, FontStyleSelect)
            Catch ex As ArgumentException
                fnt = FontUtilities.GetInitialDefaultFont(fontSize)
            End Try
            LabelSampleText.Font = fnt
            LabelSampleText.ForeColor = ColorPickerButton1.SelectedColor
        End If
    End Sub

    ''' <summary>
    ''' Any name not listed, including Underline or Strikeout text, turns into Regular.
    ''' </summary>
    Private Shared Function GetFontStyleFromString(ByVal styleName As String) As FontStyle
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

    Private Sub ComboBoxFonts_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles ComboBoxExFont.SelectedIndexChanged
        If Not m_BlockEvents Then
            GetFontStyles(ComboBoxExFont.Text)
        End If
    End Sub


    Private Sub ComboBoxStyle_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles ComboBoxExStyles.SelectedIndexChanged
        If Not m_BlockEvents Then
            ShowSample()
        End If
    End Sub

    ''' <summary>
    ''' Allows digits and control keys such as Backspace. A decimal point is rejected, so typed
    ''' sizes are whole numbers, but pasted text is not filtered here.
    ''' </summary>
    Private Sub ComboBoxSizes_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
    Handles ComboBoxExSizes.KeyPress
        ' Limits KeyPress to numbers and control characters 
        Const TRUE_ As Boolean = True
        If TRUE_ = Char.IsNumber(e.KeyChar) Then
            e.Handled = False
        ElseIf TRUE_ = Char.IsControl(e.KeyChar) Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Typing does not change the selected index, so leaving the box is what applies a typed size
    ''' to the preview.
    ''' </summary>
    Private Sub ComboBoxSizes_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxExSizes.Leave
        If Not m_BlockEvents Then
            ShowSample()
        End If
    End Sub

    Private Sub ComboBoxSizes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles ComboBoxExSizes.SelectedIndexChanged
        If Not m_BlockEvents Then
            ShowSample()
        End If
    End Sub

    ''' <summary>
    ''' Accepts 4 to 144 inclusive. A size of "200" shows the warning, refocuses the box and returns
    ''' False, while empty or non-numeric text returns False with no message.
    ''' </summary>
    Private Function FontSizeOk() As Boolean
        ' Check if font size is a numeric value and out of range.
        If IsNumeric(ComboBoxExSizes.Text) Then
            Dim fSize As Single = CSng(ComboBoxExSizes.Text)
            If fSize < 4 Or fSize > 144 Then
                ShowWarningMessage("Font size must be between 4 and 144.")
                ComboBoxExSizes.Focus()
            Else
                Return True
            End If
        End If
        Return False
    End Function

    Private Sub ColorPickerButtonFont_SelectedColorChanged(ByVal sender As Object, ByVal e As EventArgs) _
    Handles ColorPickerButton1.SelectedColorChanged
        ' An empty colour is ignored so the label keeps its last colour. A real choice shows at
        ' once without rebuilding the font.
        If Not ColorPickerButton1.SelectedColor.IsEmpty Then
            LabelSampleText.ForeColor = ColorPickerButton1.SelectedColor
        End If
    End Sub

    ''' <summary>
    ''' This saves the properties as the controls show them. The deep copy keeps later edits from
    ''' changing the defaults.
    ''' </summary>
    Private Sub ButtonMakeDefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonMakeDefault.Click
        ' The controls are first written into the current object, so that object changes as well,
        ' even if the dialog is then cancelled. Only the copy goes into the settings.
        If Me.Text = "Header" Then
            UpdateHeaderProperties()
            ' Create a deep copy.
            FormWorkspace.AppSettings.DefaultDocumentHeaderProperties = CType(DeepClone(HeaderProperties), DocumentHeaderProperties)
        ElseIf Me.Text = "Footer" Then
            UpdateFooterProperties()
            ' Create a deep copy.
            FormWorkspace.AppSettings.DefaultDocumentFooterProperties = CType(DeepClone(FooterProperties), DocumentFooterProperties)
        End If

    End Sub

End Class

End Namespace
