Imports System.ComponentModel
Imports System.Windows.Forms

Namespace ZallaLor.ValraVo
Partial Public Class UIItemMultipleChoice
    Inherits UTextItem

#Region "Event handlers"
    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


    End Sub
#End Region


    ''' <summary>
    ''' Loads a test item into the editor. Works on a clone, so edits made here only reach the test
    ''' through the change events. Choices.Count must not exceed 15, the number of choice slots.
    ''' </summary>
    Public Overrides Sub SetValues(ByVal objDataItem As TestItem)
        ' The cast to ItemMultipleChoice fails at run time if the clone is any other TestItem
        ' type.
        Dim objItem As ItemMultipleChoice = objDataItem.Clone()

        'fonts and colours
        ApplyTextBoxFontsAndColors(objItem.TextFont, objItem.TextColor)

        'load the rtf
        If objItem.TextRtf1 <> String.Empty Then
            TextQuestion.Rtf = objItem.TextRtf1
        End If

        ' Reads as "if PictureImage is not Nothing". With no picture, PictureBoxQuestion keeps
        ' whatever it already shows.
        If objItem.PictureImage Is Nothing = False Then
            'load image
            Me.QuestionImage = objItem.PictureImage.Clone
            ' The full-size image is kept in QuestionImage and only a scaled thumbnail is shown.
            ' That way the original is not reduced to the picture box size.
            PictureBoxQuestion.Image = ImageUtilities.GetProportionalThumbnailImage(Me.QuestionImage, PictureBoxQuestion.Width, PictureBoxQuestion.Height)
        End If

        'set choices
        Dim objTextBoxes() As AYTRichTextBoxPrintControl.RichTextBoxControl = GetTextBoxChoicesArray()
        Dim objCheckBoxKeys() As System.Windows.Forms.CheckBox = GetCheckBoxKeyArray()
        Dim objPictures() As System.Windows.Forms.PictureBox = GetChoicesPictureBoxArray()
        Dim objComboBoxes() As System.Windows.Forms.ComboBox = GetComboBoxActiveArray()

        'activation
        For J As Integer = 0 To objComboBoxes.Length - 1
            ' Every activation combo is set to its first entry so slots past the loaded choices
            ' show the default. Only the combos are reset; text, key and picture of those slots
            ' keep what they already hold.
            objComboBoxes(J).SelectedIndex = 0
        Next

        For I As Integer = 0 To objItem.Choices.Count - 1
            objTextBoxes(I).Rtf = objItem.Choices(I).TextRtf
            objCheckBoxKeys(I).Checked = objItem.Choices(I).SelectedKey
            ' Active is used directly as a list index, so it must lie within the combo's item
            ' range.
            objComboBoxes(I).SelectedIndex = objItem.Choices(I).Active

            If objItem.Choices(I).Image Is Nothing = False Then
                ' ChoiceImages must hold an entry for every index from 0 to 14. The stored image
                ' is a clone and the picture box gets only a thumbnail of it.
                Me.ChoiceImages.Item(I).Image = objItem.Choices(I).Image.Clone
                objPictures(I).Image = ImageUtilities.GetProportionalThumbnailImage(Me.ChoiceImages.Item(I).Image, objPictures(I).Width, objPictures(I).Height)
            End If
        Next

        Me.QuestionNumber = objItem.QuestionNumber

        'marks
        TextMarks.Text = objItem.MarksValue

        'filters
        TextCategory.Text = objItem.Category
        TextLevel.Text = objItem.Level

        'keep together
        CheckBoxKeepTogether.Checked = objItem.KeepTogether
        ComboBoxAlignment.Text = objItem.PictureAlignment

    End Sub

    Private Sub ApplyTextBoxFontsAndColors(ByVal newFont As Font, ByVal newColor As Color)
        TextQuestion.Font = newFont
        TextQuestion.ForeColor = newColor

        Dim objTextBoxes() As AYTRichTextBoxPrintControl.RichTextBoxControl = GetTextBoxChoicesArray()
        For I As Integer = 0 To objTextBoxes.Length - 1
            objTextBoxes(I).Font = newFont
            objTextBoxes(I).ForeColor = newColor
        Next
    End Sub

    ''' <summary>
    ''' Holds 16 boxes: index 0 is the question and 1 to 15 are the choices. This order is the
    ''' Ctrl+Up/Down navigation order and the set released in Close.
    ''' </summary>
    Public Overrides Function GetTextBoxArray() As AYTRichTextBoxPrintControl.RichTextBoxControl()
        Dim objTextBoxes(15) As AYTRichTextBoxPrintControl.RichTextBoxControl
        objTextBoxes(0) = TextQuestion
        objTextBoxes(1) = TextChoice1
        objTextBoxes(2) = TextChoice2
        objTextBoxes(3) = TextChoice3
        objTextBoxes(4) = TextChoice4
        objTextBoxes(5) = TextChoice5
        objTextBoxes(6) = TextChoice6
        objTextBoxes(7) = TextChoice7
        objTextBoxes(8) = TextChoice8
        objTextBoxes(9) = TextChoice9
        objTextBoxes(10) = TextChoice10
        objTextBoxes(11) = TextChoice11
        objTextBoxes(12) = TextChoice12
        objTextBoxes(13) = TextChoice13
        objTextBoxes(14) = TextChoice14
        objTextBoxes(15) = TextChoice15

        Return objTextBoxes
    End Function

    ''' <summary>
    ''' Holds 15 boxes with zero-based choice indexes. These match the key, activation and picture
    ''' arrays and the ChoiceImages indexes.
    ''' </summary>
    Public Function GetTextBoxChoicesArray() As AYTRichTextBoxPrintControl.RichTextBoxControl()
        Dim objTextBoxes(14) As AYTRichTextBoxPrintControl.RichTextBoxControl
        objTextBoxes(0) = TextChoice1
        objTextBoxes(1) = TextChoice2
        objTextBoxes(2) = TextChoice3
        objTextBoxes(3) = TextChoice4
        objTextBoxes(4) = TextChoice5
        objTextBoxes(5) = TextChoice6
        objTextBoxes(6) = TextChoice7
        objTextBoxes(7) = TextChoice8
        objTextBoxes(8) = TextChoice9
        objTextBoxes(9) = TextChoice10
        objTextBoxes(10) = TextChoice11
        objTextBoxes(11) = TextChoice12
        objTextBoxes(12) = TextChoice13
        objTextBoxes(13) = TextChoice14
        objTextBoxes(14) = TextChoice15

        Return objTextBoxes
    End Function

    Public Function GetCheckBoxKeyArray() As CheckBox()
        Dim objCheckBoxKeys(14) As System.Windows.Forms.CheckBox
        objCheckBoxKeys(0) = CheckBoxKey1
        objCheckBoxKeys(1) = CheckBoxKey2
        objCheckBoxKeys(2) = CheckBoxKey3
        objCheckBoxKeys(3) = CheckBoxKey4
        objCheckBoxKeys(4) = CheckBoxKey5
        objCheckBoxKeys(5) = CheckBoxKey6
        objCheckBoxKeys(6) = CheckBoxKey7
        objCheckBoxKeys(7) = CheckBoxKey8
        objCheckBoxKeys(8) = CheckBoxKey9
        objCheckBoxKeys(9) = CheckBoxKey10
        objCheckBoxKeys(10) = CheckBoxKey11
        objCheckBoxKeys(11) = CheckBoxKey12
        objCheckBoxKeys(12) = CheckBoxKey13
        objCheckBoxKeys(13) = CheckBoxKey14
        objCheckBoxKeys(14) = CheckBoxKey15
        Return objCheckBoxKeys
    End Function

    ''' <summary>
    ''' ComboBoxEx derives from ComboBox, so the DotNetBar combos can be returned as plain ComboBox.
    ''' </summary>
    Public Function GetComboBoxActiveArray() As ComboBox()
        Dim objcomboBoxes(14) As System.Windows.Forms.ComboBox
        objcomboBoxes(0) = ComboBoxEx1
        objcomboBoxes(1) = ComboBoxEx2
        objcomboBoxes(2) = ComboBoxEx3
        objcomboBoxes(3) = ComboBoxEx4
        objcomboBoxes(4) = ComboBoxEx5
        objcomboBoxes(5) = ComboBoxEx6
        objcomboBoxes(6) = ComboBoxEx7
        objcomboBoxes(7) = ComboBoxEx8
        objcomboBoxes(8) = ComboBoxEx9
        objcomboBoxes(9) = ComboBoxEx10
        objcomboBoxes(10) = ComboBoxEx11
        objcomboBoxes(11) = ComboBoxEx12
        objcomboBoxes(12) = ComboBoxEx13
        objcomboBoxes(13) = ComboBoxEx14
        objcomboBoxes(14) = ComboBoxEx15
        Return objcomboBoxes
    End Function

    Public Function GetChoicesPictureBoxArray() As PictureBox()
        Dim objChoicePictures(14) As System.Windows.Forms.PictureBox
        objChoicePictures(0) = PictureBoxChoice1
        objChoicePictures(1) = PictureBoxChoice2
        objChoicePictures(2) = PictureBoxChoice3
        objChoicePictures(3) = PictureBoxChoice4
        objChoicePictures(4) = PictureBoxChoice5
        objChoicePictures(5) = PictureBoxChoice6
        objChoicePictures(6) = PictureBoxChoice7
        objChoicePictures(7) = PictureBoxChoice8
        objChoicePictures(8) = PictureBoxChoice9
        objChoicePictures(9) = PictureBoxChoice10
        objChoicePictures(10) = PictureBoxChoice11
        objChoicePictures(11) = PictureBoxChoice12
        objChoicePictures(12) = PictureBoxChoice13
        objChoicePictures(13) = PictureBoxChoice14
        objChoicePictures(14) = PictureBoxChoice15
        Return objChoicePictures
    End Function

    ''' <summary>
    ''' Any key flag change marks the item as changed.
    ''' </summary>
    Private Sub CheckBoxKeys_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
                                            CheckBoxKey2.CheckedChanged, _
                                            CheckBoxKey3.CheckedChanged, _
                                            CheckBoxKey4.CheckedChanged, _
                                            CheckBoxKey5.CheckedChanged, _
                                            CheckBoxKey6.CheckedChanged, _
                                            CheckBoxKey7.CheckedChanged, _
                                            CheckBoxKey8.CheckedChanged, _
                                            CheckBoxKey9.CheckedChanged, _
                                            CheckBoxKey10.CheckedChanged, _
                                            CheckBoxKey11.CheckedChanged, _
                                            CheckBoxKey12.CheckedChanged, _
                                            CheckBoxKey13.CheckedChanged, _
                                            CheckBoxKey14.CheckedChanged, _
                                            CheckBoxKey15.CheckedChanged
        EventItemChanged()
    End Sub

    Private Sub ComboBoxEx1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
                                                        ComboBoxEx1.SelectedIndexChanged, _
                                                        ComboBoxEx2.SelectedIndexChanged, _
                                                        ComboBoxEx3.SelectedIndexChanged, _
                                                        ComboBoxEx4.SelectedIndexChanged, _
                                                        ComboBoxEx5.SelectedIndexChanged
        EventItemChanged()
    End Sub


    ''' <summary>
    ''' The spell-check thesaurus is moved to whichever question or choice box has focus. Its
    ''' suggestions then apply to the box being typed in.
    ''' </summary>
    Private Sub Text_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        TextQuestion.GotFocus, _
        TextChoice1.GotFocus, _
        TextChoice2.GotFocus, _
        TextChoice3.GotFocus, _
        TextChoice4.GotFocus, _
        TextChoice5.GotFocus, _
        TextChoice6.GotFocus, _
        TextChoice7.GotFocus, _
        TextChoice8.GotFocus, _
        TextChoice9.GotFocus, _
        TextChoice10.GotFocus, _
        TextChoice11.GotFocus, _
        TextChoice12.GotFocus, _
        TextChoice13.GotFocus, _
        TextChoice14.GotFocus, _
        TextChoice15.GotFocus


        CurrentRichTextBox = sender

        'spelcheck continuity
        Thesaurus1.TextBoxBase = CurrentRichTextBox

    End Sub

    Private Sub Text_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles _
        TextQuestion.KeyUp, _
        TextChoice1.KeyUp, _
        TextChoice2.KeyUp, _
        TextChoice3.KeyUp, _
        TextChoice4.KeyUp, _
        TextChoice5.KeyUp, _
        TextChoice6.KeyUp, _
        TextChoice7.KeyUp, _
        TextChoice8.KeyUp, _
        TextChoice9.KeyUp, _
        TextChoice10.KeyUp, _
        TextChoice11.KeyUp, _
        TextChoice12.KeyUp, _
        TextChoice13.KeyUp, _
        TextChoice14.KeyUp, _
        TextChoice15.KeyUp

        ' Only Ctrl+Up and Ctrl+Down move between boxes. Plain arrows stay within the rich text so
        ' the caret can move between lines.
        If e.Control Then
            If e.KeyCode = Keys.Down OrElse e.KeyCode = Keys.Up Then
                NavigateTextBoxes(sender, e, GetTextBoxArray())
            End If
        End If
    End Sub

    Public Overrides Sub SetFocus()
        With Me.TextQuestion
            ' Clearing the selection leaves only a caret in the question, with no text
            ' highlighted.
            .SelectionLength = 0
            .Focus()
        End With
    End Sub

    Public Overrides Sub RefreshItem()
        MyBase.RefreshItem()

        ' Focus is taken after the base refresh so the question box ends up active.
        Me.TextQuestion.Focus()
    End Sub

    'marks wasn't solely a valid colleciton of numbers

#Region "marks"
    ''' <summary>
    ''' Normalises the marks on leaving the box. Blank becomes "0" and unparseable text becomes "1".
    ''' Valid text is rewritten from the parsed Decimal, so "007" becomes "7" while "2.50" stays
    ''' "2.50" because Decimal keeps its scale.
    ''' </summary>
    Private Sub TextBoxValue_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextMarks.LostFocus
        If TextMarks.Text.Trim = String.Empty Then
            TextMarks.Text = "0"
        End If
        Dim valueAsLong As Decimal
        If Decimal.TryParse(TextMarks.Text.Trim, valueAsLong) = False Then
            TextMarks.Text = "1"
        Else
            ' Writing Text raises TextChanged and with it EventUpdateMarks, so normalised marks
            ' are reported too.
            TextMarks.Text = valueAsLong
        End If
    End Sub

    Private Sub TextBoxValue_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextMarks.KeyPress
        Dim decimalAllowed As Boolean = True
        ' Since decimalAllowed is True, each test reads "if the character is ...". Digits, control
        ' keys such as Backspace and the decimal separator pass; every other key press is
        ' swallowed. Char.IsNumber also admits characters like '½', and the LostFocus parse
        ' rejects those.
        If decimalAllowed = Char.IsNumber(e.KeyChar) Then
            e.Handled = False
        ElseIf decimalAllowed = Char.IsControl(e.KeyChar) Then
            e.Handled = False
        ElseIf decimalAllowed = Utilities.IsDecimalSeparator(e.KeyChar) Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

#Region "panel"
    ''' <summary>
    ''' Clicking or scrolling gives the panel focus so that its PreviewKeyDown receives PageUp and
    ''' PageDown.
    ''' </summary>
    Private Sub Panel1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel1.Click
        Me.Panel1.Focus()
    End Sub


    Private Sub Panel1_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles Panel1.Scroll
        Me.Panel1.Focus()
    End Sub

    ''' <summary>
    ''' PageDown jumps straight to the bottom of the panel and PageUp to the top, not one page at a
    ''' time.
    ''' </summary>
    Private Sub Panel1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles Panel1.PreviewKeyDown
        If e.KeyCode = Keys.PageDown Then
            Me.Panel1.VerticalScroll.Value = Me.Panel1.VerticalScroll.Maximum
            Me.Panel1.VerticalScroll.Value = Me.Panel1.VerticalScroll.Maximum
        ElseIf e.KeyCode = Keys.PageUp Then
            Me.Panel1.VerticalScroll.Value = Me.Panel1.VerticalScroll.Minimum
            Me.Panel1.VerticalScroll.Value = Me.Panel1.VerticalScroll.Minimum
        End If
    End Sub

#End Region


    Private Sub TextValue_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextMarks.GotFocus
        ' The marks box becomes the current box for the base class but is not attached to the
        ' thesaurus.
        CurrentRichTextBox = TextMarks
    End Sub


    ''' <summary>
    ''' On invalid marks, the user is told and focus returns to the box with its first three
    ''' characters selected.
    ''' </summary>
    Private Sub TextValue_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextMarks.LostFocus
        If TextMarks.Text.Trim = String.Empty Then
            TextMarks.Text = "0"
        End If
        Dim valueAsLong As Decimal
        If Decimal.TryParse(TextMarks.Text.Trim, valueAsLong) = False Then
            Utilities.ShowInfoMessage("Not a valid number.")
            TextMarks.SelectionStart = 0
            ' SelectionLength 3 covers at most the first three characters. Longer entries are only
            ' partly selected.
            TextMarks.SelectionLength = 3
            TextMarks.Focus()
        Else
            TextMarks.Text = valueAsLong
        End If
    End Sub

    Private Sub TextValue_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextMarks.KeyPress
        Dim decimalAllowed As Boolean = True
        If decimalAllowed = Char.IsNumber(e.KeyChar) Then
            e.Handled = False
        ElseIf decimalAllowed = Char.IsControl(e.KeyChar) Then
            e.Handled = False
        ElseIf decimalAllowed = Utilities.IsDecimalSeparator(e.KeyChar) Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub
#End Region

    ''' <summary>
    ''' After shuffling, the whole item is pushed back to the test through EventUpdateItem.
    ''' </summary>
    Private Sub btnRandomize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRandomize.Click
        'randomize the multiple choice answers

        Randomize()

        EventUpdateItem()
    End Sub

    ''' <summary>
    ''' Shuffles the choices. A choice is kept if it has non-blank text or an image. Its text, RTF,
    ''' key, activation, thumbnail and image move together as one RandomMultipleChoiceItem. A
    ''' ListBox serves only as the item container for Utilities.RandomizeObjects.
    ''' </summary>
    Private Sub Randomize()
        Dim objRandomItems As New ListBox

        Dim objChoicesTextBoxes() As AYTRichTextBoxPrintControl.RichTextBoxControl = GetTextBoxChoicesArray()
        Dim objChoicesCheckBoxKey() As CheckBox = GetCheckBoxKeyArray()
        Dim objComboBoxesActive() As ComboBox = GetComboBoxActiveArray()
        Dim objPictureBoxes() As PictureBox = GetChoicesPictureBoxArray()


        'create objects for items that have a value
        Dim objRandomItem As RandomMultipleChoiceItem
        For I As Integer = 0 To objChoicesTextBoxes.Length - 1
            ' A choice with only whitespace text and no image is dropped. Its slot ends up empty
            ' after the shuffle.
            If objChoicesTextBoxes(I).Text.Trim <> String.Empty OrElse _
                ChoiceImages.Item(I).Image Is Nothing = False Then
                objRandomItem = New RandomMultipleChoiceItem
                objRandomItem.Text = objChoicesTextBoxes(I).Text
                objRandomItem.RichText = objChoicesTextBoxes(I).Rtf
                objRandomItem.Key = objChoicesCheckBoxKey(I).Checked
                objRandomItem.Active = objComboBoxesActive(I).SelectedIndex
                ' The existing thumbnail is carried over rather than rebuilt from the image.
                objRandomItem.Thumbnail = objPictureBoxes(I).Image
                objRandomItem.Image = Me.ChoiceImages.Item(I).Image
                objRandomItems.Items.Add(objRandomItem)
            End If

        Next

        'clear all items
        For I As Integer = 0 To objChoicesTextBoxes.Length - 1
            ' All 15 slots are cleared first. Refilling then uses only the first N slots, so kept
            ' choices close up at the top and blanks fall to the end. For example, choices in
            ' slots 1, 3 and 7 land in slots 1 to 3 in random order.
            objChoicesTextBoxes(I).Text = String.Empty
            objChoicesTextBoxes(I).Rtf = String.Empty
            objChoicesCheckBoxKey(I).Checked = False
            objComboBoxesActive(I).SelectedIndex = 0
            objPictureBoxes(I).Image = Nothing
            Me.ChoiceImages.Item(I).Image = Nothing
        Next

        'randomize the items
        objRandomItems = Utilities.RandomizeObjects(objRandomItems)

        'recreate the objects in the new order
        For I As Integer = 0 To objRandomItems.Items.Count - 1
            objRandomItem = CType(objRandomItems.Items.Item(I), RandomMultipleChoiceItem)
            objChoicesTextBoxes(I).Text = objRandomItem.Text
            ' Rtf is assigned after Text and replaces it, so formatting survives the move.
            objChoicesTextBoxes(I).Rtf = objRandomItem.RichText
            objChoicesCheckBoxKey(I).Checked = objRandomItem.Key
            objComboBoxesActive(I).SelectedIndex = objRandomItem.Active
            Me.ChoiceImages.Item(I).Image = objRandomItem.Image
            objPictureBoxes(I).Image = objRandomItem.Thumbnail
        Next

        objRandomItems = Nothing
    End Sub

    Private Sub ComboBoxAlignment_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxAlignment.SelectedIndexChanged
        EventItemChanged()
    End Sub

    Private Sub ButtonOnOff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        EventItemChanged()
    End Sub


    Private Sub ButtonPictureChoice_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonPictureItem10.Click, ButtonPictureItem9.Click, ButtonPictureItem8.Click, ButtonPictureItem7.Click, ButtonPictureItem6.Click, ButtonPictureItem5.Click, ButtonPictureItem4.Click, ButtonPictureItem3.Click, ButtonPictureItem15.Click, ButtonPictureItem14.Click, ButtonPictureItem13.Click, ButtonPictureItem12.Click, ButtonPictureItem11.Click, ButtonPictureItem2.Click, ButtonPictureItem1.Click
        ' Sender must be a ButtonX whose Tag holds the zero-based choice index, 0 to 14.
        Dim objButtonSender As DevComponents.DotNetBar.ButtonX = sender
        Dim index As Integer = CInt(objButtonSender.Tag)

        ChangeItemPicture(index)
    End Sub

    Private Sub PictureBoxChoice_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBoxChoice10.DoubleClick, PictureBoxChoice9.DoubleClick, PictureBoxChoice8.DoubleClick, PictureBoxChoice7.DoubleClick, PictureBoxChoice6.DoubleClick, PictureBoxChoice5.DoubleClick, PictureBoxChoice4.DoubleClick, PictureBoxChoice3.DoubleClick, PictureBoxChoice15.DoubleClick, PictureBoxChoice14.DoubleClick, PictureBoxChoice13.DoubleClick, PictureBoxChoice12.DoubleClick, PictureBoxChoice11.DoubleClick, PictureBoxChoice2.DoubleClick, PictureBoxChoice1.DoubleClick
        ' Tag on each choice picture box must hold the same zero-based index as its button.
        Dim objImagebox As PictureBox = CType(sender, PictureBox)
        Dim index As Integer = CInt(objImagebox.Tag)
        ChangeItemPicture(index)
    End Sub

    ''' <summary>
    ''' Edits or removes the picture of one choice. The full image goes to ChoiceImages and a
    ''' thumbnail to the matching picture box. When EditPicture returns Nothing, both are cleared.
    ''' </summary>
    Private Sub ChangeItemPicture(ByVal index As Integer)
        'get image and store
        Me.ChoiceImages.Item(index).Image = EditPicture(Me.ChoiceImages.Item(index).Image)

        'change the pictbox on the form
        Dim objPictures() As System.Windows.Forms.PictureBox = GetChoicesPictureBoxArray()
        If Me.ChoiceImages.Item(index).Image Is Nothing Then
            objPictures(index).Image = Nothing
        Else
            objPictures(index).Image = ImageUtilities.GetProportionalThumbnailImage(Me.ChoiceImages.Item(index).Image, objPictures(index).Width, objPictures(index).Height)
        End If

        ' The change is reported even when the picture ends up unchanged or removed.
        EventItemChanged()
    End Sub


    Private Sub ButtonPictureQuestion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPictureQuestion.Click
        ChangeQuestionPicture()
    End Sub

    Private Sub PictureBoxQuestion_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBoxQuestion.DoubleClick
        ChangeQuestionPicture()
    End Sub


    ''' <summary>
    ''' Same pattern as the choice pictures, applied to the question image.
    ''' </summary>
    Private Sub ChangeQuestionPicture()
        QuestionImage = EditPicture(QuestionImage)
        If QuestionImage Is Nothing = False Then
            PictureBoxQuestion.Image = ImageUtilities.GetProportionalThumbnailImage(QuestionImage, PictureBoxQuestion.Width, PictureBoxQuestion.Height)
        Else
            PictureBoxQuestion.Image = Nothing
        End If
        EventItemChanged()
    End Sub

    Private Sub CheckBoxKeepTogether_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxKeepTogether.CheckedChanged
        EventItemChanged()
    End Sub

    Private Sub TextMarks_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextMarks.TextChanged
        EventUpdateMarks()
    End Sub

    Private Sub TextLevel_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextLevel.TextChanged
        EventUpdateFilters()
    End Sub

    Private Sub TextCategory_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextCategory.TextChanged
        EventUpdateFilters()
    End Sub

    ''' <summary>
    ''' Tag works as a two-state flag. 1 shows the grey tick and 0 shows the green tick, and each
    ''' click flips it. CInt fails if Tag holds something other than a number.
    ''' </summary>
    Private Sub PictureBoxActivation1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim objPicture As PictureBox = CType(sender, PictureBox)
        If CInt(objPicture.Tag) = 0 Then
            objPicture.Tag = 1
            objPicture.Image = My.Resources.tickgrey16
        Else
            objPicture.Tag = 0
            objPicture.Image = My.Resources.tickgreen16
        End If
    End Sub

    ''' <summary>
    ''' Each of the 16 text boxes is removed from RapidSpell so the spell checker no longer holds
    ''' references to them.
    ''' </summary>
    Public Overrides Sub Close()
        'close all of the AYTTextbox item dictionary references (can garbage collect the ayttextboxes now)
        Dim objTextBoxes() = GetTextBoxArray()
        For I As Integer = 0 To objTextBoxes.Length - 1
            RapidSpell.RemoveTextComponent(objTextBoxes(I))
        Next
    End Sub
End Class
End Namespace
