Imports ZallaLor.AYTRichTextBoxPrintControl

Namespace ZallaLor.ValraVo
''' <summary>
''' Editor for one long-answer item: question, written answer, extra answer lines, marks, level,
''' category, and a picture each for the question and the answer. ItemLongAnswer.Update reads the
''' controls back.
''' </summary>
Public Class UItemLongAnswer
    Inherits UTextItem

    ''' <summary>
    ''' Holds the full-size answer picture. PictureBoxAnswer shows only a thumbnail scaled from it,
    ''' so SetValues and AnswerPicture_Click update both together.
    ''' </summary>
    Private _answerImage As Image

    ' Set while SetValues fills the controls, so that loading raises no change events.
    Private m_loading As Boolean

    Public Property AnswerImage() As Image
        Get
            Return _answerImage
        End Get
        Set(ByVal value As Image)
            _answerImage = value
        End Set
    End Property

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' The display name is stored on the base class after the designer has built the controls.
        MyBase.ItemName = "Long Answer"

    End Sub

    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Panel1.Font = FontUtilities.GetSafeFont("Segoe UI", 9, FontStyle.Regular)

        ' Without the spelling files the editor still works, just without checking as you type.
        Try
            RapidSpell1.AddTextComponent(RichTextBoxQuestion)
            RapidSpell1.AddTextComponent(RichTextBoxAnswer)
        Catch ex As System.IO.DirectoryNotFoundException
        Catch ex As System.IO.IsolatedStorage.IsolatedStorageException
        Catch ex As UnauthorizedAccessException
        End Try

    End Sub

    Public Overrides Sub SetValues(ByVal objDataItem As TestItem)

        ' Throws InvalidCastException if the item passed in is not an ItemLongAnswer.
        Dim longAnswer As ItemLongAnswer = CType(objDataItem, ItemLongAnswer)

        m_loading = True
        ' The fonts go first, so that formatting stored in the RTF wins.
        If longAnswer.TextFont IsNot Nothing Then
            ' Each box gets its own clone of the font, so neither box shares a Font object with
            ' the other box or with the item.
            RichTextBoxQuestion.Font = FontUtilities.GetFontClone(longAnswer.TextFont)
            RichTextBoxQuestion.ForeColor = longAnswer.TextColor
            RichTextBoxAnswer.Font = FontUtilities.GetFontClone(longAnswer.TextFont)
            RichTextBoxAnswer.ForeColor = longAnswer.TextColor
        End If
        ' An empty stored RTF leaves the box's current content in place instead of clearing it.
        If longAnswer.TextRtf1 <> String.Empty Then RichTextBoxQuestion.Rtf = longAnswer.TextRtf1
        If longAnswer.TextRtf2 <> String.Empty Then RichTextBoxAnswer.Rtf = longAnswer.TextRtf2

        ' With no stored picture, QuestionImage and the thumbnail keep whatever they already held.
        If longAnswer.PictureImage IsNot Nothing Then
            ' Storing a clone keeps edits made in this editor off the item's own image. The
            ' thumbnail is scaled to the picture box's current size.
            QuestionImage = ImageUtilities.GetClonedImage(longAnswer.PictureImage)
            PictureBoxQuestion.Image = ImageUtilities.GetProportionalThumbnailImage(QuestionImage, PictureBoxQuestion.Width, PictureBoxQuestion.Height)
        End If
        If longAnswer.AnswerPictureImage IsNot Nothing Then
            ' The answer picture follows the same clone-then-thumbnail steps as the question
            ' picture.
            AnswerImage = ImageUtilities.GetClonedImage(longAnswer.AnswerPictureImage)
            PictureBoxAnswer.Image = ImageUtilities.GetProportionalThumbnailImage(AnswerImage, PictureBoxAnswer.Width, PictureBoxAnswer.Height)
        End If

        CheckBoxKeepTogether.Checked = longAnswer.KeepTogether
        ComboBoxAlignment.Text = longAnswer.PictureAlignment
        ComboBoxAlignmentAnswer.Text = longAnswer.AnswerPictureAlignment
        ' The stored count is clamped into the control's range before it is assigned, because
        ' assigning a NumericUpDown Value outside Minimum to Maximum throws
        ' ArgumentOutOfRangeException. A value below Minimum shows as Minimum, and one above
        ' Maximum shows as Maximum.
        NumericUpDownExtraLines.Value = Math.Max(NumericUpDownExtraLines.Minimum, Math.Min(NumericUpDownExtraLines.Maximum, longAnswer.ExtraLines))
        QuestionNumber = longAnswer.QuestionNumber
        ' This raises TextChanged, but m_loading keeps EventUpdateMarks from running.
        TextMarks.Text = longAnswer.MarksValue
        TextCategory.Text = longAnswer.Category
        TextLevel.Text = longAnswer.Level
        ' Cleared last, so every assignment above stays silent. Edits from here on raise their
        ' change events.
        m_loading = False

    End Sub

    ''' <summary>
    ''' Order is question, answer.
    ''' </summary>
    Public Overrides Function GetTextBoxArray() As RichTextBoxControl()
        Return New RichTextBoxControl() {RichTextBoxQuestion, RichTextBoxAnswer}
    End Function

    Private Sub TextBoxes_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RichTextBoxQuestion.GotFocus, RichTextBoxAnswer.GotFocus
        ' The cast holds because only the two rich text boxes are wired to this handler. The box
        ' is recorded before FocusGained runs.
        CurrentRichTextBox = CType(sender, RichTextBoxControl)
        FocusGained()
    End Sub

    Public Overrides Sub SetFocus()
        ' The selection is cleared first, so focus lands in the question with no text selected.
        RichTextBoxQuestion.SelectionLength = 0
        RichTextBoxQuestion.Focus()
    End Sub

    Public Overrides Sub RefreshItem()
        MyBase.RefreshItem()
        ' After the base refresh, focus goes back to the question box.
        RichTextBoxQuestion.Focus()
    End Sub

    Public Overrides Sub Close()
        ' Removes the same two boxes that Load tried to register.
        RapidSpell1.RemoveTextComponent(RichTextBoxQuestion)
        RapidSpell1.RemoveTextComponent(RichTextBoxAnswer)
    End Sub

#Region " Marks, level and category "

    Private Sub TextMarks_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextMarks.LostFocus
        ' Blank becomes 0, text that is not a number becomes 1, and "007" becomes "7".
        Dim value As Decimal
        If TextMarks.Text.Trim = String.Empty Then TextMarks.Text = "0"
        ' " 2.50" parses and comes back as "2.50", and "abc" becomes "1". TryParse uses the
        ' current culture. Each rewrite raises TextChanged, and so EventUpdateMarks.
        If Decimal.TryParse(TextMarks.Text.Trim, value) Then TextMarks.Text = CStr(value) Else TextMarks.Text = "1"
    End Sub

    ''' <summary>
    ''' Setting Handled to True discards the key. A minus sign is rejected, so negative marks cannot
    ''' be typed.
    ''' </summary>
    Private Sub TextMarks_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextMarks.KeyPress
        ' Digits, control keys and the decimal separator only; pasted text is checked on LostFocus.
        e.Handled = Not (Char.IsNumber(e.KeyChar) OrElse Char.IsControl(e.KeyChar) OrElse Utilities.IsDecimalSeparator(e.KeyChar))
    End Sub

    Private Sub TextMarks_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextMarks.TextChanged
        ' Edits raise EventUpdateMarks, except while SetValues is loading values.
        If Not m_loading Then EventUpdateMarks()
    End Sub

    Private Sub TextFilters_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextLevel.TextChanged, TextCategory.TextChanged
        ' Level and category share one handler, because both feed EventUpdateFilters.
        If Not m_loading Then EventUpdateFilters()
    End Sub

#End Region

#Region " Options and pictures "

    ''' <summary>
    ''' One handler serves the keep-together box, both alignment lists and the extra-lines count.
    ''' These events also fire while SetValues fills the controls, which is why m_loading is
    ''' checked.
    ''' </summary>
    Private Sub Options_Changed(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles CheckBoxKeepTogether.CheckedChanged, ComboBoxAlignment.SelectedIndexChanged, _
                ComboBoxAlignmentAnswer.SelectedIndexChanged, NumericUpDownExtraLines.ValueChanged
        If Not m_loading Then EventItemChanged()
    End Sub

    Private Sub NumericUpDownExtraLines_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDownExtraLines.Leave
        ' Runs when focus leaves the extra-lines box, so a number typed into it is dealt with at
        ' that point.
        TakeTypedNumber(NumericUpDownExtraLines)
    End Sub

    ''' <summary>
    ''' Both the button and a double-click on the thumbnail open the picture editor with the current
    ''' full-size image.
    ''' </summary>
    Private Sub QuestionPicture_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPictureQuestion.Click, PictureBoxQuestion.DoubleClick
        ' A Nothing result removes the picture and clears the thumbnail.
        QuestionImage = UTestItem.EditPicture(QuestionImage)
        If QuestionImage Is Nothing Then PictureBoxQuestion.Image = Nothing Else PictureBoxQuestion.Image = ImageUtilities.GetProportionalThumbnailImage(QuestionImage, PictureBoxQuestion.Width, PictureBoxQuestion.Height)
        ' Raised with no m_loading check, since only a user action reaches this handler.
        EventItemChanged()
    End Sub

    Private Sub AnswerPicture_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPictureAnswer.Click, PictureBoxAnswer.DoubleClick
        ' The result replaces the full-size image, and the thumbnail is rebuilt from it at the
        ' picture box's size.
        AnswerImage = UTestItem.EditPicture(AnswerImage)
        If AnswerImage Is Nothing Then PictureBoxAnswer.Image = Nothing Else PictureBoxAnswer.Image = ImageUtilities.GetProportionalThumbnailImage(AnswerImage, PictureBoxAnswer.Width, PictureBoxAnswer.Height)
        EventItemChanged()
    End Sub

    Private Sub Panel1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel1.Click
        ' Takes the focus off the text boxes, which runs the marks clean-up.
        Panel1.Focus()
    End Sub

#End Region

End Class
End Namespace
