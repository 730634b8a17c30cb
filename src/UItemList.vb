' Provides the editor for a list-type question: a question rich-text box plus fifteen item boxes,
' a picture, marks, category, level, keep-together and picture-alignment fields. SetValues copies
' a stored ItemList into the controls while Panel1 is hidden, and PanelVisible shows it again
' afterwards. Load disables the extra item boxes in limited mode and registers every rich-text box
' with the spell checker, which Close unregisters later. Edits are reported through
' EventItemChanged, EventUpdateMarks and EventUpdateFilters, and the Show More button toggles
' Panel2 through the shared ShowMore state.
Namespace ZallaLor.ValraVo
Public Class UItemList
    Inherits UTextItem

    Public Sub New()
        InitializeComponent()
        ItemName = "List"
    End Sub

    Private Sub Me_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Panel1.Font = FontUtilities.GetSafeFont("Segoe UI", 9, FontStyle.Regular)
        Panel2.Font = FontUtilities.GetSafeFont("Segoe UI", 9, FontStyle.Regular)
        ' This uses the full sixteen-box array, where index 0 is the question box and indices 1 to
        ' 15 are the item boxes.
        Dim textBoxes() As AYTRichTextBoxPrintControl.RichTextBoxControl = GetTextBoxArray()

        ' Limit user to 5 items
        If Limited Then
            ' Index 6 is TextItem6, so items 1 to 5 stay enabled and only items 6 to 15 are
            ' disabled.
            For i As Integer = 6 To textBoxes.Length - 1
                textBoxes(i).Enabled = False
            Next
        End If

        For i As Integer = 0 To textBoxes.Length - 1
            ' Register each TextBox with RapidSpell.
            Try
                ' Each box is registered separately, so a storage-related exception for one box
                ' leaves the others registered and does not abort loading.
                RapidSpell1.AddTextComponent(textBoxes(i))
            Catch ex As IO.DirectoryNotFoundException
                ' Possible error creating isolated storage directory.
            Catch ex As IO.IsolatedStorage.IsolatedStorageException
                ' Possible error creating isolated storage directory.
            Catch ex As UnauthorizedAccessException
                ' Possible error creating isolated storage directory.
            End Try
        Next

        ' Panel1 is shown here because SetValues hides it while it fills the controls.
        Panel1.Visible = True

        ' Show a notification if user is limited to less items.
        If Limited AndAlso Not FormWorkspace.AppSettings.NotificationHideListLimited Then
            ' Pausing lets pending events run before the notification is placed relative to this
            ' control's screen position.
            PauseForEvents(100)
            Dim Stay As Boolean
            Try
                ' The notification is centred on the control. For example, if the control's
                ' top-left corner is at screen point (200,100) and it is 600 by 400, the
                ' notification is placed at (500,300) using integer division.
                Stay = ShowNotification("List items are limited to 5 in the Limited edition (15 items are available in the Professional edition).", PointToScreen(New Point(0, 0)).X + Me.Width \ 2, PointToScreen(New Point(0, 0)).Y + Me.Height \ 2)
                ' The value returned by the notification is stored as the hide flag, so that
                ' answer decides whether the notice appears on the next load.
                FormWorkspace.AppSettings.NotificationHideListLimited = Stay
            Catch ex As ObjectDisposedException
                ' Ignore
            End Try
        End If
    End Sub


#Region " Set Values from Item "

    ''' <summary>
    ''' The argument must be an ItemList, or DirectCast throws. ShowMoreItems runs before the fonts
    ''' and text are set, so the Panel2 state matches the stored item.
    ''' </summary>
    Public Overrides Sub SetValues(ByVal objDataItem As TestItem)
        ' Prevent flashing screen
        Panel1.Visible = False
        Dim Item As ItemList = DirectCast(objDataItem, ItemList)

        ' Show more items?
        Me.ShowMoreItems(Item.ShowMore)

        ' Set all font and color.
        ApplyTextBoxFontsAndColors(Item.TextFont, Item.TextColor)

        ' Text Question
        If Item.TextRtf1 <> String.Empty Then
            ' An empty stored question keeps whatever RTF the question box already holds instead
            ' of clearing it.
            TextQuestion.Rtf = Item.TextRtf1
        End If

        ' List items
        Dim TextBoxes() As AYTRichTextBoxPrintControl.RichTextBoxControl = GetTextBoxItemsArray()
        ' List entries are copied in order into TextItem1 onward. Boxes beyond the stored count
        ' keep their existing content.
        For i As Integer = 0 To Item.ListItems.Count - 1
            TextBoxes(i).Text = Item.ListItems(i).TextString
            TextBoxes(i).Rtf = Item.ListItems(i).TextRtf
        Next

        ' Question picture
        If Item.PictureImage IsNot Nothing Then
            ' The image is cloned before it is kept, and only a thumbnail scaled to fit Picture1
            ' is displayed. QuestionImage keeps the full clone for later editing.
            Me.QuestionImage = ImageUtilities.GetClonedImage(Item.PictureImage)
            Picture1.Image = ImageUtilities.GetProportionalThumbnailImage(Me.QuestionImage, Picture1.Width, Picture1.Height)
        End If

        Me.QuestionNumber = Item.QuestionNumber

        ' Marks
        TextMarks.Text = Item.MarksValue

        ' Set category & level
        TextCategory.Text = Item.Category
        TextLevel.Text = Item.Level

        ' Keep Together
        CheckBoxKeepTogether.Checked = Item.KeepTogether

        ' Picture Placement
        ComboBoxAlignment.Text = Item.PictureAlignment
    End Sub

    ''' <summary>
    ''' This runs after SetValues to reveal the panel that was hidden while it was filled.
    ''' </summary>
    Public Overrides Sub PanelVisible()
        MyBase.PanelVisible()
        Panel1.Visible = True
    End Sub

    Private Sub ApplyTextBoxFontsAndColors(ByVal newFont As Font, ByVal newColor As Color)
        ' A missing font leaves both the fonts and the colours unchanged, even if a colour was
        ' supplied.
        If newFont Is Nothing Then Exit Sub
        Me.TextQuestion.Font = FontUtilities.GetFontClone(newFont)
        Me.TextQuestion.ForeColor = newColor
        Dim textBoxes() As AYTRichTextBoxPrintControl.RichTextBoxControl = GetTextBoxItemsArray()
        For i As Integer = 0 To textBoxes.Length - 1
            ' Each box gets its own font clone rather than sharing one Font instance.
            textBoxes(i).Font = FontUtilities.GetFontClone(newFont)
            textBoxes(i).ForeColor = newColor
        Next
    End Sub

#End Region

#Region " Textbox Array "

    ''' <summary>
    ''' The array has sixteen elements, indices 0 to 15, with the question first. Load, Ctrl+Up/Down
    ''' navigation and Close use it.
    ''' </summary>
    Public Overrides Function GetTextBoxArray() As AYTRichTextBoxPrintControl.RichTextBoxControl()
        Dim Textboxes(15) As AYTRichTextBoxPrintControl.RichTextBoxControl
        Textboxes(0) = Me.TextQuestion
        Textboxes(1) = Me.TextItem1
        Textboxes(2) = Me.TextItem2
        Textboxes(3) = TextItem3
        Textboxes(4) = TextItem4
        Textboxes(5) = TextItem5
        Textboxes(6) = TextItem6
        Textboxes(7) = TextItem7
        Textboxes(8) = TextItem8
        Textboxes(9) = TextItem9
        Textboxes(10) = TextItem10
        Textboxes(11) = TextItem11
        Textboxes(12) = TextItem12
        Textboxes(13) = TextItem13
        Textboxes(14) = TextItem14
        Textboxes(15) = TextItem15
        Return Textboxes
    End Function

    ''' <summary>
    ''' The array has fifteen elements holding only the answer boxes, so index i is list item i+1.
    ''' SetValues and the font helper use it.
    ''' </summary>
    Function GetTextBoxItemsArray() As AYTRichTextBoxPrintControl.RichTextBoxControl()
        Dim TextBoxes(14) As AYTRichTextBoxPrintControl.RichTextBoxControl
        TextBoxes(0) = TextItem1
        TextBoxes(1) = TextItem2
        TextBoxes(2) = TextItem3
        TextBoxes(3) = TextItem4
        TextBoxes(4) = TextItem5
        TextBoxes(5) = TextItem6
        TextBoxes(6) = TextItem7
        TextBoxes(7) = TextItem8
        TextBoxes(8) = TextItem9
        TextBoxes(9) = TextItem10
        TextBoxes(10) = TextItem11
        TextBoxes(11) = TextItem12
        TextBoxes(12) = TextItem13
        TextBoxes(13) = TextItem14
        TextBoxes(14) = TextItem15
        Return TextBoxes
    End Function

#End Region

#Region " Item Events "

    Private Sub Text_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextQuestion.GotFocus, TextItem1.GotFocus, TextItem2.GotFocus, TextItem3.GotFocus, TextItem4.GotFocus, TextItem5.GotFocus, TextItem6.GotFocus, TextItem7.GotFocus, TextItem8.GotFocus, TextItem9.GotFocus, TextItem10.GotFocus, TextItem11.GotFocus, TextItem12.GotFocus, TextItem13.GotFocus, TextItem14.GotFocus, TextItem15.GotFocus
        ' Remember control focus
        CurrentRichTextBox = DirectCast(sender, AYTRichTextBoxPrintControl.RichTextBoxControl)
        ' The box that last had focus is stored in CurrentRichTextBox before FocusGained runs, so
        ' shared formatting actions act on that box.
        FocusGained()
    End Sub

    Private Sub Text_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextQuestion.KeyUp, TextItem1.KeyUp, TextItem2.KeyUp, TextItem3.KeyUp, TextItem4.KeyUp, TextItem5.KeyUp, TextItem6.KeyUp, TextItem7.KeyUp, TextItem8.KeyUp, TextItem9.KeyUp, TextItem10.KeyUp, TextItem11.KeyUp, TextItem12.KeyUp, TextItem13.KeyUp, TextItem14.KeyUp, TextItem15.KeyUp
        If e.Control Then
            If e.KeyCode = Keys.Down OrElse e.KeyCode = Keys.Up Then
                ' Navigation uses the full array, so Ctrl+Up from TextItem1 can reach the question
                ' box.
                NavigateTextBoxes(sender, e, GetTextBoxArray())
            End If
        End If
    End Sub

    Public Overrides Sub SetFocus()
        Me.TextQuestion.SelectionLength = 0
        Me.TextQuestion.Focus()
    End Sub

    Public Overrides Sub RefreshItem()
        MyBase.RefreshItem()
        Me.TextQuestion.Focus()
    End Sub

    Private Sub TextBoxValue_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextMarks.LostFocus
        ' The marks are normalized when focus leaves: blank becomes "0", unparsable text becomes
        ' "1", and a parsed value is written back as a decimal. For example, " 2.50 " becomes
        ' "2.50". Each rewrite raises TextChanged and therefore EventUpdateMarks.
        If TextMarks.Text.Trim = String.Empty Then
            TextMarks.Text = "0"
        Else
            Dim Percent As Decimal
            If Not Decimal.TryParse(TextMarks.Text.Trim, Percent) Then
                TextMarks.Text = "1"
            Else
                TextMarks.Text = Percent
            End If
        End If
    End Sub

    Private Sub TextBoxValue_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextMarks.KeyPress
        Dim IsNumberControl As Boolean = True
        ' Comparing each test against True accepts digits, control keys such as Backspace, and
        ' decimal separators, and blocks every other character. Pasted text is not filtered here,
        ' so LostFocus still validates it.
        If IsNumberControl = Char.IsNumber(e.KeyChar) Then
            e.Handled = False
        ElseIf IsNumberControl = Char.IsControl(e.KeyChar) Then
            e.Handled = False
        ElseIf IsNumberControl = IsDecimalSeparator(e.KeyChar) Then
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

    Private Sub ChangeQuestionPicture()
        ' EditPicture receives the current image and its result replaces it. A Nothing result
        ' clears the thumbnail, and the change is reported in either case.
        Me.QuestionImage = EditPicture(Me.QuestionImage)
        If QuestionImage IsNot Nothing Then
            Picture1.Image = ImageUtilities.GetProportionalThumbnailImage(Me.QuestionImage, Picture1.Width, Picture1.Height)
        Else
            Picture1.Image = Nothing
        End If
        EventItemChanged()
    End Sub

    Private Sub Panel1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel1.Click
        ' Clicking or scrolling the panel moves focus to the panel, so PageUp and PageDown reach
        ' its PreviewKeyDown handler.
        Panel1.Focus()
    End Sub

    Private Sub Panel1_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles Panel1.Scroll
        Panel1.Focus()
    End Sub

    Private Sub Panel1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles Panel1.PreviewKeyDown
        If e.KeyCode = Keys.PageDown Then
            ' PageDown jumps to the bottom of the panel and PageUp jumps to the top; neither moves
            ' by one page.
            Panel1.VerticalScroll.Value = Panel1.VerticalScroll.Maximum
            Panel1.VerticalScroll.Value = Panel1.VerticalScroll.Maximum
        End If
        If e.KeyCode = Keys.PageUp Then
            Panel1.VerticalScroll.Value = Panel1.VerticalScroll.Minimum
            Panel1.VerticalScroll.Value = Panel1.VerticalScroll.Minimum
        End If
    End Sub

    Private Sub ComboBoxAlignment_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxAlignment.SelectedIndexChanged
        ' Alignment and keep-together edits report a general item change. Marks, level and
        ' category edits raise their own specific events instead.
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
    ''' This unregisters the same sixteen boxes that Load registered. Unlike Load, it does not catch
    ''' exceptions.
    ''' </summary>
    Public Overrides Sub [Close]()
        Dim Textboxes() As AYTRichTextBoxPrintControl.RichTextBoxControl = GetTextBoxArray()
        For i As Integer = 0 To Textboxes.Length - 1
            ' Unregister each TextBox from RapidSpell.
            RapidSpell1.RemoveTextComponent(Textboxes(i))
        Next
    End Sub

#End Region

#Region " Hidden Text "

    Private Sub LabelTipHiddenText_Click(ByVal sender As Object, ByVal e As EventArgs) Handles LabelTipHiddenText.Click
        MySuperTooltip1.ShowTooltip(LabelTipHiddenText)
    End Sub

#End Region

#Region " Show More "

    Private Sub ButtonShowMore_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonShowMore.Click
        ' The current button caption acts as the toggle state, so it must match the "Show More"
        ' text that ShowMoreItems sets.
        If ButtonShowMore.Text = "Show More" Then
            ShowMoreItems(True)
        Else
            ShowMoreItems(False)
        End If
    End Sub

    ''' <summary>
    ''' Panel2 visibility, the ShowMore flag and the button caption are always set together, so the
    ''' three stay consistent whether the change comes from the button or from SetValues.
    ''' </summary>
    Private Sub ShowMoreItems(ByVal more As Boolean)
        If more Then
            Panel2.Visible = True
            ShowMore = True
            ButtonShowMore.Text = "Show Less"
        Else
            Panel2.Visible = False
            ShowMore = False
            ButtonShowMore.Text = "Show More"
        End If
    End Sub

#End Region

End Class
End Namespace
