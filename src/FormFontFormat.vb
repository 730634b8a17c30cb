Imports System.Drawing.Text
Imports ZallaLor.ValraVo.Utilities

Namespace ZallaLor.ValraVo
''' <summary>
''' Dialog that collects a font, colour and target set for a test. The results are read from
''' NewFont, NewColor and ApplyChangeTo after it closes with OK.
''' </summary>
Public Class FormFontFormat

#Region " Properties "

    ''' <summary>
    ''' True only inside the Load handler, so the combo handlers don't rebuild styles or redraw the
    ''' sample while the combos are still being filled.
    ''' </summary>
    Private m_blockOnFormLoad As Boolean            ' prevent events from firing on form load

    ''' <summary>
    ''' Filled only when the dialog closes with OK. On Cancel it keeps whatever values it held
    ''' before.
    ''' </summary>
    Private _applyChangeTo As New FormatChangeInfo  ' holds the information to pass back to MainForm

    Public Property ApplyChangeTo() As FormatChangeInfo
        Get
            Return _applyChangeTo
        End Get
        Set(ByVal value As FormatChangeInfo)
            _applyChangeTo = value
        End Set
    End Property

#End Region ' Properties

#Region " NewFont, NewColor "

    ' These instantiate the proposed new font and color to be applied 

    Private _newFont As System.Drawing.Font
    Public Property NewFont() As System.Drawing.Font
        Get
            Return _newFont
        End Get
        Set(ByVal value As System.Drawing.Font)
            _newFont = value
        End Set
    End Property

    Private _newColor As System.Drawing.Color
    Public Property NewColor() As System.Drawing.Color
        Get
            Return _newColor
        End Get
        Set(ByVal value As System.Drawing.Color)
            _newColor = value
        End Set
    End Property

#End Region ' NewFont, NewColor

#Region " Form events "

    ''' <summary>
    ''' Order matters here. NewFont must come from settings before the combos read its family, style
    ''' and size, and the block flag stays set until ShowSample has built the sample.
    ''' </summary>
    Private Sub FormFontFormat_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Font = FormWorkspace.Font

        m_blockOnFormLoad = True ' don't change sample font until after non-control initialization

        '------- Initialize controls with default fonts -----------------------------------

        ' We need to first retrieve the default font family from AppSettings
        Me.NewFont = FormWorkspace.AppSettings.DefaultFont


#Region " FontFamily "

        ' Get the app default font family and save it
        Dim defaultFontFamily As String = Me.NewFont.FontFamily.Name
        ' Load the FontFamily combobox
        CType(Me.ComboBoxExFont, Windows.Forms.ComboBox).DropDownStyle = ComboBoxStyle.DropDownList
        CType(Me.ComboBoxExFont, Windows.Forms.ComboBox).DrawMode = DrawMode.OwnerDrawVariable
        Me.ComboBoxExFont.LoadFonts()   ' from FontUtilities module
        ' Same width as the combo's designer MaximumSize, so the list is as wide as the widest
        ' allowed box.
        CType(Me.ComboBoxExFont, Windows.Forms.ComboBox).DropDownWidth = 368
        CType(Me.ComboBoxExFont, Windows.Forms.ComboBox).Text = defaultFontFamily

        '-------------------------------------------------------------------------------------

        Dim family As FontFamily
        Using iFonts As New System.Drawing.Text.InstalledFontCollection()
            If Me.ComboBoxExFont.Items.Count = 0 Then
                For Each family In iFonts.Families
                    Me.ComboBoxExFont.Items.Add(family.Name)
                Next
            End If
        End Using

#End Region

#Region " FontStyles "
        ' Called while the style combo is still empty, so it falls back to the first style. The
        ' next line then selects the saved style, e.g. Bold|Italic gives "Bold, Italic".
        GetFontStyles(defaultFontFamily)
        Me.ComboBoxExStyles.Text = Me.NewFont.Style.ToString
#End Region

#Region " FontSizes "
        ' Set the font-size dialog box 
        GetFontSizes()
        ' Set the combo-box value to the initial default value
        Me.ComboBoxExSizes.Text = CStr(CInt(Me.NewFont.Size))
#End Region



#Region " FontColor "
        ' If the saved colour is rejected, the picker keeps its designer colour. NewColor is set
        ' only by the SelectedColorChanged handler.
        Try
            Me.ColorPickerButton1.SelectedColor = (FormWorkspace.AppSettings.DefaultTestItemsColor)
        Catch ex As ArgumentException

        End Try
#End Region

        ' Called directly rather than through the combo events, so the block flag does not stop
        ' it. It sets NewFont from the combo values.
        ShowSample()

        SetStyleColors()

        m_blockOnFormLoad = False

    End Sub

    ' Change text color based on the selected style
    Private Sub SetStyleColors()
        Dim textColor As System.Drawing.Color = FontUtilities.GetTextStyleColor

        Me.ForeColor = textColor
        Me.GroupBoxFont.ForeColor = textColor
        Me.GroupBoxApply.ForeColor = textColor
        Me.GroupBox1.ForeColor = textColor

    End Sub

    ''' <summary>
    ''' Only an OK close copies the choices out. An invalid size cancels the close and leaves the
    ''' dialog open.
    ''' </summary>
    Private Sub FormFontFormat_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Me.DialogResult = Windows.Forms.DialogResult.OK Then
            If Not Me.FontSizeOk Then
                e.Cancel = True     ' size must be between specified amounts
                Exit Sub
            End If
            ' determine what items user wants to change font for:
            ApplyChangeTo.SectionTitles = Me.CheckBoxSectionTitles.Checked
            ApplyChangeTo.Questions = Me.CheckBoxQuestions.Checked
            ApplyChangeTo.Instructions = Me.CheckBoxInstructions.Checked
            ApplyChangeTo.TextBlocks = Me.CheckBoxTextBlocks.Checked
            ApplyChangeTo.PictureCaptions = Me.CheckBoxPictureCaptions.Checked
            ApplyChangeTo.Numbering = Me.CheckBoxNumbering.Checked
            ApplyChangeTo.Marks = Me.CheckBoxMarks.Checked

            ' determine parameters of change:
            ApplyChangeTo.ApplyFontFace = Me.CheckBoxApplyFont.Checked
            ApplyChangeTo.ApplyFontStyle = Me.CheckBoxApplyStyle.Checked
            ApplyChangeTo.ApplyFontSize = Me.CheckBoxApplySize.Checked
            ApplyChangeTo.ApplyColor = Me.CheckBoxApplyColor.Checked
            ApplyChangeTo.MakeDefault = Me.CheckBoxMakeDefault.Checked
        End If
    End Sub

#End Region ' Form events

#Region " Font methods "

    ''' <summary>
    ''' Rebuilds the style list for the family and keeps the current style if the family offers it,
    ''' otherwise the first one. If the family offers none of the four styles, the list is left
    ''' empty with nothing selected.
    ''' </summary>
    Private Sub GetFontStyles(ByVal fontName As String)

        ' Shouldn't have to worry if underline, strikeout bold, or italic is avail,
        ' since .Net will style by adding the style manually in drawing. 
        Dim i As Integer

        Dim copyFromStyleStr As String = Me.ComboBoxExStyles.Text
        Dim family As New FontFamily(fontName)


        Me.ComboBoxExStyles.Items.Clear()

        If family.IsStyleAvailable(FontStyle.Regular) Then          ' 0
            Me.ComboBoxExStyles.Items.Add(FontStyle.Regular.ToString)
        End If
        If family.IsStyleAvailable(FontStyle.Italic) Then           ' 2
            Me.ComboBoxExStyles.Items.Add(FontStyle.Italic.ToString)
        End If
        If family.IsStyleAvailable(FontStyle.Bold) Then             ' 1
            Me.ComboBoxExStyles.Items.Add(FontStyle.Bold.ToString)
        End If
        If family.IsStyleAvailable(FontStyle.Italic) And family.IsStyleAvailable(FontStyle.Bold) Then
            ' This text must match the "Bold, Italic" case in GetFontStyleFromString and the enum
            ' ToString form used on load.
            Me.ComboBoxExStyles.Items.Add(FontStyle.Bold.ToString & ", " & FontStyle.Italic.ToString)
        End If
        family.Dispose()

        ' If requested style is available, then set combobox to that value
        Dim isSet As Boolean = False
        For i = 0 To Me.ComboBoxExStyles.Items.Count - 1
            If Me.ComboBoxExStyles.Items(i).ToString = copyFromStyleStr Then
                Me.ComboBoxExStyles.Text = copyFromStyleStr
                isSet = True
                Exit For
            End If
        Next

        ' otherwise, set to first style
        If Not isSet Then
            If Me.ComboBoxExStyles.Items.Count > 0 Then
                Me.ComboBoxExStyles.SelectedIndex = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Appends without clearing, so it must run only once per dialog. Every entry lies inside the 4
    ''' to 144 range that FontSizeOk enforces.
    ''' </summary>
    Private Sub GetFontSizes()
        Me.ComboBoxExSizes.Items.Add(8)
        Me.ComboBoxExSizes.Items.Add(9)
        Me.ComboBoxExSizes.Items.Add(10)
        Me.ComboBoxExSizes.Items.Add(11)
        Me.ComboBoxExSizes.Items.Add(12)
        Me.ComboBoxExSizes.Items.Add(13)
        Me.ComboBoxExSizes.Items.Add(14)
        Me.ComboBoxExSizes.Items.Add(15)
        Me.ComboBoxExSizes.Items.Add(16)
        Me.ComboBoxExSizes.Items.Add(18)
        Me.ComboBoxExSizes.Items.Add(20)
        Me.ComboBoxExSizes.Items.Add(22)
        Me.ComboBoxExSizes.Items.Add(24)
        Me.ComboBoxExSizes.Items.Add(26)
        Me.ComboBoxExSizes.Items.Add(28)
        Me.ComboBoxExSizes.Items.Add(36)
        Me.ComboBoxExSizes.Items.Add(48)
        Me.ComboBoxExSizes.Items.Add(72)
    End Sub

    ''' <summary>
    ''' When the size is invalid nothing changes, so the sample and NewFont keep the last valid
    ''' font.
    ''' </summary>
    Private Sub ShowSample()
        If Me.FontSizeOk Then
            Dim fontS As System.Drawing.FontStyle = GetFontStyleFromString(Me.ComboBoxExStyles.Text)
            Dim fontN As Single = CSng(Me.ComboBoxExSizes.Text)
            Dim fontF As String = Me.ComboBoxExFont.Text
            Dim samplefont As Font = Nothing
            Try
                samplefont = New Font(fontF, fontN, fontS)
            Catch ex As ArgumentException
                ' A family name the system can't build falls back to the app's default face at the
                ' requested size.
                samplefont = FontUtilities.GetInitialDefaultFont(fontN)
            End Try
            Me.LabelSampleText.Font = samplefont
            Me.NewFont = samplefont
            Me.LabelSampleText.ForeColor = Me.NewColor
        End If
    End Sub

    ''' <summary>
    ''' Any other text, including an empty style combo, maps to Regular.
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
                Return FontStyle.Italic Or FontStyle.Bold
            Case Else
                Return FontStyle.Regular
        End Select
    End Function

#End Region

#Region " ComboBox (font, styles, size) events "

    ''' <summary>
    ''' Does not redraw the sample itself. The redraw comes from the style combo's
    ''' SelectedIndexChanged when GetFontStyles reselects a style.
    ''' </summary>
    Private Sub ComboBoxFonts_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxExFont.SelectedIndexChanged
        If Me.m_blockOnFormLoad Then
            Exit Sub
        End If
        GetFontStyles(Me.ComboBoxExFont.Text)
    End Sub

    Private Sub ComboBoxStyle_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxExStyles.SelectedIndexChanged
        ' Only allow if during a user, not program, change event
        If Me.m_blockOnFormLoad Then
            Exit Sub
        End If

        ShowSample()
    End Sub

    ''' <summary>
    ''' Only digits and control keys such as Backspace get through, so a decimal point can't be
    ''' typed. Pasted text is not filtered.
    ''' </summary>
    Private Sub ComboBoxSizes_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBoxExSizes.KeyPress
        ' disallow invalid chars
        Select Case True
            Case Char.IsNumber(e.KeyChar)
                e.Handled = False
            Case Char.IsControl(e.KeyChar)
                e.Handled = False
            Case Else
                e.Handled = True
        End Select

    End Sub

    ''' <summary>
    ''' Typing a size raises no SelectedIndexChanged, so a typed size reaches the sample only when
    ''' focus leaves the box.
    ''' </summary>
    Private Sub ComboBoxSizes_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxExSizes.Leave
        ' Only allow if during a user, not program, change event
        If Me.m_blockOnFormLoad Then
            Exit Sub
        End If

        ShowSample()
    End Sub

    Private Sub ComboBoxSizes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxExSizes.SelectedIndexChanged
        ' Only allow if during a user, not program, change event
        If Me.m_blockOnFormLoad Then
            Exit Sub
        End If

        ShowSample()
    End Sub

    ''' <summary>
    ''' Allows 4 to 144 inclusive, e.g. 3 warns and 144 passes. Non-numeric text returns False with
    ''' no message. Because ShowSample and FormClosing both call this, the warning can appear from
    ''' either.
    ''' </summary>
    Private Function FontSizeOk() As Boolean

        ' Text is allowed to be changed in the event, especially if the above KeyPress event is disabled
        ' For that reason, errors are commonly caught due to font size not being valid. Therefore, catch
        ' before that error occurs by checking prior to any operations on the text.

        If IsNumeric(Me.ComboBoxExSizes.Text) Then
            Dim fontN As Single = CSng(Me.ComboBoxExSizes.Text)
            If fontN < 4 Or fontN > 144 Then
                ShowWarningMessage("Font size must be between 4 and 144.")
                Me.ComboBoxExSizes.Focus()
            Else
                Return True
            End If
        End If
        Return False
    End Function

#End Region

#Region " Color picker event "

    ''' <summary>
    ''' An empty colour is ignored, so NewColor and the sample keep the last real colour.
    ''' </summary>
    Private Sub ColorPickerButton1_SelectedColorChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ColorPickerButton1.SelectedColorChanged
        ' Color Browser does not handle simplistic color names (like "red"), so first check for messages
        If Not Me.ColorPickerButton1.SelectedColor.IsEmpty Then
            Me.NewColor = Me.ColorPickerButton1.SelectedColor
            Me.LabelSampleText.ForeColor = Me.ColorPickerButton1.SelectedColor
        End If
    End Sub

#End Region ' Color picker event

#Region " Cancel button "

    ''' <summary>
    ''' ButtonCancel already sets DialogResult to Cancel, so FormClosing copies nothing out.
    ''' </summary>
    Private Sub ButtonCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCancel.Click
        Me.Close()
    End Sub

#End Region

#Region " Select All checkbox "

    ''' <summary>
    ''' Drives all four boxes both ways, so unchecking clears them all. Changing a single box never
    ''' updates this one.
    ''' </summary>
    Private Sub CheckBoxSelectAll1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxSelectAll1.CheckedChanged

        Me.CheckBoxApplyColor.Checked = Me.CheckBoxSelectAll1.Checked
        Me.CheckBoxApplyFont.Checked = Me.CheckBoxSelectAll1.Checked
        Me.CheckBoxApplySize.Checked = Me.CheckBoxSelectAll1.Checked
        Me.CheckBoxApplyStyle.Checked = Me.CheckBoxSelectAll1.Checked

    End Sub

    ''' <summary>
    ''' Same rule for the seven part boxes: unchecking clears every target.
    ''' </summary>
    Private Sub CheckBoxSelectAll2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxSelectAll2.CheckedChanged

        Me.CheckBoxMarks.Checked = Me.CheckBoxSelectAll2.Checked
        Me.CheckBoxNumbering.Checked = Me.CheckBoxSelectAll2.Checked
        Me.CheckBoxPictureCaptions.Checked = Me.CheckBoxSelectAll2.Checked
        Me.CheckBoxQuestions.Checked = Me.CheckBoxSelectAll2.Checked
        Me.CheckBoxSectionTitles.Checked = Me.CheckBoxSelectAll2.Checked
        Me.CheckBoxTextBlocks.Checked = Me.CheckBoxSelectAll2.Checked
        Me.CheckBoxInstructions.Checked = Me.CheckBoxSelectAll2.Checked

    End Sub

#End Region

End Class


End Namespace
