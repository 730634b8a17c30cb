' Edits one multiple-choice test item: a question box and 15 choice slots, each slot made of a
' rich text box, key button, activation button, lock button, picture button and picture box. The
' Get*Array methods build parallel arrays with one index per slot, so Load, SetValues and
' Randomize can treat a slot's controls together. SetValues hides Panel1 while it copies an item
' into the controls, and Load or PanelVisible shows it again. Edits are reported through
' EventItemChanged, EventUpdateMarks, EventUpdateFilters and EventUpdateItem. Close removes the
' spell-checking registration that Load adds for the same 16 text boxes.
Imports System.ComponentModel
Imports System.Windows.Forms

Namespace ZallaLor.ValraVo
Partial Public Class UItemMultipleChoice
    Inherits UTextItem

#Region "Event handlers"
    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Both panels get the same family, size and style, so the controls that take their font
        ' from Panel1 or Panel2 match across the two panels.
        Panel1.Font = FontUtilities.GetSafeFont("Segoe UI", 9, FontStyle.Regular)
        Panel2.Font = FontUtilities.GetSafeFont("Segoe UI", 9, FontStyle.Regular)

        ' Limit user to 4 choices
        If Limited Then
            ' These six arrays all use index i for choice i + 1, so one index reaches every
            ' control of a slot. With Limited set, the loop disables indices 4 to 14, which are
            ' choices 5 to 15.
            Dim choiceTextBoxes() As AYTRichTextBoxPrintControl.RichTextBoxControl = GetTextBoxChoicesArray()
            Dim pictureButtons() As DevComponents.DotNetBar.ButtonX = GetButtonPictureArray()
            Dim answerButtons() As DevComponents.DotNetBar.ButtonX = GetButtonAnswerArray()
            Dim activeButtons() As DevComponents.DotNetBar.ButtonX = GetButtonActiveArray()
            Dim lockButtons() As DevComponents.DotNetBar.ButtonX = GetButtonLockedArray()
            Dim pictureBoxes() As PictureBox = GetChoicesPictureBoxArray()
            ' Slots 0 to 3 stay editable; content already in the later slots is kept.
            For i As Integer = 4 To choiceTextBoxes.Length - 1
                choiceTextBoxes(i).Enabled = False
                pictureButtons(i).Enabled = False
                answerButtons(i).Enabled = False
                activeButtons(i).Enabled = False
                lockButtons(i).Enabled = False
                pictureBoxes(i).Enabled = False
                ' A disabled PictureBox keeps its colour, so the background shows it as unavailable.
                pictureBoxes(i).BackColor = SystemColors.Control
            Next
        End If

        ' The question box sits at index 0, followed by the 15 choice boxes, so all 16 boxes are
        ' registered here. Close unregisters the same 16.
        Dim textBoxes() As AYTRichTextBoxPrintControl.RichTextBoxControl = GetTextBoxArray()
        For i As Integer = 0 To textBoxes.Length - 1
            ' Register each TextBox with RapidSpell. A box whose registration fails with one of
            ' these exceptions is left without spell checking and loading carries on.
            Try
                RapidSpell1.AddTextComponent(textBoxes(i))
            Catch ex As IO.DirectoryNotFoundException
            Catch ex As IO.IsolatedStorage.IsolatedStorageException
            Catch ex As UnauthorizedAccessException
            End Try
        Next

        ' Shown once setup is done; SetValues hides this panel while it loads values.
        Panel1.Visible = True

        ' Show a notification if user is limited to less choices.
        If Limited AndAlso Not FormWorkspace.AppSettings.NotificationHideMultipleChoiceLimited Then
            PauseForEvents(100)
            ' Example: a control at screen point (200, 100) that is 600 by 400 gives (200 + 300,
            ' 100 + 200) = (500, 300). The \ operator is integer division, so an odd width or
            ' height rounds down.
            Try
                ' Centred on this control in screen coordinates; what it returns is saved so it is
                ' not shown again.
                FormWorkspace.AppSettings.NotificationHideMultipleChoiceLimited = ShowNotification("Multiple choice items are limited to 4 choices in the Limited edition (15 choices are available in the Professional edition).", PointToScreen(New Point(0, 0)).X + Me.Width \ 2, PointToScreen(New Point(0, 0)).Y + Me.Height \ 2)
            Catch ex As ObjectDisposedException
                ' User has closed the workspace form before it completed loading.
            End Try
        End If
    End Sub
#End Region


    ''' <summary>
    ''' Copies a TestItem into the controls. The order matters: ShowMoreItems restores Panel2 first,
    ''' fonts are applied before any RTF is loaded so formatting carried in the RTF replaces the
    ''' default for that text, and the activation reset runs before the loop sets the slots that
    ''' hold loaded choices.
    ''' </summary>
    Public Overrides Sub SetValues(ByVal objDataItem As TestItem)
        ' Prevent flashing screen; PanelVisible or Load shows the panel again.
        Panel1.Visible = False

        ' Values are read from the Clone result, which must convert to ItemMultipleChoice or the
        ' assignment fails with a cast error.
        Dim objItem As ItemMultipleChoice = objDataItem.Clone()

        ' Show more choices?
        ShowMoreItems(objItem.ShowMore)

        'fonts and colours
        ApplyTextBoxFontsAndColors(objItem.TextFont, objItem.TextColor)

        'load the rtf
        If objItem.TextRtf1 <> String.Empty Then
            ' An empty TextRtf1 leaves the question box as it is.
            TextQuestion.Rtf = objItem.TextRtf1
        End If

        ' The full image is kept in QuestionImage, and the picture box gets a thumbnail scaled to
        ' its own size. ChangeQuestionPicture follows the same split.
        If objItem.PictureImage Is Nothing = False Then
            'load image
            Me.QuestionImage = objItem.PictureImage.Clone
            PictureBoxQuestion.Image = ImageUtilities.GetProportionalThumbnailImage(Me.QuestionImage, PictureBoxQuestion.Width, PictureBoxQuestion.Height)
        End If

        'set choices
        Dim objTextBoxes() As AYTRichTextBoxPrintControl.RichTextBoxControl = GetTextBoxChoicesArray()
        Dim objAnswerButtons() As DevComponents.DotNetBar.ButtonX = GetButtonAnswerArray()
        Dim objPictures() As System.Windows.Forms.PictureBox = GetChoicesPictureBoxArray()
        Dim objActiveButtons() As DevComponents.DotNetBar.ButtonX = GetButtonActiveArray()
        Dim objLockButtons() As DevComponents.DotNetBar.ButtonX = GetButtonLockedArray()

        'activation
        For J As Integer = 0 To objActiveButtons.Length - 1
            ' Every activation button is set to active so slots past the loaded choices show the
            ' default. Only these buttons are reset; text, key, lock and picture of those slots
            ' keep what they already hold.
            objActiveButtons(J).Checked = False
        Next

        For I As Integer = 0 To objItem.Choices.Count - 1
            objTextBoxes(I).Rtf = objItem.Choices(I).TextRtf
            objAnswerButtons(I).Checked = objItem.Choices(I).SelectedKey
            ' A pressed activation button means inactive: Update stores CInt(Checked), and only
            ' choices with Active = 0 are printed.
            objActiveButtons(I).Checked = (objItem.Choices(I).Active <> 0)
            objLockButtons(I).Checked = objItem.Choices(I).Locked

            If objItem.Choices(I).Image Is Nothing = False Then
                ' ChoiceImages holds the full image for the slot with the same index. Randomize
                ' and ChangeItemPicture read it from there, while the picture box only shows the
                ' scaled thumbnail.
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

    ''' <summary>
    ''' Applies to the question and to all 15 choice boxes, including those that Limited has
    ''' disabled.
    ''' </summary>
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
    ''' Index 0 is the question, so choice box n sits at index n here but at index n - 1 in
    ''' GetTextBoxChoicesArray. Load and Close use this array for spelling, and Text_KeyUp uses it
    ''' for navigation.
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
    ''' Defines the slot index that every parallel array follows: index 0 is choice 1 and index 14
    ''' is choice 15.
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

    ''' <summary>
    ''' A checked button marks its choice as a key. SetValues sets it from SelectedKey, and
    ''' Randomize moves it together with its choice.
    ''' </summary>
    Public Function GetButtonAnswerArray() As DevComponents.DotNetBar.ButtonX()
        Dim objAnswerButtons(14) As DevComponents.DotNetBar.ButtonX
        objAnswerButtons(0) = ButtonXAnswer1
        objAnswerButtons(1) = ButtonXAnswer2
        objAnswerButtons(2) = ButtonXAnswer3
        objAnswerButtons(3) = ButtonXAnswer4
        objAnswerButtons(4) = ButtonXAnswer5
        objAnswerButtons(5) = ButtonXAnswer6
        objAnswerButtons(6) = ButtonXAnswer7
        objAnswerButtons(7) = ButtonXAnswer8
        objAnswerButtons(8) = ButtonXAnswer9
        objAnswerButtons(9) = ButtonXAnswer10
        objAnswerButtons(10) = ButtonXAnswer11
        objAnswerButtons(11) = ButtonXAnswer12
        objAnswerButtons(12) = ButtonXAnswer13
        objAnswerButtons(13) = ButtonXAnswer14
        objAnswerButtons(14) = ButtonXAnswer15
        Return objAnswerButtons
    End Function

    ''' <summary>
    ''' A pressed button marks its choice as inactive (see SetValues).
    ''' </summary>
    Public Function GetButtonActiveArray() As DevComponents.DotNetBar.ButtonX()
        Dim objActiveButtons(14) As DevComponents.DotNetBar.ButtonX
        objActiveButtons(0) = ButtonXActive1
        objActiveButtons(1) = ButtonXActive2
        objActiveButtons(2) = ButtonXActive3
        objActiveButtons(3) = ButtonXActive4
        objActiveButtons(4) = ButtonXActive5
        objActiveButtons(5) = ButtonXActive6
        objActiveButtons(6) = ButtonXActive7
        objActiveButtons(7) = ButtonXActive8
        objActiveButtons(8) = ButtonXActive9
        objActiveButtons(9) = ButtonXActive10
        objActiveButtons(10) = ButtonXActive11
        objActiveButtons(11) = ButtonXActive12
        objActiveButtons(12) = ButtonXActive13
        objActiveButtons(13) = ButtonXActive14
        objActiveButtons(14) = ButtonXActive15
        Return objActiveButtons
    End Function

    ''' <summary>
    ''' A pressed button keeps its choice in place when the choices are shuffled.
    ''' </summary>
    Public Function GetButtonLockedArray() As DevComponents.DotNetBar.ButtonX()
        Dim objLockButtons(14) As DevComponents.DotNetBar.ButtonX
        objLockButtons(0) = ButtonXLock1
        objLockButtons(1) = ButtonXLock2
        objLockButtons(2) = ButtonXLock3
        objLockButtons(3) = ButtonXLock4
        objLockButtons(4) = ButtonXLock5
        objLockButtons(5) = ButtonXLock6
        objLockButtons(6) = ButtonXLock7
        objLockButtons(7) = ButtonXLock8
        objLockButtons(8) = ButtonXLock9
        objLockButtons(9) = ButtonXLock10
        objLockButtons(10) = ButtonXLock11
        objLockButtons(11) = ButtonXLock12
        objLockButtons(12) = ButtonXLock13
        objLockButtons(13) = ButtonXLock14
        objLockButtons(14) = ButtonXLock15
        Return objLockButtons
    End Function

    ''' <summary>
    ''' ButtonPictureChoice_Click reads each button's Tag as a slot index, so each Tag must be the
    ''' button's own index here, 0 to 14.
    ''' </summary>
    Public Function GetButtonPictureArray() As DevComponents.DotNetBar.ButtonX()
        Dim objPictureButtons(14) As DevComponents.DotNetBar.ButtonX
        objPictureButtons(0) = ButtonPictureItem1
        objPictureButtons(1) = ButtonPictureItem2
        objPictureButtons(2) = ButtonPictureItem3
        objPictureButtons(3) = ButtonPictureItem4
        objPictureButtons(4) = ButtonPictureItem5
        objPictureButtons(5) = ButtonPictureItem6
        objPictureButtons(6) = ButtonPictureItem7
        objPictureButtons(7) = ButtonPictureItem8
        objPictureButtons(8) = ButtonPictureItem9
        objPictureButtons(9) = ButtonPictureItem10
        objPictureButtons(10) = ButtonPictureItem11
        objPictureButtons(11) = ButtonPictureItem12
        objPictureButtons(12) = ButtonPictureItem13
        objPictureButtons(13) = ButtonPictureItem14
        objPictureButtons(14) = ButtonPictureItem15
        Return objPictureButtons
    End Function

    ''' <summary>
    ''' The thumbnails shown here match ChoiceImages index for index. PictureBoxChoice_DoubleClick
    ''' reads each box's Tag as that index.
    ''' </summary>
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
    ''' Any key flag change marks the item as changed. The buttons check themselves on click.
    ''' </summary>
    Private Sub ButtonXAnswers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
                                        ButtonXAnswer1.Click, _
                                        ButtonXAnswer2.Click, _
                                        ButtonXAnswer3.Click, _
                                        ButtonXAnswer4.Click, _
                                        ButtonXAnswer5.Click, _
                                        ButtonXAnswer6.Click, _
                                        ButtonXAnswer7.Click, _
                                        ButtonXAnswer8.Click, _
                                        ButtonXAnswer9.Click, _
                                        ButtonXAnswer10.Click, _
                                        ButtonXAnswer11.Click, _
                                        ButtonXAnswer12.Click, _
                                        ButtonXAnswer13.Click, _
                                        ButtonXAnswer14.Click, _
                                        ButtonXAnswer15.Click
        EventItemChanged()
    End Sub

    Private Sub ButtonXActiveLock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
                                                        ButtonXActive1.Click, _
                                                        ButtonXActive2.Click, _
                                                        ButtonXActive3.Click, _
                                                        ButtonXActive4.Click, _
                                                        ButtonXActive5.Click, _
                                                        ButtonXActive6.Click, _
                                                        ButtonXActive7.Click, _
                                                        ButtonXActive8.Click, _
                                                        ButtonXActive9.Click, _
                                                        ButtonXActive10.Click, _
                                                        ButtonXActive11.Click, _
                                                        ButtonXActive12.Click, _
                                                        ButtonXActive13.Click, _
                                                        ButtonXActive14.Click, _
                                                        ButtonXActive15.Click, _
                                                        ButtonXLock1.Click, _
                                                        ButtonXLock2.Click, _
                                                        ButtonXLock3.Click, _
                                                        ButtonXLock4.Click, _
                                                        ButtonXLock5.Click, _
                                                        ButtonXLock6.Click, _
                                                        ButtonXLock7.Click, _
                                                        ButtonXLock8.Click, _
                                                        ButtonXLock9.Click, _
                                                        ButtonXLock10.Click, _
                                                        ButtonXLock11.Click, _
                                                        ButtonXLock12.Click, _
                                                        ButtonXLock13.Click, _
                                                        ButtonXLock14.Click, _
                                                        ButtonXLock15.Click
        ' These clicks only flag the item as changed. Randomize reads the lock state at the moment
        ' it runs, so a lock pressed just before a shuffle takes effect.
        EventItemChanged()
    End Sub


    ''' <summary>
    ''' FocusGained moves the thesaurus to whichever question or choice box has focus, so its
    ''' suggestions apply to the box being typed in, and enables the format commands.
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


        ' The marks box is also made current, by TextValue_GotFocus, so CurrentRichTextBox follows
        ' whichever of these boxes last gained focus.
        CurrentRichTextBox = sender

        'spelcheck continuity
        FocusGained()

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

        ' Only Ctrl+Up and Ctrl+Down move between boxes, so plain arrow keys still move the caret
        ' inside the text. The 16-box array lets navigation run from the question through all of
        ' the choices.
        If e.Control Then
            If e.KeyCode = Keys.Down OrElse e.KeyCode = Keys.Up Then
                NavigateTextBoxes(sender, e, GetTextBoxArray())
            End If
        End If
    End Sub

    ''' <summary>
    ''' Clearing the selection before focusing means typing does not overwrite text that was left
    ''' selected.
    ''' </summary>
    Public Overrides Sub SetFocus()
        With Me.TextQuestion
            .SelectionLength = 0
            .Focus()
        End With
    End Sub

    Public Overrides Sub RefreshItem()
        MyBase.RefreshItem()

        ' Runs after the base refresh, so focus ends on the question box.
        Me.TextQuestion.Focus()
    End Sub

    'marks wasn't solely a valid colleciton of numbers

#Region "marks"
    ''' <summary>
    ''' Normalises the marks text when the box loses focus. Examples: "  " becomes "0", "007" parses
    ''' to 7 and becomes "7", and "abc" becomes "1". This also catches pasted text, which the
    ''' KeyPress filter does not see.
    ''' </summary>
    Private Sub TextBoxValue_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextMarks.LostFocus
        If TextMarks.Text.Trim = String.Empty Then
            TextMarks.Text = "0"
        End If
        Dim valueAsLong As Decimal
        ' Decimal.TryParse uses the current culture, so the decimal separator accepted here is the
        ' same one that Utilities.IsDecimalSeparator lets through in KeyPress when both follow
        ' that culture.
        If Decimal.TryParse(TextMarks.Text.Trim, valueAsLong) = False Then
            TextMarks.Text = "1"
        Else
            TextMarks.Text = valueAsLong
        End If
    End Sub

    ''' <summary>
    ''' Lets through digits, control characters such as Backspace and the clipboard keys, and the
    ''' decimal separator. Every other key is swallowed.
    ''' </summary>
    Private Sub TextBoxValue_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextMarks.KeyPress
        Dim decimalAllowed As Boolean = True
        ' decimalAllowed is always True, so each comparison reduces to the test itself.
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
    ''' Focusing the panel lets its PreviewKeyDown handler receive PageUp and PageDown.
    ''' </summary>
    Private Sub Panel1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel1.Click
        Me.Panel1.Focus()
    End Sub


    ''' <summary>
    ''' Scrolling also focuses the panel, so the page keys work after the scroll bar is used.
    ''' </summary>
    Private Sub Panel1_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles Panel1.Scroll
        Me.Panel1.Focus()
    End Sub

    ''' <summary>
    ''' PageDown jumps straight to the bottom and PageUp to the top, rather than moving one page at
    ''' a time.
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
        ' Makes the marks box current, in the same way that Text_GotFocus does for the question
        ' and choice boxes.
        CurrentRichTextBox = TextMarks
    End Sub


    ''' <summary>
    ''' On invalid marks, the user is told and focus returns to the box with its first three
    ''' characters selected. Not wired: TextBoxValue_LostFocus and TextBoxValue_KeyPress handle
    ''' TextMarks, as in the sibling editors, so the two pairs do not both run.
    ''' </summary>
    Private Sub TextValue_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        If TextMarks.Text.Trim = String.Empty Then
            TextMarks.Text = "0"
        End If
        Dim valueAsLong As Decimal
        If Decimal.TryParse(TextMarks.Text.Trim, valueAsLong) = False Then
            Utilities.ShowInfoMessage("Not a valid number.")
            TextMarks.SelectionStart = 0
            TextMarks.SelectionLength = 3
            TextMarks.Focus()
        Else
            TextMarks.Text = valueAsLong
        End If
    End Sub

    Private Sub TextValue_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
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
    ''' Randomize only rearranges controls, so EventUpdateItem is called afterwards to pass on the
    ''' new order.
    ''' </summary>
    Private Sub btnRandomize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRandomize.Click
        'randomize the multiple choice answers

        Randomize()

        EventUpdateItem()
    End Sub

    ''' <summary>
    ''' Shuffles the choices that have non-blank text or an image and are not locked. Each one's
    ''' text, RTF, key, activation, thumbnail and image move together as one
    ''' RandomMultipleChoiceItem, and the shuffled set goes back into the slots it came from, so
    ''' locked and blank choices keep their place, as in ItemMultipleChoice.Randomize. A ListBox
    ''' serves only as the item container for Utilities.RandomizeObjects.
    ''' </summary>
    Private Sub Randomize()
        Dim objRandomItems As New ListBox
        Dim positions As New List(Of Integer)

        Dim objChoicesTextBoxes() As AYTRichTextBoxPrintControl.RichTextBoxControl = GetTextBoxChoicesArray()
        Dim objAnswerButtons() As DevComponents.DotNetBar.ButtonX = GetButtonAnswerArray()
        Dim objActiveButtons() As DevComponents.DotNetBar.ButtonX = GetButtonActiveArray()
        Dim objLockButtons() As DevComponents.DotNetBar.ButtonX = GetButtonLockedArray()
        Dim objPictureBoxes() As PictureBox = GetChoicesPictureBoxArray()


        'create objects for items that have a value
        Dim objRandomItem As RandomMultipleChoiceItem
        For I As Integer = 0 To objChoicesTextBoxes.Length - 1
            ' A slot is shuffled when it has non-blank text or an image and is not locked.
            ' Example: slots 0 to 3 filled with slot 1 locked gives positions = [0, 2, 3], and
            ' slots 1 and 4 to 14 stay put.
            If (objChoicesTextBoxes(I).Text.Trim <> String.Empty OrElse _
                ChoiceImages.Item(I).Image Is Nothing = False) AndAlso Not objLockButtons(I).Checked Then
                objRandomItem = New RandomMultipleChoiceItem
                objRandomItem.Text = objChoicesTextBoxes(I).Text
                objRandomItem.RichText = objChoicesTextBoxes(I).Rtf
                objRandomItem.Answer = objAnswerButtons(I).Checked
                objRandomItem.Active = objActiveButtons(I).Checked
                ' The thumbnail moves with its image, so no slot needs to rescale a picture after
                ' the shuffle.
                objRandomItem.Thumbnail = objPictureBoxes(I).Image
                objRandomItem.Image = Me.ChoiceImages.Item(I).Image
                objRandomItems.Items.Add(objRandomItem)
                positions.Add(I)
            End If

        Next

        'randomize the items
        objRandomItems = Utilities.RandomizeObjects(objRandomItems)

        'put the objects back in the new order, into the slots they came from
        For I As Integer = 0 To objRandomItems.Items.Count - 1
            objRandomItem = CType(objRandomItems.Items.Item(I), RandomMultipleChoiceItem)
            ' positions(I) is the I-th eligible slot, so the shuffled items go back only into
            ' slots that were taken out. With positions [0, 2, 3], the first shuffled item lands
            ' in slot 0 and the third in slot 3. Lock buttons are left alone, since each moved
            ' slot had its lock unchecked.
            Dim slot As Integer = positions(I)
            ' Assigning Rtf replaces the content that Text just set, so the formatting comes from
            ' RichText.
            objChoicesTextBoxes(slot).Text = objRandomItem.Text
            objChoicesTextBoxes(slot).Rtf = objRandomItem.RichText
            objAnswerButtons(slot).Checked = objRandomItem.Answer
            objActiveButtons(slot).Checked = objRandomItem.Active
            Me.ChoiceImages.Item(slot).Image = objRandomItem.Image
            objPictureBoxes(slot).Image = objRandomItem.Thumbnail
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
        ' Tag is converted with CInt, so each button's Tag must hold its 0-based slot number.
        Dim objButtonSender As DevComponents.DotNetBar.ButtonX = sender
        Dim index As Integer = CInt(objButtonSender.Tag)

        ChangeItemPicture(index)
    End Sub

    Private Sub PictureBoxChoice_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBoxChoice10.DoubleClick, PictureBoxChoice9.DoubleClick, PictureBoxChoice8.DoubleClick, PictureBoxChoice7.DoubleClick, PictureBoxChoice6.DoubleClick, PictureBoxChoice5.DoubleClick, PictureBoxChoice4.DoubleClick, PictureBoxChoice3.DoubleClick, PictureBoxChoice15.DoubleClick, PictureBoxChoice14.DoubleClick, PictureBoxChoice13.DoubleClick, PictureBoxChoice12.DoubleClick, PictureBoxChoice11.DoubleClick, PictureBoxChoice2.DoubleClick, PictureBoxChoice1.DoubleClick
        Dim objImagebox As PictureBox = CType(sender, PictureBox)
        Dim index As Integer = CInt(objImagebox.Tag)
        ChangeItemPicture(index)
    End Sub

    ''' <summary>
    ''' EditPicture receives the slot's current image, and whatever it returns is stored, including
    ''' Nothing. A Nothing result clears the thumbnail. EventItemChanged is raised in every case,
    ''' even when the picture is unchanged.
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

        EventItemChanged()
    End Sub


    Private Sub ButtonPictureQuestion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPictureQuestion.Click
        ChangeQuestionPicture()
    End Sub

    Private Sub PictureBoxQuestion_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBoxQuestion.DoubleClick
        ChangeQuestionPicture()
    End Sub


    ''' <summary>
    ''' Same pattern as ChangeItemPicture: a Nothing result clears the thumbnail, and the item is
    ''' flagged as changed either way.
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
        ' Fires on every keystroke and again when TextBoxValue_LostFocus rewrites the text, so
        ' marks updates also see the normalised value.
        EventUpdateMarks()
    End Sub

    Private Sub TextLevel_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextLevel.TextChanged
        ' Level and Category both go through EventUpdateFilters, so a change to either one is
        ' handled the same way.
        EventUpdateFilters()
    End Sub

    Private Sub TextCategory_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextCategory.TextChanged
        EventUpdateFilters()
    End Sub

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
    ''' Shows Panel1 again after the base call. This pairs with SetValues hiding the panel to
    ''' prevent flashing.
    ''' </summary>
    Public Overrides Sub PanelVisible()
        MyBase.PanelVisible()
        Panel1.Visible = True
    End Sub

    Private Sub LabelTipHiddenText_Click(ByVal sender As Object, ByVal e As EventArgs) Handles LabelTipHiddenText.Click
        MySuperTooltip1.ShowTooltip(LabelTipHiddenText)
    End Sub

#Region "Show More"

    ''' <summary>
    ''' The button's text doubles as the state flag, so only ShowMoreItems should set that text, or
    ''' this comparison picks the wrong branch.
    ''' </summary>
    Private Sub ButtonShowMore_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonShowMore.Click
        If ButtonShowMore.Text = "Show More" Then
            ShowMoreItems(True)
        Else
            ShowMoreItems(False)
        End If
    End Sub

    ''' <summary>
    ''' Panel2 holds choices 9 to 15; hiding it only hides those choices and keeps their content.
    ''' </summary>
    Private Sub ShowMoreItems(ByVal more As Boolean)
        ' ShowMore records the state beside the panel's visibility, and SetValues restores it from
        ' the item's ShowMore.
        Panel2.Visible = more
        ShowMore = more
        If more Then
            ButtonShowMore.Text = "Show Less"
        Else
            ButtonShowMore.Text = "Show More"
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Unregisters the 16 boxes that Load registered, using the same GetTextBoxArray, so the two
    ''' lists match.
    ''' </summary>
    Public Overrides Sub Close()
        'close all of the AYTTextbox item dictionary references (can garbage collect the ayttextboxes now)
        Dim objTextBoxes() = GetTextBoxArray()
        For I As Integer = 0 To objTextBoxes.Length - 1
            RapidSpell1.RemoveTextComponent(objTextBoxes(I))
        Next
    End Sub
End Class
End Namespace
