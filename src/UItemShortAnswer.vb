Imports Keyoti.RapidSpell

Namespace ZallaLor.ValraVo
Public Class UItemShortAnswer
    Inherits UTextItem

    ''' <summary>
    ''' Full-size answer picture; PictureBoxAnswer shows only a thumbnail of it. Update copies a
    ''' clone of it to the item.
    ''' </summary>
    Private _answerImage As Image
    Public Property AnswerImage() As Image
        Get
            Return _answerImage
        End Get
        Set(ByVal value As Image)
            _answerImage = value
        End Set
    End Property

#Region "Subs"
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        'set name
        ItemName = "Short Answer"

        'rapidspell***************************************************************************
        RapidSpell1.AddTextComponent(TextQuestion)
        RapidSpell1.AddTextComponent(TextAnswer)

    End Sub

    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        'don't use this. it runs before the original item has been copied over
    End Sub

    Public Overrides Sub SetValues(ByVal objDataItem As TestItem)
        'fill form with data from data item

        'cast
        Dim objData As ItemShortAnswer = DirectCast(objDataItem, ItemShortAnswer)

        ' Fonts are applied before the RTF is loaded so that the RTF keeps its own formatting.
        ApplyTextBoxFontsAndColors(objData.TextFont, objData.TextColor)

        'question text
        If objData.TextRtf1 <> String.Empty Then
            TextQuestion.Rtf = objData.TextRtf1
        End If

        'answer text
        If objData.TextRtf2 <> String.Empty Then
            TextAnswer.Rtf = objData.TextRtf2
        End If

        'picture
        If objData.PictureImage IsNot Nothing Then
            ' The clone is kept at full size for editing, and only a thumbnail of it is shown in
            ' the 60x60 box.
            Me.QuestionImage = CType(objData.PictureImage.Clone, Image)
            Me.PictureBoxQuestion.Image = ImageUtilities.GetProportionalThumbnailImage(Me.QuestionImage, Me.PictureBoxQuestion.Width, Me.PictureBoxQuestion.Height)
        End If

        'answer picture
        If objData.AnswerPictureImage IsNot Nothing Then
            Me.AnswerImage = CType(objData.AnswerPictureImage.Clone, Image)
            Me.PictureBoxAnswer.Image = ImageUtilities.GetProportionalThumbnailImage(Me.AnswerImage, Me.PictureBoxAnswer.Width, Me.PictureBoxAnswer.Height)
        End If

        'set item number on questions textbox
        Me.QuestionNumber = objData.QuestionNumber

        'set other stuff
        TextMarks.Text = objData.MarksValue
        ' Setting these values fires the TextChanged, CheckedChanged and ValueChanged handlers
        ' below whenever a value differs, so loading an item raises the update events just as an
        ' edit would.
        TextCategory.Text = objData.Category
        TextLevel.Text = objData.Level
        Me.CheckBoxKeepTogether.Checked = objData.KeepTogether
        ' Only a string that matches one of the eight list items can be selected, since the combo
        ' is a DropDownList.
        Me.ComboBoxAlignment.Text = objData.PictureAlignment
        Me.ComboBoxAlignmentAnswer.Text = objData.AnswerPictureAlignment
        ' Value must lie between 0 and 10 or NumericUpDown throws.
        Me.NumericUpDownExtraLines.Value = objData.ExtraLines
    End Sub

    Private Sub ApplyTextBoxFontsAndColors(ByVal newFont As Font, ByVal newColor As Color)
        TextQuestion.Font = newFont
        TextQuestion.ForeColor = newColor
        TextAnswer.Font = newFont
        TextAnswer.ForeColor = newColor
    End Sub

    Public Overrides Function GetTextBoxArray() As AYTRichTextBoxPrintControl.RichTextBoxControl()
        Return New AYTRichTextBoxPrintControl.RichTextBoxControl() {TextQuestion, TextAnswer}
    End Function

    Private Sub TextQuestion_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextQuestion.GotFocus, TextAnswer.GotFocus
        'put thesaurus on this
        Me.CurrentRichTextBox = CType(sender, AYTRichTextBoxPrintControl.RichTextBoxControl)
        Me.CurrentRichTextBox.Focus()
        ' The thesaurus follows whichever of the two boxes last got focus, and the format commands
        ' are enabled.
        FocusGained()
    End Sub

    Public Overrides Sub SetFocus()
        'set focus on textbox
        Me.TextQuestion.SelectionLength = 0
        Me.TextQuestion.Focus()
    End Sub

    Public Overrides Sub RefreshItem()
        'DO NOT use the CurrentRichTextBox
        'or any other property unrelated to data
        'they may not be set up yet

        MyBase.RefreshItem()

        'force focus on a textbox
        'this usually gets called when the Ribbon Tab gets selected at startup
        'and that screws up the thesaurus

        Me.TextQuestion.Focus()
    End Sub

    Private Sub TextBoxValue_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextMarks.LostFocus
        'force value of one if value is not numeric

        If Me.TextMarks.Text.Trim = String.Empty Then
            ' An empty box becomes 0, not 1; only text that fails to parse is forced to "1".
            Me.TextMarks.Text = "0"
        End If

        Dim intValue As Decimal

        If Decimal.TryParse(Me.TextMarks.Text.Trim, intValue) = False Then
            Me.TextMarks.Text = "1"
        Else
            ' Writes back the parsed value in current-culture form, e.g. " 3 " becomes "3". Pasted
            ' text bypasses KeyPress and is only checked here.
            Me.TextMarks.Text = CStr(intValue)
        End If

    End Sub

    Private Sub TextBoxValue_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextMarks.KeyPress
        ' Only allow control characters, numbers, and decimal separators.
        Select Case True
            ' Char.IsNumber also accepts non-ASCII digits and numeric symbols, which
            ' Decimal.TryParse may reject, so such input ends up as "1" on LostFocus.
            Case Char.IsNumber(e.KeyChar)
                ' Digits are OK - let the key through.
                e.Handled = False
            Case Char.IsControl(e.KeyChar)
                ' A control character (Like backspace) got pressed - let it through.
                e.Handled = False
            ' More than one separator can be typed, e.g. "1.2.3"; that fails to parse on LostFocus
            ' and is reset to "1".
            Case Utilities.IsDecimalSeparator(e.KeyChar)
                ' Let the key through.
                e.Handled = False
            Case Else
                ' Don't allow this key.
                e.Handled = True
        End Select
    End Sub

    Private Sub ComboBoxAlignment_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxAlignment.SelectedIndexChanged, ComboBoxAlignmentAnswer.SelectedIndexChanged
        Me.EventItemChanged()
    End Sub

    Private Sub ButtonPictureQuestion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPictureQuestion.Click
        ChangeQuestionPicture()
    End Sub

    Private Sub PictureBoxQuestion_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBoxQuestion.DoubleClick
        ChangeQuestionPicture()
    End Sub

    Private Sub ChangeQuestionPicture()
        ' Nothing means the picture was removed, so the thumbnail is cleared too. The change event
        ' is raised either way.
        Me.QuestionImage = UTestItem.EditPicture(Me.QuestionImage)

        If Me.QuestionImage IsNot Nothing Then
            Me.PictureBoxQuestion.Image = ImageUtilities.GetProportionalThumbnailImage(Me.QuestionImage, Me.PictureBoxQuestion.Width, Me.PictureBoxQuestion.Height)
        Else
            Me.PictureBoxQuestion.Image = Nothing
        End If

        Me.EventItemChanged()
    End Sub

    Private Sub ButtonPictureAnswer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPictureAnswer.Click
        ChangeAnswerPicture()
    End Sub

    Private Sub PictureBoxAnswer_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBoxAnswer.DoubleClick
        ChangeAnswerPicture()
    End Sub

    Private Sub ChangeAnswerPicture()
        ' Same as the question picture; Nothing means the picture was removed.
        Me.AnswerImage = UTestItem.EditPicture(Me.AnswerImage)

        If Me.AnswerImage IsNot Nothing Then
            Me.PictureBoxAnswer.Image = ImageUtilities.GetProportionalThumbnailImage(Me.AnswerImage, Me.PictureBoxAnswer.Width, Me.PictureBoxAnswer.Height)
        Else
            Me.PictureBoxAnswer.Image = Nothing
        End If

        Me.EventAnswerPictureChanged()
    End Sub

    Private Sub CheckBoxKeepTogether_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxKeepTogether.CheckedChanged
        Me.EventItemChanged()
    End Sub

    Private Sub TextMarks_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextMarks.TextChanged
        Me.EventUpdateMarks()
    End Sub

    Private Sub TextLevel_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextLevel.TextChanged
        Me.EventUpdateFilters()
    End Sub

    Private Sub TextCategory_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextCategory.TextChanged
        Me.EventUpdateFilters()
    End Sub

    Private Sub NumericUpDownExtraLines_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownExtraLines.ValueChanged
        Me.EventItemChanged()
    End Sub

    Private Sub NumericUpDownExtraLines_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDownExtraLines.Leave
        TakeTypedNumber(Me.NumericUpDownExtraLines)
    End Sub

    Private Sub Panel1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel1.Click
        'this prevents the cursor from getting stuck in the textbox
        Me.Panel1.Focus()
    End Sub

    Private Sub Panel1_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles Panel1.Scroll
        'this prevents the cursor from getting stuck in the textbox
        Me.Panel1.Focus()
    End Sub

    Private Sub Panel1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles Panel1.PreviewKeyDown
        'allows user to scroll vertically from keyboard with pgup or pgdn
        'see http://stackoverflow.com/questions/6554394/keydown-event-does-not-fired-for-the-enter-key-if-there-are-buttons-on-my-panel
        'i use two lines of code because bug in third party winforms s/w

        If e.KeyCode = System.Windows.Forms.Keys.Next Then
            ' PageDown jumps straight to the bottom of the panel rather than one page, and PageUp
            ' below jumps straight to the top.
            Panel1.VerticalScroll.Value = Panel1.VerticalScroll.Maximum
            Panel1.VerticalScroll.Value = Panel1.VerticalScroll.Maximum
        End If

        If e.KeyCode = System.Windows.Forms.Keys.Prior Then
            Panel1.VerticalScroll.Value = Panel1.VerticalScroll.Minimum
            Panel1.VerticalScroll.Value = Panel1.VerticalScroll.Minimum
        End If
    End Sub

    ''' <summary>
    ''' Must remove every box added to RapidSpell in New; any text box added there needs a matching
    ''' removal here.
    ''' </summary>
    Public Overrides Sub Close()
        'rapidspell
        RapidSpell1.RemoveTextComponent(TextQuestion)
        RapidSpell1.RemoveTextComponent(TextAnswer)
    End Sub

#End Region


End Class
End Namespace
