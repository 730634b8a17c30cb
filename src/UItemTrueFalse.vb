' Provides the editing control for a true/false test question, with a question box, two answer
' boxes with matching radio buttons, a picture, and fields for marks, category, level, alignment
' and keep-together. SetValues fills the controls from an ItemTrueFalse. Most edits then raise
' base-class change events (EventItemChanged, EventUpdateMarks, EventUpdateFilters). The three
' rich text boxes are registered with the spell checker on Load and unregistered in Close. The two
' answer texts are shared with the application settings: the constructor reads them as defaults,
' and leaving either answer box writes its text back.
Namespace ZallaLor.ValraVo
Public Class UItemTrueFalse
    Inherits UTextItem

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        MyBase.ItemName = "True False"

        ' Add any initialization after the InitializeComponent() call.
        TextChoice1.Text = FormWorkspace.AppSettings.TrueFalseText1
        TextChoice2.Text = FormWorkspace.AppSettings.TrueFalseText2

    End Sub

    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Panel1.Font = FontUtilities.GetSafeFont("Segoe UI", 9, FontStyle.Regular)

        ' Each box has its own Try so that a failure on one box does not skip the others. The
        ' listed file-access exceptions are swallowed, so the control still loads and that box
        ' just has no spell checking.
        Try
            RapidSpell1.AddTextComponent(TextQuestion)
        Catch ex As System.IO.DirectoryNotFoundException
        Catch ex As System.IO.IsolatedStorage.IsolatedStorageException
        Catch ex As UnauthorizedAccessException
        End Try

        Try
            RapidSpell1.AddTextComponent(TextChoice1)
        Catch ex As System.IO.DirectoryNotFoundException
        Catch ex As System.IO.IsolatedStorage.IsolatedStorageException
        Catch ex As UnauthorizedAccessException
        End Try

        Try
            RapidSpell1.AddTextComponent(TextChoice2)
        Catch ex As System.IO.DirectoryNotFoundException
        Catch ex As System.IO.IsolatedStorage.IsolatedStorageException
        Catch ex As UnauthorizedAccessException
        End Try

    End Sub

    ''' <summary>
    ''' Expects objDataItem to be an ItemTrueFalse; the assignment below converts it. Setting the
    ''' controls here also fires their change handlers, so the base-class change events are raised
    ''' while loading.
    ''' </summary>
    Public Overrides Sub SetValues(ByVal objDataItem As TestItem)

        Dim trueFalse As ItemTrueFalse
        trueFalse = objDataItem

        ApplyTextBoxFontsAndColors(trueFalse.TextFont, trueFalse.TextColor)

        ' An empty RTF string leaves the box's current content as it is, rather than clearing it.
        If trueFalse.TextRtf1 <> String.Empty Then TextQuestion.Rtf = trueFalse.TextRtf1
        If trueFalse.Choices.Count > 0 Then
            If trueFalse.Choices(0).TextRtf <> String.Empty Then TextChoice1.Rtf = trueFalse.Choices(0).TextRtf
            If trueFalse.Choices(1).TextRtf <> String.Empty Then TextChoice2.Rtf = trueFalse.Choices(1).TextRtf

            Option1.Checked = trueFalse.Choices(0).SelectedKey
            Option2.Checked = trueFalse.Choices(1).SelectedKey
        End If

        If trueFalse.PictureImage IsNot Nothing Then
            ' The control keeps its own full-size clone in QuestionImage, while the picture box
            ' shows only a thumbnail scaled to its current size.
            QuestionImage = ImageUtilities.GetClonedImage(trueFalse.PictureImage)
            PictureBoxQuestion.Image = ImageUtilities.GetProportionalThumbnailImage(QuestionImage, PictureBoxQuestion.Width, _
                                                                PictureBoxQuestion.Height)
        End If

        QuestionNumber = trueFalse.QuestionNumber

        TextMarks.Text = trueFalse.MarksValue
        TextCategory.Text = trueFalse.Category
        TextLevel.Text = trueFalse.Level

        CheckBoxKeepTogether.Checked = trueFalse.KeepTogether
        ComboBoxAlignment.Text = trueFalse.PictureAlignment

    End Sub

    Private Sub ApplyTextBoxFontsAndColors(ByVal newFont As Font, ByVal newColor As Color)
        ' A Nothing font leaves both fonts and colors unchanged, even when a color was supplied.
        If newFont Is Nothing Then Return
        ' Each box gets its own font clone rather than sharing one instance.
        TextQuestion.Font = FontUtilities.GetFontClone(newFont)
        TextQuestion.ForeColor = newColor
        TextChoice1.Font = FontUtilities.GetFontClone(newFont)
        TextChoice1.ForeColor = newColor
        TextChoice2.Font = FontUtilities.GetFontClone(newFont)
        TextChoice2.ForeColor = newColor
    End Sub

    Public Overrides Function GetTextBoxArray() As AYTRichTextBoxPrintControl.RichTextBoxControl()
        ' The bound 2 gives three elements. They are in the order question, choice 1, choice 2.
        Dim myarray(2) As AYTRichTextBoxPrintControl.RichTextBoxControl
        myarray(0) = TextQuestion
        myarray(1) = TextChoice1
        myarray(2) = TextChoice2
        GetTextBoxArray = myarray
    End Function

    Private Sub RichTextBoxQuestion_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextQuestion.GotFocus, TextChoice1.GotFocus, TextChoice2.GotFocus

        ' Records which box has focus before FocusGained runs.
        CurrentRichTextBox = sender

        FocusGained()

    End Sub

    Public Overrides Sub SetFocus()
        TextQuestion.SelectionLength = 0
        TextQuestion.Focus()
    End Sub

    Public Overrides Sub RefreshItem()
        MyBase.RefreshItem()
        TextQuestion.Focus()
    End Sub

    Private Sub TextBoxValue_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextMarks.LostFocus

        Dim decVal As Decimal

        ' Normalizes the marks on leaving the box. A blank entry becomes "0" and then parses to 0.
        ' Text that does not parse becomes "1". A valid entry such as " 2.50 " is trimmed, parsed
        ' as 2.50 and written back as "2.50". Parsing uses the current culture.
        If TextMarks.Text.Trim = String.Empty Then TextMarks.Text = "0"

        If Decimal.TryParse(TextMarks.Text.Trim, decVal) = False Then
            TextMarks.Text = "1"
            Exit Sub
        End If

        ' Every rewrite of the text fires TextChanged, which raises EventUpdateMarks.
        TextMarks.Text = decVal

    End Sub

    Private Sub TextBoxValue_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextMarks.KeyPress

        Dim bNumeric As Boolean

        bNumeric = True

        ' Because bNumeric is True, each test simply asks whether the key is a digit, a control
        ' key such as Backspace, or a decimal separator. Any other key is swallowed.
        If bNumeric = Char.IsNumber(e.KeyChar) Then
            e.Handled = False
        ElseIf bNumeric = Char.IsControl(e.KeyChar) Then
            e.Handled = False
        ElseIf bNumeric = Utilities.IsDecimalSeparator(e.KeyChar) Then
            e.Handled = False
        Else
            e.Handled = True
        End If

    End Sub

    Private Sub RadioButtons_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Option1.CheckedChanged, Option2.CheckedChanged
        EventItemChanged()
    End Sub

    Private Sub Panel1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel1.Click
        Panel1.Focus()
    End Sub

    Private Sub Panel1_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles Panel1.Scroll
        Panel1.Focus()
    End Sub

    Private Sub Panel1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles Panel1.PreviewKeyDown
        ' PageDown jumps straight to the bottom of the scroll range, and PageUp jumps to the top.
        If e.KeyCode = Keys.PageDown Then
            Panel1.VerticalScroll.Value = Panel1.VerticalScroll.Maximum
            Panel1.VerticalScroll.Value = Panel1.VerticalScroll.Maximum
        End If
        If e.KeyCode = Keys.PageUp Then
            Panel1.VerticalScroll.Value = Panel1.VerticalScroll.Minimum
            Panel1.VerticalScroll.Value = Panel1.VerticalScroll.Minimum
        End If
    End Sub

    Private Sub ComboBoxAlignment_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxAlignment.SelectedIndexChanged
        EventItemChanged()
    End Sub

    Private Sub ButtonPictureQuestion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPictureQuestion.Click
        ChangeQuestionPicture()
    End Sub

    Private Sub PictureBoxQuestion_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBoxQuestion.DoubleClick
        ChangeQuestionPicture()
    End Sub

    Private Sub ChangeQuestionPicture()

        ' EditPicture may return Nothing, which clears the picture box. The change event is raised
        ' in both cases.
        QuestionImage = UTestItem.EditPicture(QuestionImage)

        If QuestionImage IsNot Nothing Then
            PictureBoxQuestion.Image = ImageUtilities.GetProportionalThumbnailImage(QuestionImage, PictureBoxQuestion.Width, _
                                                                PictureBoxQuestion.Height)
        Else
            PictureBoxQuestion.Image = Nothing
        End If

        EventItemChanged()
    End Sub

    Private Sub CheckBoxKeepTogether_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxKeepTogether.CheckedChanged
        EventItemChanged()
    End Sub


    Private Sub TextMarks_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextMarks.TextChanged
        EventUpdateMarks()
    End Sub

    Private Sub TextLevel_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextLevel.TextChanged
        EventUpdateFilters()
    End Sub

    Private Sub TextCategory_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextCategory.TextChanged
        EventUpdateFilters()
    End Sub

    Public Overrides Sub Close()
        ' Unregisters the same three boxes that Me_Load registered.
        RapidSpell1.RemoveTextComponent(TextQuestion)
        RapidSpell1.RemoveTextComponent(TextChoice1)
        RapidSpell1.RemoveTextComponent(TextChoice2)
    End Sub

    Private Sub TextChoice1_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextChoice1.Leave
        ' Saves the plain text, not the RTF, as the default answer for true/false items created
        ' later.
        FormWorkspace.AppSettings.TrueFalseText1 = TextChoice1.Text
    End Sub

    Private Sub TextChoice2_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextChoice2.Leave
        FormWorkspace.AppSettings.TrueFalseText2 = TextChoice2.Text
    End Sub

    Private Sub LabelTipHiddenText_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelTipHiddenText.Click
        MySuperTooltip1.ShowTooltip(LabelTipHiddenText)
    End Sub

End Class
End Namespace
