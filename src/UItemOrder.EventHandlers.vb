' Edits one ordering question: a question box with an optional picture, and twenty item rows that
' each hold rich text, an order text box and a picture. SetValues copies a typed data item into
' the controls. It hides Panel1 while it does so; Load or PanelVisible shows it again. The
' Get*Array helpers return controls in the same row sequence, so index i in each array, and in
' ItemImages, refers to the same row; SetValues, Randomize and ChangeItemPicture all depend on
' that alignment. ItemImages keeps full-size images while the picture boxes show only thumbnails,
' and user edits are reported upward through EventItemChanged, EventUpdateMarks,
' EventUpdateFilters or EventUpdateItem.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Resources
Imports DevComponents.DotNetBar
Imports System.Drawing.Printing
Imports ZallaLor.AYTRichTextBoxPrintControl

Namespace ZallaLor.ValraVo
Partial Public Class UItemOrder
    Inherits UTextItem

    '----------------------------------------------------------------------------
    'Load

    Private Sub Me_Load(ByVal sender As Object, _
            ByVal e As System.EventArgs) Handles MyBase.Load

        ' Both panels get the same 9-point regular font, requested through FontUtilities rather
        ' than constructed directly.
        Panel1.Font = FontUtilities.GetSafeFont("Segoe UI", 9, FontStyle.Regular)
        Panel2.Font = FontUtilities.GetSafeFont("Segoe UI", 9, FontStyle.Regular)

        ' The same set of boxes is later passed to RemoveTextComponent in Close, so registration
        ' and removal stay symmetric.
        Dim TextBoxes As RichTextBoxControl() = GetTextBoxArray()
        For i As Integer = 0 To TextBoxes.Length - 1
            ' Register each TextBox with RapidSpell. A box whose registration fails with one of
            ' these exceptions is left without spell checking and loading carries on.
            Try
                RapidSpell1.AddTextComponent(TextBoxes(i))
            Catch ex As IO.DirectoryNotFoundException
            Catch ex As IO.IsolatedStorage.IsolatedStorageException
            Catch ex As UnauthorizedAccessException
            End Try
        Next

        ' Pairs with SetValues, which hides Panel1 before filling the controls.
        Panel1.Visible = True

    End Sub

    '----------------------------------------------------------------------

    Public Overrides Sub SetValues(ByVal objDataItem As TestItem)
        ' Prevent flashing screen; PanelVisible or Load shows the panel again.
        Panel1.Visible = False

        ' DirectCast throws InvalidCastException if the caller passes any TestItem that is not an
        ' ItemOrder.
        Dim objTypedItem As ItemOrder = DirectCast(objDataItem, ItemOrder)

        ' Show more items?
        ShowMoreItems(objTypedItem.ShowMore)

        'Set values from objTypedItem
        ApplyTextBoxFontsAndColors(objTypedItem.TextFont, objTypedItem.TextColor)

        ' An empty TextRtf1 leaves the question box with whatever content it already had, rather
        ' than clearing it.
        If objTypedItem.TextRtf1 <> String.Empty Then TextQuestion.Rtf = objTypedItem.TextRtf1

        'Set text boxes
        Dim TextBoxes As RichTextBoxControl() = GetTextBoxItemsArray()
        ' Order boxes and picture boxes come back in the same row sequence as the item boxes, so
        ' index i addresses one row across all three arrays.
        Dim TextBoxesOrder As RichTextBoxControl() = GetTextBoxOrderArray()
        Dim PictureBoxes As PictureBox() = GetPictureBoxItemsArray()

        ' The loop runs to ListItems.Count, so the count must not exceed twenty. OrderItems and
        ' ItemImages must have at least as many entries, or the indexing throws.
        For i As Integer = 0 To objTypedItem.ListItems.Count - 1
            ' Item text is loaded as RTF, but the order value is plain Text.
            TextBoxes(i).Rtf = objTypedItem.ListItems(i).TextRtf
            TextBoxesOrder(i).Text = objTypedItem.OrderItems(i).TextString
            If objTypedItem.ListItems(i).Image IsNot Nothing Then
                ' The image is cloned, so later edits to ItemImages do not touch the data item's
                ' own image. When the source image is Nothing, the row's previous image and
                ' thumbnail are left unchanged.
                ItemImages.Item(i).Image = CType(objTypedItem.ListItems(i).Image.Clone, Image)
                ' The picture box shows a thumbnail scaled to its own width and height, while the
                ' full image stays in ItemImages for editing.
                PictureBoxes(i).Image = ImageUtilities.GetProportionalThumbnailImage(ItemImages(i).Image, PictureBoxes(i).Width, PictureBoxes(i).Height)
            End If
        Next

        ' As with the item rows, a missing PictureImage leaves QuestionImage and its thumbnail as
        ' they were.
        If objTypedItem.PictureImage IsNot Nothing Then
            QuestionImage = CType(objTypedItem.PictureImage.Clone, Image)
            PictureBoxQuestion.Image = ImageUtilities.GetProportionalThumbnailImage(QuestionImage, PictureBoxQuestion.Width, PictureBoxQuestion.Height)
        End If

        QuestionNumber = objTypedItem.QuestionNumber
        TextMarks.Text = objTypedItem.MarksValue
        TextCategory.Text = objTypedItem.Category
        TextLevel.Text = objTypedItem.Level
        CheckBoxKeepTogether.Checked = objTypedItem.KeepTogether

        ComboBoxAlignment.Text = objTypedItem.PictureAlignment

    End Sub

    ''' <summary>
    ''' Covers the question box and the twenty item boxes only; order boxes keep their own font and
    ''' colour.
    ''' </summary>
    Private Sub ApplyTextBoxFontsAndColors(ByVal newFont As Font, ByVal newColor As Color)

        TextQuestion.Font = newFont
        TextQuestion.ForeColor = newColor

        Dim TextBoxes As RichTextBoxControl() = GetTextBoxItemsArray()
        For i As Integer = 0 To TextBoxes.Length - 1
            TextBoxes(i).Font = newFont
            TextBoxes(i).ForeColor = newColor
        Next

    End Sub

    'Returns array of all the text boxes (used for spell checks, etc.)
    Public Overrides Function GetTextBoxArray() As RichTextBoxControl()
        ' The question box comes first, then items 1 to 20. The order, marks, category and level
        ' boxes are left out, so they are not spell-checked and are not removed from RapidSpell in
        ' Close.
        Dim TextBoxes As New List(Of RichTextBoxControl)
        TextBoxes.Add(TextQuestion)
        TextBoxes.Add(TextItem1)
        TextBoxes.Add(TextItem2)
        TextBoxes.Add(TextItem3)
        TextBoxes.Add(TextItem4)
        TextBoxes.Add(TextItem5)
        TextBoxes.Add(TextItem6)
        TextBoxes.Add(TextItem7)
        TextBoxes.Add(TextItem8)
        TextBoxes.Add(TextItem9)
        TextBoxes.Add(TextItem10)
        TextBoxes.Add(TextItem11)
        TextBoxes.Add(TextItem12)
        TextBoxes.Add(TextItem13)
        TextBoxes.Add(TextItem14)
        TextBoxes.Add(TextItem15)
        TextBoxes.Add(TextItem16)
        TextBoxes.Add(TextItem17)
        TextBoxes.Add(TextItem18)
        TextBoxes.Add(TextItem19)
        TextBoxes.Add(TextItem20)
        Return TextBoxes.ToArray()
    End Function

    ''' <summary>
    ''' Returns item boxes 1 to 20 at indexes 0 to 19, without the question box, unlike
    ''' GetTextBoxArray.
    ''' </summary>
    Public Function GetTextBoxItemsArray() As RichTextBoxControl()
        Dim TextBoxes As New List(Of RichTextBoxControl)
        TextBoxes.Add(TextItem1)
        TextBoxes.Add(TextItem2)
        TextBoxes.Add(TextItem3)
        TextBoxes.Add(TextItem4)
        TextBoxes.Add(TextItem5)
        TextBoxes.Add(TextItem6)
        TextBoxes.Add(TextItem7)
        TextBoxes.Add(TextItem8)
        TextBoxes.Add(TextItem9)
        TextBoxes.Add(TextItem10)
        TextBoxes.Add(TextItem11)
        TextBoxes.Add(TextItem12)
        TextBoxes.Add(TextItem13)
        TextBoxes.Add(TextItem14)
        TextBoxes.Add(TextItem15)
        TextBoxes.Add(TextItem16)
        TextBoxes.Add(TextItem17)
        TextBoxes.Add(TextItem18)
        TextBoxes.Add(TextItem19)
        TextBoxes.Add(TextItem20)
        Return TextBoxes.ToArray
    End Function

    ''' <summary>
    ''' Row-aligned with GetTextBoxItemsArray: index 0 is the order box for item 1.
    ''' </summary>
    Public Function GetTextBoxOrderArray() As RichTextBoxControl()
        Dim textBoxes As New List(Of RichTextBoxControl)
        textBoxes.Add(TextOrder1)
        textBoxes.Add(TextOrder2)
        textBoxes.Add(TextOrder3)
        textBoxes.Add(TextOrder4)
        textBoxes.Add(TextOrder5)
        textBoxes.Add(TextOrder6)
        textBoxes.Add(TextOrder7)
        textBoxes.Add(TextOrder8)
        textBoxes.Add(TextOrder9)
        textBoxes.Add(TextOrder10)
        textBoxes.Add(TextOrder11)
        textBoxes.Add(TextOrder12)
        textBoxes.Add(TextOrder13)
        textBoxes.Add(TextOrder14)
        textBoxes.Add(TextOrder15)
        textBoxes.Add(TextOrder16)
        textBoxes.Add(TextOrder17)
        textBoxes.Add(TextOrder18)
        textBoxes.Add(TextOrder19)
        textBoxes.Add(TextOrder20)
        Return textBoxes.ToArray
    End Function

    ''' <summary>
    ''' Row-aligned with the item and order arrays; index 0 is item 1's picture box.
    ''' </summary>
    Public Function GetPictureBoxItemsArray() As PictureBox()
        Dim pictureBoxes As New List(Of PictureBox)
        pictureBoxes.Add(PictureBoxItem1)
        pictureBoxes.Add(PictureBoxItem2)
        pictureBoxes.Add(PictureBoxItem3)
        pictureBoxes.Add(PictureBoxItem4)
        pictureBoxes.Add(PictureBoxItem5)
        pictureBoxes.Add(PictureBoxItem6)
        pictureBoxes.Add(PictureBoxItem7)
        pictureBoxes.Add(PictureBoxItem8)
        pictureBoxes.Add(PictureBoxItem9)
        pictureBoxes.Add(PictureBoxItem10)
        pictureBoxes.Add(PictureBoxItem11)
        pictureBoxes.Add(PictureBoxItem12)
        pictureBoxes.Add(PictureBoxItem13)
        pictureBoxes.Add(PictureBoxItem14)
        pictureBoxes.Add(PictureBoxItem15)
        pictureBoxes.Add(PictureBoxItem16)
        pictureBoxes.Add(PictureBoxItem17)
        pictureBoxes.Add(PictureBoxItem18)
        pictureBoxes.Add(PictureBoxItem19)
        pictureBoxes.Add(PictureBoxItem20)
        Return pictureBoxes.ToArray
    End Function

    ''' <summary>
    ''' The order, marks, category and level boxes are not in this list, so focusing them leaves
    ''' CurrentRichTextBox pointing at the last question or item box.
    ''' </summary>
    Private Sub Text_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) _
            Handles TextQuestion.GotFocus, TextItem1.GotFocus, TextItem2.GotFocus, TextItem3.GotFocus, TextItem4.GotFocus, TextItem5.GotFocus, _
            TextItem6.GotFocus, TextItem7.GotFocus, TextItem8.GotFocus, TextItem9.GotFocus, TextItem10.GotFocus, TextItem11.GotFocus, TextItem12.GotFocus, _
            TextItem13.GotFocus, TextItem14.GotFocus, TextItem15.GotFocus, TextItem16.GotFocus, TextItem17.GotFocus, TextItem18.GotFocus, _
            TextItem19.GotFocus, TextItem20.GotFocus

        ' Records which box has focus before FocusGained runs, so shared code in the base class
        ' acts on the right box.
        CurrentRichTextBox = DirectCast(sender, RichTextBoxControl)
        FocusGained()

    End Sub

    '----------------------------------------------------------------------

    'Set focus - used when adding a new item
    Public Overrides Sub SetFocus()
        ' Clearing the selection first puts a plain caret in the question box instead of selected
        ' text.
        TextQuestion.SelectionLength = 0
        TextQuestion.Focus()

    End Sub

    'Refresh item - used following a redo
    Public Overrides Sub RefreshItem()
        ' The base refresh runs first; focus is then returned to the question box.
        MyBase.RefreshItem()
        'Set focus
        TextQuestion.Focus()

    End Sub

    '----------------------------------------------------------------------
    'CheckBox and TextBox Value handlers

    Private Sub TextBoxValue_LostFocus(ByVal sender As Object, _
              ByVal e As System.EventArgs) Handles TextMarks.LostFocus

        ' A blank entry becomes "0", which then parses and stays "0".
        If TextMarks.Text.Trim = String.Empty Then TextMarks.Text = "0"

        Dim decimalValue As Decimal

        ' Parsing follows the current culture. Anything that fails, such as "1.2.3", is replaced
        ' by "1"; a valid entry such as " 3 " is rewritten as "3". Each assignment raises
        ' TextChanged and therefore EventUpdateMarks.
        If Not Decimal.TryParse(TextMarks.Text.Trim, decimalValue) Then
            TextMarks.Text = "1"
        Else
            TextMarks.Text = CStr(decimalValue)

        End If
    End Sub

    Private Sub TextBoxValue_KeyPress(ByVal sender As Object, _
            ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextMarks.KeyPress

        ' Because isValid is True, each test reduces to the Char check itself: digits, control
        ' keys such as Backspace, and the decimal separator pass through, and every other key is
        ' swallowed.
        Dim isValid As Boolean = True
        If (isValid = Char.IsNumber(e.KeyChar)) Then
            e.Handled = False
        ElseIf (isValid = Char.IsControl(e.KeyChar)) Then
            e.Handled = False
        ElseIf (isValid = Utilities.IsDecimalSeparator(e.KeyChar)) Then
            e.Handled = False
        Else
            e.Handled = True
        End If

    End Sub

    '----------------------------------------------------------------------

    Private Sub btnRandomize_Click(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles btnRandomize.Click

        ' Calls this class's Randomize below, not the Visual Basic seeding routine, since the
        ' class member takes precedence inside the class.
        Randomize()

        ' The shuffle is reported with EventUpdateItem, not with EventItemChanged as the other
        ' edits are.
        EventUpdateItem()

    End Sub

    ''' <summary>
    ''' Gathers the non-empty rows, clears every row, shuffles the gathered rows and writes them
    ''' back from row 1 downward. Empty rows therefore collect at the bottom. Example: with rows 1
    ''' and 3 filled and row 2 blank, two items are shuffled into rows 1 and 2, and row 3 is left
    ''' empty.
    ''' </summary>
    Private Sub Randomize()

        Dim TextBoxes As RichTextBoxControl() = GetTextBoxItemsArray()
        Dim TextBoxesOrder As RichTextBoxControl() = GetTextBoxOrderArray()
        Dim PictureBoxes As PictureBox() = GetPictureBoxItemsArray()
        Dim objItem As RandomOrderItem
        ' A ListBox serves only as the container that Utilities.RandomizeObjects accepts and
        ' returns.
        Dim objList As New ListBox

        'Only use values with text or images
        For i As Integer = 0 To TextBoxes.Length - 1
            ' A row counts as filled if it has non-blank text or a full image; a row holding only
            ' spaces and no image is dropped.
            If TextBoxes(i).Text.Trim <> String.Empty OrElse ItemImages.Item(i).Image IsNot Nothing Then
                'Create random item to store text and image
                objItem = New RandomOrderItem
                objItem.TextItem = TextBoxes(i).Text
                objItem.RichTextItem = TextBoxes(i).Rtf
                ' The order value travels with its item, so each item keeps its own order text
                ' after the shuffle.
                objItem.OrderIndex = TextBoxesOrder(i).Text
                ' The existing thumbnail object is carried along rather than regenerated from the
                ' full image.
                objItem.Thumbnail = PictureBoxes(i).Image
                objItem.Image = ItemImages.Item(i).Image
                objList.Items.Add(objItem)
            End If
        Next

        'clear all

        For i As Integer = 0 To TextBoxes.Length - 1
            ' Text, thumbnails and full images are cleared for all twenty rows before refilling.
            ' The order boxes are not cleared here.
            TextBoxes(i).Rtf = String.Empty
            ' Both the thumbnail and the full image are cleared, so no row keeps a stale picture
            ' after refilling.
            PictureBoxes(i).Image = Nothing
            ItemImages.Item(i).Image = Nothing
        Next

        'Randomize

        objList = Utilities.RandomizeObjects(objList)

        'Assign to text boxes

        For i As Integer = 0 To objList.Items.Count - 1
            ' Rows are refilled from index 0 in shuffled sequence; rows at or beyond the item
            ' count stay empty.
            objItem = DirectCast(objList.Items(i), RandomOrderItem)
            TextBoxes(i).Rtf = objItem.RichTextItem
            TextBoxesOrder(i).Text = objItem.OrderIndex
            ItemImages.Item(i).Image = objItem.Image
            PictureBoxes(i).Image = objItem.Thumbnail
        Next

        objList = Nothing

    End Sub

    '----------------------------------------------------------------------
    'Scroll handlers

    Private Sub Panel1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Panel1.Click
        ' Clicking or scrolling gives Panel1 focus so that its PreviewKeyDown handler receives
        ' PageUp and PageDown.
        Panel1.Focus()
    End Sub

    Private Sub Panel1_Scroll(ByVal sender As System.Object, _
            ByVal e As System.Windows.Forms.ScrollEventArgs) _
            Handles Panel1.Scroll

        Panel1.Focus()

    End Sub

    Private Sub Panel1_KeyDown(ByVal sender As Object, _
            ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles Panel1.PreviewKeyDown

        ' PageDown jumps to the very bottom of the panel, not one page down.
        If e.KeyCode = System.Windows.Forms.Keys.PageDown Then
            Panel1.VerticalScroll.Value = Panel1.VerticalScroll.Maximum
            Panel1.VerticalScroll.Value = Panel1.VerticalScroll.Maximum
        End If

        ' PageUp likewise jumps to the very top.
        If e.KeyCode = System.Windows.Forms.Keys.PageUp Then
            Panel1.VerticalScroll.Value = Panel1.VerticalScroll.Minimum
            Panel1.VerticalScroll.Value = Panel1.VerticalScroll.Minimum
        End If

    End Sub

    '----------------------------------------------------------------------

    Private Sub ComboBoxAlignment_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxAlignment.SelectedIndexChanged
        EventItemChanged()
    End Sub

    Private Sub ButtonPictureChoice_Click(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles ButtonPictureItem2.Click, ButtonPictureItem3.Click, ButtonPictureItem4.Click, ButtonPictureItem5.Click, ButtonPictureItem6.Click, _
        ButtonPictureItem7.Click, ButtonPictureItem8.Click, ButtonPictureItem9.Click, ButtonPictureItem10.Click, ButtonPictureItem1.Click, ButtonPictureItem11.Click, _
        ButtonPictureItem12.Click, ButtonPictureItem13.Click, ButtonPictureItem14.Click, ButtonPictureItem15.Click, ButtonPictureItem16.Click, _
        ButtonPictureItem17.Click, ButtonPictureItem18.Click, ButtonPictureItem19.Click, ButtonPictureItem20.Click

        Dim ButtonX As ButtonX = DirectCast(sender, ButtonX)
        ' Tag is used directly as a zero-based index into ItemImages and the picture box array.
        ' Each button's Tag must therefore be 0 to 19 and match its row.
        ChangeItemPicture(CInt(ButtonX.Tag))

    End Sub

    Private Sub PictureBoxItem_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
            PictureBoxItem2.DoubleClick, PictureBoxItem3.DoubleClick, PictureBoxItem4.DoubleClick, PictureBoxItem5.DoubleClick, PictureBoxItem6.DoubleClick, _
            PictureBoxItem7.DoubleClick, PictureBoxItem8.DoubleClick, PictureBoxItem9.DoubleClick, PictureBoxItem10.DoubleClick, PictureBoxItem1.DoubleClick, PictureBoxItem11.DoubleClick, PictureBoxItem12.DoubleClick, _
            PictureBoxItem13.DoubleClick, PictureBoxItem14.DoubleClick, PictureBoxItem15.DoubleClick, PictureBoxItem16.DoubleClick, PictureBoxItem17.DoubleClick, _
            PictureBoxItem18.DoubleClick, PictureBoxItem19.DoubleClick, PictureBoxItem20.DoubleClick

        ' As with the buttons, the picture box's Tag must be the zero-based row index.
        Dim PictureBox As PictureBox = DirectCast(sender, PictureBox)
        ChangeItemPicture(CInt(PictureBox.Tag))
    End Sub

    Private Sub ChangeItemPicture(ByVal index As Integer)
        ' EditPicture receives the current full image and returns the new one, or Nothing when
        ' there is to be no picture.
        ItemImages(index).Image = EditPicture(ItemImages(index).Image)

        Dim PictureBoxes As PictureBox() = GetPictureBoxItemsArray()

        ' The thumbnail is rebuilt from the full image at the picture box's size, or cleared when
        ' no image remains.
        If ItemImages.Item(index).Image Is Nothing Then
            PictureBoxes(index).Image = Nothing
        Else
            PictureBoxes(index).Image = ImageUtilities.GetProportionalThumbnailImage(ItemImages.Item(index).Image, PictureBoxes(index).Width, PictureBoxes(index).Height)
        End If
        EventItemChanged()
    End Sub

    Private Sub ButtonPictureQuestion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPictureQuestion.Click
        ChangeQuestionPicture()
    End Sub

    Private Sub PictureBoxQuestion_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBoxQuestion.DoubleClick
        ChangeQuestionPicture()
    End Sub

    Private Sub ChangeQuestionPicture()
        ' Same pattern as ChangeItemPicture, applied to QuestionImage and PictureBoxQuestion.
        QuestionImage = EditPicture(QuestionImage)
        If QuestionImage IsNot Nothing Then
            PictureBoxQuestion.Image = ImageUtilities.GetProportionalThumbnailImage(QuestionImage, PictureBoxQuestion.Width, PictureBoxQuestion.Height)
        Else
            PictureBoxQuestion.Image = Nothing
        End If

        EventItemChanged()
    End Sub

    Private Sub CheckBoxKeepTogether_CheckedChanged(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles CheckBoxKeepTogether.CheckedChanged
        EventItemChanged()
    End Sub

    '----------------------------------------------------------------------
    'Update filters and marks
    Private Sub TextMarks_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextMarks.TextChanged
        ' Marks changes go through their own event rather than EventItemChanged, and they include
        ' rewrites made in TextBoxValue_LostFocus.
        EventUpdateMarks()
    End Sub

    Private Sub TextLevel_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextLevel.TextChanged
        ' Level and category both feed EventUpdateFilters.
        EventUpdateFilters()
    End Sub

    Private Sub TextCategory_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextCategory.TextChanged
        EventUpdateFilters()
    End Sub

    '----------------------------------------------------------------------

    'Close - shuts down all controls as needed
    Public Overrides Sub Close()

        Dim TextBoxes As RichTextBoxControl() = GetTextBoxArray()

        'Remove text components (if any) from spell checker
        'This prevents spell check errors after item has been deleted
        For i As Integer = 0 To TextBoxes.Length - 1
            ' Removes the same boxes that Me_Load registered.
            RapidSpell1.RemoveTextComponent(TextBoxes(i))
        Next

    End Sub

    Public Overrides Sub PanelVisible()
        ' The base class runs its own handling first; Panel1, hidden by SetValues, is then shown.
        MyBase.PanelVisible()
        Panel1.Visible = True
    End Sub

    Private Sub LabelTipHiddenText_Click(ByVal sender As Object, ByVal e As EventArgs) Handles LabelTipHiddenText.Click
        MySuperTooltip1.ShowTooltip(LabelTipHiddenText)
    End Sub

    '----------------------------------------------------------------------
    'Show more

    Private Sub ButtonShowMore_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonShowMore.Click
        ' The current state is read from the button caption, which ShowMoreItems sets; the
        ' captions there and this comparison must stay identical.
        If ButtonShowMore.Text = "Show More" Then
            ShowMoreItems(True)
        Else
            ShowMoreItems(False)
        End If
    End Sub

    ''' <summary>
    ''' Panel2 holds rows 13 to 20; hiding it only hides those rows and keeps their content.
    ''' </summary>
    Private Sub ShowMoreItems(ByVal more As Boolean)
        ' The panel, the ShowMore property and the caption are set together, so the three cannot
        ' disagree.
        Panel2.Visible = more
        ShowMore = more
        If more Then
            ButtonShowMore.Text = "Show Less"
        Else
            ButtonShowMore.Text = "Show More"
        End If
    End Sub

End Class
End Namespace
