' Provides the editor for a question item made of a question text, up to fifteen prompts and up to
' fifteen list entries, each held in its own rich text box. SetValues fills those boxes and the
' marks, category, level, alignment and picture controls from an ItemListWithPrompts. Load
' registers every box with RapidSpell1, and Close removes them again. GetTextBoxArray fixes one
' shared order (question, prompts, items) that spelling, fonts and Ctrl+Up/Down navigation all
' rely on. In Limited mode only the first five prompts and items stay editable.
Namespace ZallaLor.ValraVo
Partial Public Class UItemListWithPrompts
    Inherits UTextItem

    ''' <summary>
    ''' Sets the panel fonts first, then in Limited mode disables the extra boxes, then registers
    ''' all 31 boxes for spelling, and finally shows the Limited notice unless the stored setting
    ''' says it is hidden.
    ''' </summary>
    Private Sub Me_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Panel1.Font = FontUtilities.GetSafeFont("Segoe UI", 9.0F, System.Drawing.FontStyle.Regular)
        Panel2.Font = FontUtilities.GetSafeFont("Segoe UI", 9.0F, System.Drawing.FontStyle.Regular)

        Dim MyRichTextBoxes As AYTRichtextboxPrintControl.RichTextBoxControl()
        If MyGlobalVariables.Limited = True Then
            Dim MyPromptRichTextBoxes As AYTRichtextboxPrintControl.RichTextBoxControl()
            MyPromptRichTextBoxes = GetTextBoxItemsArray()
            ' The loop starts at index 5, so indexes 0 to 4 stay enabled; for items that leaves
            ' TextItem1 to TextItem5 editable and disables TextItem6 to TextItem15.
            For i As Integer = 5 To MyPromptRichTextBoxes.Length - 1
                MyPromptRichTextBoxes(i).Enabled = False
            Next

            MyPromptRichTextBoxes = GetTextBoxPromptsArray()
            For i As Integer = 5 To MyPromptRichTextBoxes.Length - 1
                MyPromptRichTextBoxes(i).Enabled = False
            Next
        End If
        MyRichTextBoxes = GetTextBoxArray()
        For i As Integer = 0 To MyRichTextBoxes.Length - 1
            ' Each box is registered in its own Try, so one of these storage or access exceptions
            ' skips only that box and the loop goes on to the next.
            Try
                RapidSpell1.AddTextComponent(MyRichTextBoxes(i))
            Catch ex As System.IO.DirectoryNotFoundException
            Catch ex As System.IO.IsolatedStorage.IsolatedStorageException
            Catch ex As System.UnauthorizedAccessException

            End Try
        Next

        Panel1.Visible = True
        If MyGlobalVariables.Limited = True Then
            If My.Forms.FormWorkspace.AppSettings.NotificationHideListPromptsLimited = False Then
                PauseForEvents(100)
                Try
                    ' The notice is centred on this control in screen coordinates: a control at
                    ' screen (200,100) that is 400 by 300 gives (400,250). The returned value
                    ' becomes the hide flag, so a True result stops the notice on later loads.
                    My.Forms.FormWorkspace.AppSettings.NotificationHideListPromptsLimited = ShowNotification("List items are limited to 5 in the Limited edition (15 items are available in the Professional edition).", Me.PointToScreen(New Point(0, 0)).X + Me.Width \ 2, Me.PointToScreen(New Point(0, 0)).Y + Me.Height \ 2)
                Catch ex As ObjectDisposedException
                    'throw, form closed.
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' The item must be an ItemListWithPrompts or the CType throws. Panel1 stays hidden while the
    ''' controls are filled and is shown again by PanelVisible. The show-more state and fonts are
    ''' applied before any text is loaded.
    ''' </summary>
    Public Overrides Sub SetValues(ByVal objDataItem As TestItem)
        Panel1.Visible = False
        Dim hotItem As ItemListWithPrompts = CType(objDataItem, ItemListWithPrompts)

        ShowMoreItems(hotItem.ShowMore)
        ApplyTextBoxFontsAndColors(hotItem.TextFont, hotItem.TextColor)
        ' An empty stored RTF leaves the question box's current content in place instead of
        ' clearing it.
        If hotItem.TextRtf1 <> String.Empty Then
            TextQuestion.Rtf = hotItem.TextRtf1
        End If
        Dim MyPromptRichTextBoxes As AYTRichtextboxPrintControl.RichTextBoxControl()
        MyPromptRichTextBoxes = GetTextBoxPromptsArray()
        ' The count comes from the item, but the array has only 15 slots, so the item must hold at
        ' most 15 prompts. The Rtf assignment replaces the plain Text set just before it.
        For i As Integer = 0 To hotItem.PromptItems.Count - 1
            MyPromptRichTextBoxes(i).Text = hotItem.PromptItems.Item(i).TextString
            MyPromptRichTextBoxes(i).Rtf = hotItem.PromptItems.Item(i).TextRtf
        Next

        Dim MyRichTextBoxes As AYTRichtextboxPrintControl.RichTextBoxControl()
        MyRichTextBoxes = GetTextBoxItemsArray()
        ' Same rule as the prompts: the item must hold at most 15 list entries.
        For i As Integer = 0 To hotItem.ListItems.Count - 1
            MyRichTextBoxes(i).Text = hotItem.ListItems.Item(i).TextString
            MyRichTextBoxes(i).Rtf = hotItem.ListItems.Item(i).TextRtf
        Next

        ' The full image is kept in QuestionImage and only a proportional thumbnail is shown. With
        ' no image, the picture box keeps whatever it had.
        If hotItem.PictureImage IsNot Nothing Then
            QuestionImage = ImageUtilities.GetClonedImage(hotItem.PictureImage)
            Picture1.Image = GetProportionalThumbnailImage(QuestionImage, Picture1.Width, Picture1.Height)
        End If

        QuestionNumber = hotItem.QuestionNumber
        TextMarks.Text = hotItem.MarksValue
        TextCategory.Text = hotItem.Category
        TextLevel.Text = hotItem.Level
        CheckBoxKeepTogether.Checked = hotItem.KeepTogether
        ComboBoxAlignment.Text = hotItem.PictureAlignment
    End Sub

    ''' <summary>
    ''' Re-shows Panel1, which SetValues hid while loading.
    ''' </summary>
    Public Overrides Sub PanelVisible()
        MyBase.PanelVisible()
        Panel1.Visible = True
    End Sub

    ''' <summary>
    ''' A Nothing font returns early, so the colour is not applied either. Otherwise each box gets
    ''' its own font from GetFontClone.
    ''' </summary>
    Private Sub ApplyTextBoxFontsAndColors(ByVal newFont As System.Drawing.Font, ByVal newColor As System.Drawing.Color)
        If newFont Is Nothing Then Exit Sub

        Dim MyRichTextBoxes As AYTRichtextboxPrintControl.RichTextBoxControl()
        MyRichTextBoxes = GetTextBoxArray()
        For I As Integer = 0 To MyRichTextBoxes.Length - 1
            MyRichTextBoxes(I).Font = GetFontClone(newFont)
            MyRichTextBoxes(I).ForeColor = newColor
        Next
    End Sub

    ''' <summary>
    ''' Dim Array(30) gives 31 slots. Index 0 is the question, 1 to 15 are TextPrompt1 to 15, and 16
    ''' to 30 are TextItem1 to 15. Load, Close, font changes and Ctrl+Up/Down navigation all walk
    ''' this array, so its order sets the navigation order.
    ''' </summary>
    Public Overrides Function GetTextBoxArray() As AYTRichtextboxPrintControl.RichTextBoxControl()

        Dim Array(30) As AYTRichtextboxPrintControl.RichTextBoxControl
        Array(0) = TextQuestion
        Array(1) = TextPrompt1
        Array(2) = TextPrompt2
        Array(3) = TextPrompt3
        Array(4) = TextPrompt4
        Array(5) = TextPrompt5
        Array(6) = TextPrompt6
        Array(7) = TextPrompt7
        Array(8) = TextPrompt8
        Array(9) = TextPrompt9
        Array(10) = TextPrompt10
        Array(11) = TextPrompt11
        Array(12) = TextPrompt12
        Array(13) = TextPrompt13
        Array(14) = TextPrompt14
        Array(15) = TextPrompt15
        Array(16) = TextItem1
        Array(17) = TextItem2
        Array(18) = TextItem3
        Array(19) = TextItem4
        Array(20) = TextItem5
        Array(21) = TextItem6
        Array(22) = TextItem7
        Array(23) = TextItem8
        Array(24) = TextItem9
        Array(25) = TextItem10
        Array(26) = TextItem11
        Array(27) = TextItem12
        Array(28) = TextItem13
        Array(29) = TextItem14
        Array(30) = TextItem15

        Return Array
    End Function

    ''' <summary>
    ''' Dim Array(14) gives 15 slots; index i holds TextItem(i+1), matching the ListItems index used
    ''' in SetValues.
    ''' </summary>
    Public Function GetTextBoxItemsArray() As AYTRichtextboxPrintControl.RichTextBoxControl()
        Dim Array(14) As AYTRichtextboxPrintControl.RichTextBoxControl

        Array(0) = TextItem1
        Array(1) = TextItem2
        Array(2) = TextItem3
        Array(3) = TextItem4
        Array(4) = TextItem5
        Array(5) = TextItem6
        Array(6) = TextItem7
        Array(7) = TextItem8
        Array(8) = TextItem9
        Array(9) = TextItem10
        Array(10) = TextItem11
        Array(11) = TextItem12
        Array(12) = TextItem13
        Array(13) = TextItem14
        Array(14) = TextItem15

        Return Array
    End Function

    ''' <summary>
    ''' Index i holds TextPrompt(i+1), matching the PromptItems index used in SetValues.
    ''' </summary>
    Public Function GetTextBoxPromptsArray() As AYTRichtextboxPrintControl.RichTextBoxControl()
        Dim Array(14) As AYTRichtextboxPrintControl.RichTextBoxControl

        Array(0) = TextPrompt1
        Array(1) = TextPrompt2
        Array(2) = TextPrompt3
        Array(3) = TextPrompt4
        Array(4) = TextPrompt5
        Array(5) = TextPrompt6
        Array(6) = TextPrompt7
        Array(7) = TextPrompt8
        Array(8) = TextPrompt9
        Array(9) = TextPrompt10
        Array(10) = TextPrompt11
        Array(11) = TextPrompt12
        Array(12) = TextPrompt13
        Array(13) = TextPrompt14
        Array(14) = TextPrompt15

        Return Array
    End Function

    ''' <summary>
    ''' Records the box that just got focus in CurrentRichTextBox before FocusGained runs, so the
    ''' focused editor is known.
    ''' </summary>
    Private Sub Text_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextQuestion.GotFocus, TextItem9.GotFocus, TextItem8.GotFocus, TextItem7.GotFocus, TextItem6.GotFocus, TextItem5.GotFocus, TextItem4.GotFocus, TextItem3.GotFocus, TextItem2.GotFocus, TextItem14.GotFocus, TextItem13.GotFocus, TextItem12.GotFocus, TextItem11.GotFocus, TextItem10.GotFocus, TextItem1.GotFocus, TextPrompt9.GotFocus, TextPrompt8.GotFocus, TextPrompt7.GotFocus, TextPrompt6.GotFocus, TextPrompt5.GotFocus, TextPrompt4.GotFocus, TextPrompt3.GotFocus, TextPrompt2.GotFocus, TextPrompt14.GotFocus, TextPrompt13.GotFocus, TextPrompt12.GotFocus, TextPrompt11.GotFocus, TextPrompt10.GotFocus, TextPrompt1.GotFocus, TextItem15.GotFocus, TextPrompt15.GotFocus
        CurrentRichTextBox = CType(sender, AYTRichtextboxPrintControl.RichTextBoxControl)
        FocusGained()
    End Sub

    ''' <summary>
    ''' Only Ctrl+Down and Ctrl+Up navigate. The full 31-box array is passed, so movement follows
    ''' the question, prompts, items order.
    ''' </summary>
    Private Sub Text_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextQuestion.KeyUp, TextItem9.KeyUp, TextItem8.KeyUp, TextItem7.KeyUp, TextItem6.KeyUp, TextItem5.KeyUp, TextItem4.KeyUp, TextItem3.KeyUp, TextItem2.KeyUp, TextItem14.KeyUp, TextItem13.KeyUp, TextItem12.KeyUp, TextItem11.KeyUp, TextItem10.KeyUp, TextItem1.KeyUp, TextPrompt9.KeyUp, TextPrompt8.KeyUp, TextPrompt7.KeyUp, TextPrompt6.KeyUp, TextPrompt5.KeyUp, TextPrompt4.KeyUp, TextPrompt3.KeyUp, TextPrompt2.KeyUp, TextPrompt14.KeyUp, TextPrompt13.KeyUp, TextPrompt12.KeyUp, TextPrompt11.KeyUp, TextPrompt10.KeyUp, TextPrompt1.KeyUp, TextItem15.KeyUp, TextPrompt15.KeyUp
        If e.Control = True Then
            If e.KeyCode = Keys.Down OrElse e.KeyCode = Keys.Up Then
                NavigateTextBoxes(sender, e, GetTextBoxArray())
            End If
        End If
    End Sub

    Public Overrides Sub SetFocus()
        TextQuestion.SelectionLength = 0
        TextQuestion.Focus()
    End Sub

    Public Overrides Sub RefreshItem()
        MyBase.RefreshItem()
        TextQuestion.Focus()
    End Sub

    ''' <summary>
    ''' A blank entry becomes "0". Text that will not parse, such as "1.2.3" (the key filter allows
    ''' repeated separators), becomes "1". A valid entry is rewritten trimmed, so " 3 " becomes "3".
    ''' Each rewrite fires TextChanged and therefore EventUpdateMarks.
    ''' </summary>
    Private Sub TextBoxValue_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextMarks.LostFocus
        If TextMarks.Text.Trim = String.Empty Then
            TextMarks.Text = "0"
        End If
        Dim result As Decimal
        If Not Decimal.TryParse(TextMarks.Text.Trim, result) Then
            TextMarks.Text = "1"
        Else
            TextMarks.Text = CStr(result)
        End If
    End Sub

    ''' <summary>
    ''' IsNum is always True, so each branch just tests whether its predicate holds. Digits, control
    ''' keys such as Backspace, and the decimal separator get through; every other key is
    ''' suppressed.
    ''' </summary>
    Private Sub TextBoxValue_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextMarks.KeyPress
        Dim IsNum As Boolean = True
        If IsNum = Char.IsNumber(e.KeyChar) Then
            e.Handled = False
        ElseIf IsNum = Char.IsControl(e.KeyChar) Then
            e.Handled = False
        ElseIf IsNum = IsDecimalSeparator(e.KeyChar) Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub ButtonPictureQuestion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPictureQuestion.Click
        ChangeQuestionPicture()
    End Sub

    Private Sub Picture1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Picture1.DoubleClick
        ChangeQuestionPicture()
    End Sub

    ''' <summary>
    ''' EditPicture's result replaces QuestionImage. Nothing clears the thumbnail, and
    ''' EventItemChanged is raised in both cases.
    ''' </summary>
    Private Sub ChangeQuestionPicture()
        QuestionImage = EditPicture(QuestionImage)
        If QuestionImage IsNot Nothing Then
            Picture1.Image = GetProportionalThumbnailImage(QuestionImage, Picture1.Width, Picture1.Height)
        Else
            Picture1.Image = Nothing
        End If
        EventItemChanged()
    End Sub

    ''' <summary>
    ''' Moves focus to the panel so its PreviewKeyDown handler receives PageUp and PageDown.
    ''' </summary>
    Private Sub Panel1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel1.Click
        Panel1.Focus()
    End Sub

    Private Sub Panel1_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles Panel1.Scroll
        Panel1.Focus()
    End Sub

    ''' <summary>
    ''' PageDown jumps straight to the bottom of the scroll range and PageUp straight to the top,
    ''' rather than moving one page.
    ''' </summary>
    Private Sub Panel1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles Panel1.PreviewKeyDown
        If e.KeyCode = Keys.PageDown Then
            Panel1.VerticalScroll.Value = Panel1.VerticalScroll.Maximum
            Panel1.VerticalScroll.Value = Panel1.VerticalScroll.Maximum
        End If
        If e.KeyCode = Keys.PageUp Then
            Panel1.VerticalScroll.Value = Panel1.VerticalScroll.Minimum
            Panel1.VerticalScroll.Value = Panel1.VerticalScroll.Minimum
        End If
    End Sub

    ''' <summary>
    ''' Alignment, keep-together and picture changes report through EventItemChanged, while marks
    ''' and filter fields use their own events below.
    ''' </summary>
    Private Sub ComboBoxAlignment_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxAlignment.SelectedIndexChanged
        EventItemChanged()
    End Sub

    Private Sub CheckBoxKeepTogether_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxKeepTogether.CheckedChanged
        EventItemChanged()
    End Sub

    Private Sub TextMarks_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextMarks.TextChanged
        EventUpdateMarks()
    End Sub

    ''' <summary>
    ''' Level and category both feed EventUpdateFilters, so editing either one refreshes the same
    ''' filtering.
    ''' </summary>
    Private Sub TextLevel_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextLevel.TextChanged
        EventUpdateFilters()
    End Sub

    Private Sub TextCategory_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextCategory.TextChanged
        EventUpdateFilters()
    End Sub

    Public Overrides Sub Close()
        'There was a bug in the rapidspell code for closing which meant it did not close the connection so that
        'the form could dispose and remove all the references etc.  In order to ensure rapidspell closes this 
        'connection we need to remove the components at this point.
        Dim MyRichTextBoxes As AYTRichtextboxPrintControl.RichTextBoxControl()
        ' Walks the same 31-box array that Me_Load registered, so every box added there is removed
        ' here.
        MyRichTextBoxes = GetTextBoxArray()
        For i As Integer = 0 To MyRichTextBoxes.Length - 1
            RapidSpell1.RemoveTextComponent(MyRichTextBoxes(i))
        Next
    End Sub

    Private Sub LabelTipHiddenText_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelTipHiddenText.Click
        ' Clicking the tip label opens its tooltip directly instead of waiting for hover.
        MySuperTooltip1.ShowTooltip(LabelTipHiddenText)
    End Sub

    ''' <summary>
    ''' The current caption decides the toggle, so the captions here must match the ones
    ''' ShowMoreItems writes.
    ''' </summary>
    Private Sub ButtonShowMore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonShowMore.Click
        If ButtonShowMore.Text = "Show More" Then
            ShowMoreItems(True)
        Else
            ShowMoreItems(False)
        End If
    End Sub

    ''' <summary>
    ''' Keeps Panel2's visibility, the ShowMore field and the button caption in step. SetValues
    ''' calls this with the stored value, so a loaded item restores its expanded or collapsed state.
    ''' </summary>
    Private Sub ShowMoreItems(ByVal more As Boolean)
        If more = True Then
            Panel2.Visible = True
            ShowMore = True
            ButtonShowMore.Text = "Show Less"
        Else
            Panel2.Visible = False
            ShowMore = False
            ButtonShowMore.Text = "Show More"
        End If
    End Sub


End Class
End Namespace
