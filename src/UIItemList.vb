' Provides the editing panel for a list-type test item: a question rich text box, fifteen item
' text boxes, a picture, and fields for marks, category, level, keep-together and picture
' alignment. The constructor registers all sixteen rich text boxes with the spell checker, and
' Close unregisters the same set, so the two must stay paired. SetValues loads an ItemList into
' the controls. Edits report back through the inherited EventItemChanged, EventUpdateMarks and
' EventUpdateFilters calls. Focus handlers keep CurrentRichTextBox pointing at the box being
' edited.
Namespace ZallaLor.ValraVo
Public Class UIItemList

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()
        ItemName = "List"

        ' GetTextBoxArray is used here rather than GetTextBoxItemsArray so the question box is
        ' spell-checked along with the fifteen item boxes.
        Dim textBoxes As AYTRichTextBoxPrintControl.RichTextBoxControl() = GetTextBoxArray()
        For i As Integer = 0 To textBoxes.Length - 1
            RapidSpell1.AddTextComponent(textBoxes(i))
        Next

    End Sub

    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub

    ''' <summary>
    ''' The argument must really be an ItemList, or the DirectCast throws InvalidCastException.
    ''' </summary>
    Public Overrides Sub SetValues(ByVal objDataItem As TestItem)

        Dim listItem As ItemList = DirectCast(objDataItem, ItemList)
        ' Font and colour are set before any content is loaded, so they act as the defaults for
        ' every box.
        ApplyTextBoxFontsAndColors(listItem.TextFont, listItem.TextColor)

        ' An empty question RTF leaves the question box's current content as it is.
        If listItem.TextRtf1 <> String.Empty Then
            TextQuestion.Rtf = listItem.TextRtf1
        End If


        ' Item i fills box i, so there is room for at most fifteen list items; a sixteenth would
        ' index past the array. Boxes beyond ListItems.Count keep whatever they held before.
        Dim textBoxes As AYTRichTextBoxPrintControl.RichTextBoxControl() = GetTextBoxItemsArray()
        For i As Integer = 0 To listItem.ListItems.Count - 1
            textBoxes(i).Text = listItem.ListItems(i).TextString
            ' The Rtf assignment replaces the plain text just set, so the box ends with the RTF
            ' content.
            textBoxes(i).Rtf = listItem.ListItems(i).TextRtf
        Next

        If listItem.PictureImage IsNot Nothing Then
            ' A clone is kept so later edits to QuestionImage do not touch the data item's image.
            ' Only the scaled thumbnail is shown.
            QuestionImage = DirectCast(listItem.PictureImage.Clone(), Image)
            Picture1.Image = ImageUtilities.GetProportionalThumbnailImage(QuestionImage, Picture1.Width, Picture1.Height)
        End If

        QuestionNumber = listItem.QuestionNumber
        TextMarks.Text = listItem.MarksValue
        TextCategory.Text = listItem.Category
        TextLevel.Text = listItem.Level
        CheckBoxKeepTogether.Checked = listItem.KeepTogether
        ComboBoxAlignment.Text = listItem.PictureAlignment

    End Sub

    Private Sub ApplyTextBoxFontsAndColors(ByVal newFont As Font, ByVal newColor As Color)

        TextQuestion.Font = newFont
        TextQuestion.ForeColor = newColor

        Dim textBoxes As AYTRichTextBoxPrintControl.RichTextBoxControl() = GetTextBoxItemsArray()
        For i As Integer = 0 To textBoxes.Length - 1
            textBoxes(i).Font = newFont
            textBoxes(i).ForeColor = newColor
        Next

    End Sub

    ''' <summary>
    ''' Index 0 is the question box and 1 to 15 are the items in order. NavigateTextBoxes relies on
    ''' this order for Ctrl+Up/Down movement.
    ''' </summary>
    Public Overrides Function GetTextBoxArray() As AYTRichTextBoxPrintControl.RichTextBoxControl()

        Dim textBoxes As New List(Of AYTRichTextBoxPrintControl.RichTextBoxControl)(15)

        'Add the question text box.
        textBoxes.Add(TextQuestion)

        textBoxes.Add(TextItem1)
        textBoxes.Add(TextItem2)
        textBoxes.Add(TextItem3)
        textBoxes.Add(TextItem4)
        textBoxes.Add(TextItem5)
        textBoxes.Add(TextItem6)
        textBoxes.Add(TextItem7)
        textBoxes.Add(TextItem8)
        textBoxes.Add(TextItem9)
        textBoxes.Add(TextItem10)
        textBoxes.Add(TextItem11)
        textBoxes.Add(TextItem12)
        textBoxes.Add(TextItem13)
        textBoxes.Add(TextItem14)
        textBoxes.Add(TextItem15)

        Return textBoxes.ToArray()

    End Function

    ''' <summary>
    ''' Same boxes as GetTextBoxArray without the question, so index i lines up with ListItems(i) in
    ''' SetValues.
    ''' </summary>
    Public Function GetTextBoxItemsArray() As AYTRichTextBoxPrintControl.RichTextBoxControl()

        Dim textBoxes As New List(Of AYTRichTextBoxPrintControl.RichTextBoxControl)(15)

        textBoxes.Add(TextItem1)
        textBoxes.Add(TextItem2)
        textBoxes.Add(TextItem3)
        textBoxes.Add(TextItem4)
        textBoxes.Add(TextItem5)
        textBoxes.Add(TextItem6)
        textBoxes.Add(TextItem7)
        textBoxes.Add(TextItem8)
        textBoxes.Add(TextItem9)
        textBoxes.Add(TextItem10)
        textBoxes.Add(TextItem11)
        textBoxes.Add(TextItem12)
        textBoxes.Add(TextItem13)
        textBoxes.Add(TextItem14)
        textBoxes.Add(TextItem15)

        Return textBoxes.ToArray()

    End Function

    Private Sub Text_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) _
     Handles TextQuestion.GotFocus, TextItem1.GotFocus, TextItem2.GotFocus, TextItem3.GotFocus, _
             TextItem4.GotFocus, TextItem5.GotFocus, TextItem6.GotFocus, TextItem7.GotFocus, TextItem8.GotFocus, TextItem9.GotFocus, _
             TextItem10.GotFocus, TextItem11.GotFocus, TextItem12.GotFocus, TextItem13.GotFocus, TextItem14.GotFocus, TextItem15.GotFocus

        ' Tracking the focused box lets shared tools act on it; the thesaurus is re-pointed at
        ' each focus change.
        CurrentRichTextBox = DirectCast(sender, AYTRichTextBoxPrintControl.RichTextBoxControl)
        Thesaurus1.TextBoxBase = CurrentRichTextBox

    End Sub

    Private Sub Text_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) _
     Handles TextQuestion.KeyUp, TextItem1.KeyUp, TextItem2.KeyUp, TextItem3.KeyUp, TextItem4.KeyUp, TextItem5.KeyUp, _
     TextItem6.KeyUp, TextItem7.KeyUp, TextItem8.KeyUp, TextItem9.KeyUp, TextItem10.KeyUp, TextItem11.KeyUp, TextItem12.KeyUp, _
     TextItem13.KeyUp, TextItem14.KeyUp, TextItem15.KeyUp

        If e.Control Then 'allows you to switch from one textbox to another using the arrow keys 
            If e.KeyCode = Keys.Down OrElse e.KeyCode = Keys.Up Then
                ' The full array is passed, so Ctrl+Up from the first item box can reach the
                ' question box.
                NavigateTextBoxes(sender, e, GetTextBoxArray())
            End If
        End If

    End Sub

    Public Overrides Sub SetFocus()

        ' Clearing the selection length first means focusing does not leave earlier text
        ' highlighted.
        TextQuestion.SelectionLength = 0
        TextQuestion.Focus()

    End Sub

    Public Overrides Sub RefreshItem()
        MyBase.RefreshItem()

        TextQuestion.Focus()
    End Sub

    ''' <summary>
    ''' TextMarks has two LostFocus handlers. This one turns blank into "0" and an unparsable value
    ''' into "1"; a valid value is rewritten through CStr, e.g. " 3 " trims and parses to 3 and
    ''' becomes "3".
    ''' </summary>
    Private Sub TextBoxValue_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) _
      Handles TextMarks.LostFocus

        If TextMarks.Text.Trim = String.Empty Then
            TextMarks.Text = "0"
        End If
        Dim value As Decimal
        If Not Decimal.TryParse(TextMarks.Text.Trim, value) Then
            TextMarks.Text = "1"
        Else
            TextMarks.Text = CStr(value)
        End If

    End Sub

    Private Sub TextBoxValue_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
      Handles TextMarks.KeyPress

        ' The flag is always True, so each comparison is just a test of the predicate. Digits,
        ' control characters such as Backspace, and the decimal separator are let through; every
        ' other key is swallowed by setting Handled.
        Dim isCulDecimalPoint As Boolean = True

        If isCulDecimalPoint = Char.IsNumber(e.KeyChar) Then
            e.Handled = False
        ElseIf isCulDecimalPoint = Char.IsControl(e.KeyChar) Then
            e.Handled = False
        ElseIf isCulDecimalPoint = Utilities.IsDecimalSeparator(e.KeyChar) Then
            e.Handled = False
        Else
            e.Handled = True
        End If

    End Sub

    Private Sub ButtonPictureQuestion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
     Handles ButtonPictureQuestion.Click

        ChangeQuestionPicture()

    End Sub

    Private Sub Picture1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) _
     Handles Picture1.DoubleClick

        ChangeQuestionPicture()

    End Sub

    ''' <summary>
    ''' EditPicture may return Nothing, which clears the picture box. The item is marked changed in
    ''' both cases.
    ''' </summary>
    Private Sub ChangeQuestionPicture()

        QuestionImage = UTestItem.EditPicture(QuestionImage)

        If QuestionImage IsNot Nothing Then
            Picture1.Image = ImageUtilities.GetProportionalThumbnailImage(QuestionImage, Picture1.Width, Picture1.Height)
        Else
            Picture1.Image = Nothing
        End If

        EventItemChanged()

    End Sub

    ''' <summary>
    ''' Giving the panel focus on click or scroll lets its PreviewKeyDown receive PageUp and
    ''' PageDown.
    ''' </summary>
    Private Sub Panel1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel1.Click

        Panel1.Focus()

    End Sub

    Private Sub Panel1_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) _
     Handles Panel1.Scroll

        Panel1.Focus()

    End Sub

    Private Sub Panel1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) _
     Handles Panel1.PreviewKeyDown

        'Double setting of values is a bug fix.
        If e.KeyCode = Keys.PageDown Then
            ' PageDown jumps straight to the bottom of the panel rather than moving one page.
            Panel1.VerticalScroll.Value = Panel1.VerticalScroll.Maximum
            Panel1.VerticalScroll.Value = Panel1.VerticalScroll.Maximum
        End If
        If e.KeyCode = Keys.PageUp Then
            Panel1.VerticalScroll.Value = Panel1.VerticalScroll.Minimum
            Panel1.VerticalScroll.Value = Panel1.VerticalScroll.Minimum
        End If

    End Sub

    Private Sub ComboBoxAlignment_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
     Handles ComboBoxAlignment.SelectedIndexChanged

        EventItemChanged()

    End Sub

    Private Sub CheckBoxKeepTogether_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
     Handles CheckBoxKeepTogether.CheckedChanged

        EventItemChanged()

    End Sub

    ''' <summary>
    ''' This fires on every keystroke, and also when the LostFocus handlers rewrite the text.
    ''' </summary>
    Private Sub TextMarks_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
     Handles TextMarks.TextChanged

        EventUpdateMarks()

    End Sub

    Private Sub TextLevel_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
       Handles TextLevel.TextChanged

        EventUpdateFilters()

    End Sub

    Private Sub TextCategory_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
      Handles TextCategory.TextChanged

        EventUpdateFilters()

    End Sub

    Private Sub TextValue_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) _
      Handles TextMarks.GotFocus

        ' Focus on the marks box also updates CurrentRichTextBox, so shared tools follow it here
        ' too.
        CurrentRichTextBox = TextMarks

    End Sub

    ''' <summary>
    ''' Second LostFocus handler for TextMarks: an unparsable value shows a message and refocuses
    ''' the box with the first three characters selected, ready to retype. A blank box still becomes
    ''' "0", which parses.
    ''' </summary>
    Private Sub TextValue_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) _
      Handles TextMarks.LostFocus

        If TextMarks.Text.Trim = String.Empty Then
            TextMarks.Text = "0"
        End If
        Dim marks As Decimal
        If Not Decimal.TryParse(TextMarks.Text.Trim, marks) Then
            Utilities.ShowInfoMessage("Not a valid number.")
            TextMarks.SelectionStart = 0
            TextMarks.SelectionLength = 3
            TextMarks.Focus()
        Else
            TextMarks.Text = CStr(marks)
        End If

    End Sub

    ''' <summary>
    ''' Same key filter as TextBoxValue_KeyPress, attached to the same KeyPress event.
    ''' </summary>
    Private Sub TextValue_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
      Handles TextMarks.KeyPress

        Dim isCulDecimalPoint As Boolean = True

        If isCulDecimalPoint = Char.IsNumber(e.KeyChar) Then
            e.Handled = False
        ElseIf isCulDecimalPoint = Char.IsControl(e.KeyChar) Then
            e.Handled = False
        ElseIf isCulDecimalPoint = Utilities.IsDecimalSeparator(e.KeyChar) Then
            e.Handled = False
        Else
            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' This removes exactly the boxes the constructor added to the spell checker, so both must use
    ''' the same array.
    ''' </summary>
    Public Overrides Sub Close()

        Dim textBoxes As AYTRichTextBoxPrintControl.RichTextBoxControl() = GetTextBoxArray()
        For i As Integer = 0 To textBoxes.Length - 1
            RapidSpell1.RemoveTextComponent(textBoxes(i))
        Next

    End Sub

End Class
End Namespace
