' Edits one matching question: a question box with an optional picture, plus up to 26 rows that
' each pair a left text with a right text, a right-side picture and a label holding the letter of
' the right row that answers the left one. SetValues copies a stored item into the controls. The
' Get...Array helpers return the designer controls as zero-based arrays, so every routine
' addresses row i the same way. The randomize button shuffles the filled right rows and rewrites
' the letter labels so each left row still points at its answer. Picture, marks, category, level,
' alignment and keep-together edits raise the base class's change events, while RandomMatchingItem
' carries one right row through the shuffle and MatchingImageCollection holds 26 disposable image
' slots.
Namespace ZallaLor.ValraVo
Partial Public Class UItemMatching
    Inherits UTextItem

    ''' <summary>
    ''' Runs once when the control loads. It applies panel fonts, locks rows beyond the fifth when
    ''' the limited flag is set, and registers every text box with the spell checker. It shows
    ''' Panel1, then may show a one-time notice about the row limit.
    ''' </summary>
    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Panel1.Font = FontUtilities.GetSafeFont("Segoe UI", 9.0F, FontStyle.Regular)                                        'Segoe UI, 9pt, regular
        Me.Panel2.Font = FontUtilities.GetSafeFont("Segoe UI", 9.0F, FontStyle.Regular)                                        'Segoe UI, 9pt, regular

        ' Only the first five entries (indexes 0–4) of each per-row array stay usable. For
        ' example, with 26 rows, indexes 5 through 25 are disabled in all four arrays.
        If MyGlobalVariables.Limited = True Then
            Dim textBoxes() As AYTRichTextBoxPrintControl.RichTextBoxControl = Me.GetLeftColumnArray()
            Dim textBoxes2() As AYTRichTextBoxPrintControl.RichTextBoxControl = Me.GetRightColumnArray()
            Dim buttons() As DevComponents.DotNetBar.ButtonX = Me.GetButtonPictureArray()
            Dim pictureBoxes() As PictureBox = Me.GetPictureBoxItemsArray()

            For countTextBox As Integer = 5 To textBoxes.Length - 1
                textBoxes(countTextBox).Enabled = False
            Next

            For countTextBox As Integer = 5 To textBoxes2.Length - 1
                textBoxes2(countTextBox).Enabled = False
            Next

            For countButtons As Integer = 5 To buttons.Length - 1
                buttons(countButtons).Enabled = False
            Next

            For countpictureBox As Integer = 5 To pictureBoxes.Length - 1
                pictureBoxes(countpictureBox).Enabled = False
                ' The grey background marks a disabled picture box as unavailable, because a
                ' disabled PictureBox does not change its look by itself.
                pictureBoxes(countpictureBox).BackColor = SystemColors.Control
            Next
        End If

        ' The 53 boxes registered here are exactly the set that Close unregisters, so both methods
        ' must keep using GetTextBoxArray.
        Dim textBoxArray() As AYTRichTextBoxPrintControl.RichTextBoxControl = Me.GetTextBoxArray()

        'Suppress spell checker errors, if it occurs
        For i As Integer = 0 To textBoxArray.Length - 1
            ' A registration that fails with one of these three file or permission errors is
            ' skipped silently. That box then just goes without spell checking, and the loop
            ' carries on with the next one.
            Try
                RapidSpell1.AddTextComponent(textBoxArray(i))
            Catch dx As IO.DirectoryNotFoundException
            Catch ix As System.IO.IsolatedStorage.IsolatedStorageException
            Catch ux As UnauthorizedAccessException
            End Try
        Next

        Me.Panel1.Visible = True

        'Show the notification popup
        If MyGlobalVariables.Limited = True AndAlso FormWorkspace.AppSettings.NotificationHideMatchingLimited = False Then
            ' Lets pending UI events run before the on-screen position is read, so the control has
            ' its final location and size.
            Utilities.PauseForEvents(100)
            Try
                ' The notice is centred on the control: its top-left corner in screen coordinates
                ' plus half its width and height.
                Dim screenPoint As Point = Me.PointToScreen(New Point(0, 0))
                Dim blnDoNotShow As Boolean
                blnDoNotShow = Utilities.ShowNotification("Matching items are limited to 5 in the Limited edition (26 items are available in the Professional edition)." _
                                          , screenPoint.X + Me.Width \ 2, screenPoint.Y + Me.Height \ 2)
                ' The notification's return value is stored as the hide flag. Once it comes back
                ' True, the condition above stops the notice from appearing on later loads.
                FormWorkspace.AppSettings.NotificationHideMatchingLimited = blnDoNotShow
            Catch ex As ObjectDisposedException
                'User has closed the workspace form before it completed loading. Skip rest of load event.
                Exit Sub
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Loads a stored matching item into the controls. Panel1 is hidden first and stays hidden
    ''' until Load or PanelVisible shows it again. Assigning marks, category, level, keep-together
    ''' and alignment fires their change handlers, so update and filter events are raised as the
    ''' values land.
    ''' </summary>
    Public Overrides Sub SetValues(ByVal objDataItem As TestItem)
        Me.Panel1.Visible = False

        ' The cast throws if a different TestItem subtype is passed in.
        Dim item As ItemMatching = CType(objDataItem, ItemMatching)


        'Show More
        ShowMoreItems(item.ShowMore)

        'Fonts and colors
        ApplyTextBoxFontsAndColors(item.TextFont, item.TextColor)

        'Question text
        If item.TextRtf1 <> String.Empty Then Me.TextQuestion.Rtf = item.TextRtf1

        'Matching Items
        Dim textBoxArray2() As AYTRichTextBoxPrintControl.RichTextBoxControl = Me.GetRightColumnArray()
        Dim textBoxArray() As AYTRichTextBoxPrintControl.RichTextBoxControl = Me.GetLeftColumnArray()
        Dim lbls() As Label = GetMatchIndexArray()
        Dim pbs() As PictureBox = GetPictureBoxItemsArray()

        ' The row count comes from RightMatchItems. LeftMatchItems and MatchIndexes must hold at
        ' least that many entries, and no more than 26, to fit the control arrays.
        For i As Integer = 0 To item.RightMatchItems.Count - 1
            'MatchItems item MUST be saved as RTF, otherwise there WILL be problems
            textBoxArray(i).Rtf = item.LeftMatchItems(i).TextRtf
            textBoxArray2(i).Rtf = item.RightMatchItems(i).TextRtf

            'Match indexes
            lbls(i).Text = item.MatchIndexes(i).Index

            ' Set values for images
            If Not item.RightMatchItems(i).Image Is Nothing Then
                ' The stored image is cloned into ItemImages, and the thumbnail is built from that
                ' clone. When a row has no image, its current picture and ItemImages entry are
                ' left as they were.
                ItemImages(i).Image = ImageUtilities.GetClonedImage(item.RightMatchItems(i).Image)
                pbs(i).Image = ImageUtilities.GetProportionalThumbnailImage(ItemImages(i).Image, pbs(i).Width, pbs(i).Height)
            End If
        Next

        'Question picture
        If Not item.PictureImage Is Nothing Then
            ' Same pattern as the row pictures: the full-size clone is kept in QuestionImage, and
            ' the picture box shows a proportional thumbnail of it.
            Me.QuestionImage = ImageUtilities.GetClonedImage(item.PictureImage)
            Me.PictureBoxQuestion.Image = ImageUtilities.GetProportionalThumbnailImage(QuestionImage, PictureBoxQuestion.Width, PictureBoxQuestion.Height)
        End If

        'Question Number
        Me.QuestionNumber = item.QuestionNumber

        'Mark values
        Me.TextMarks.Text = item.MarksValue

        'Category
        Me.TextCategory.Text = item.Category

        'Level
        Me.TextLevel.Text = item.Level

        'Keep Together
        Me.CheckBoxKeepTogether.Checked = item.KeepTogether

        'Alignment
        ComboBoxAlignment.Text = item.PictureAlignment

    End Sub

    ''' <summary>
    ''' Re-shows Panel1 after the base class work. This undoes the hiding done at the start of
    ''' SetValues.
    ''' </summary>
    Public Overrides Sub PanelVisible()
        MyBase.PanelVisible()
        Me.Panel1.Visible = True
    End Sub
    ''' <summary>
    ''' Apply font and color to all child controls
    ''' </summary>
    ''' <param name="newFont"></param>
    ''' <param name="newColor"></param>
    ''' <remarks></remarks>
    Private Sub ApplyTextBoxFontsAndColors(ByVal newFont As Font, ByVal newColor As Color)
        ' With no font, the colour is not applied either, so the boxes keep both their current
        ' font and colour.
        If newFont Is Nothing Then Exit Sub

        'Question
        Me.TextQuestion.Font = FontUtilities.GetFontClone(newFont)
        Me.TextQuestion.ForeColor = newColor

        'MatchingItems
        Dim textBoxArray2() As AYTRichTextBoxPrintControl.RichTextBoxControl = Me.GetRightColumnArray()
        Dim textBoxArray() As AYTRichTextBoxPrintControl.RichTextBoxControl = Me.GetLeftColumnArray()

        ' Each box gets its own clone of the font rather than sharing one instance.
        For i As Integer = 0 To textBoxArray.Length - 1
            textBoxArray(i).Font = FontUtilities.GetFontClone(newFont)
            textBoxArray(i).ForeColor = newColor
        Next

        For i As Integer = 0 To textBoxArray2.Length - 1
            textBoxArray2(i).Font = FontUtilities.GetFontClone(newFont)
            textBoxArray2(i).ForeColor = newColor
        Next

    End Sub


    ''' <summary>
    ''' Returns all 53 rich text boxes in a fixed layout: index 0 is the question, 1–26 are right
    ''' rows 1–26, and 27–52 are left rows 1–26.
    ''' </summary>
    Overloads Overrides Function GetTextBoxArray() As AYTRichTextBoxPrintControl.RichTextBoxControl()
        Dim textBoxArray() As AYTRichTextBoxPrintControl.RichTextBoxControl = New AYTRichTextBoxPrintControl.RichTextBoxControl(52) {}
        textBoxArray(0) = Me.TextQuestion
        textBoxArray(1) = Me.TextRight1
        textBoxArray(2) = Me.TextRight2
        textBoxArray(3) = Me.TextRight3
        textBoxArray(4) = Me.TextRight4
        textBoxArray(5) = Me.TextRight5
        textBoxArray(6) = Me.TextRight6
        textBoxArray(7) = Me.TextRight7
        textBoxArray(8) = Me.TextRight8
        textBoxArray(9) = Me.TextRight9
        textBoxArray(10) = Me.TextRight10
        textBoxArray(11) = Me.TextRight11
        textBoxArray(12) = Me.TextRight12
        textBoxArray(13) = Me.TextRight13
        textBoxArray(14) = Me.TextRight14
        textBoxArray(15) = Me.TextRight15
        textBoxArray(16) = Me.TextRight16
        textBoxArray(17) = Me.TextRight17
        textBoxArray(18) = Me.TextRight18
        textBoxArray(19) = Me.TextRight19
        textBoxArray(20) = Me.TextRight20
        textBoxArray(21) = Me.TextRight21
        textBoxArray(22) = Me.TextRight22
        textBoxArray(23) = Me.TextRight23
        textBoxArray(24) = Me.TextRight24
        textBoxArray(25) = Me.TextRight25
        textBoxArray(26) = Me.TextRight26

        ' Left rows start at 27, right after the 26 right rows, so left row n sits at index n +
        ' 26.
        textBoxArray(27) = Me.TextLeft1
        textBoxArray(28) = Me.TextLeft2
        textBoxArray(29) = Me.TextLeft3
        textBoxArray(30) = Me.TextLeft4
        textBoxArray(31) = Me.TextLeft5
        textBoxArray(32) = Me.TextLeft6
        textBoxArray(33) = Me.TextLeft7
        textBoxArray(34) = Me.TextLeft8
        textBoxArray(35) = Me.TextLeft9
        textBoxArray(36) = Me.TextLeft10
        textBoxArray(37) = Me.TextLeft11
        textBoxArray(38) = Me.TextLeft12
        textBoxArray(39) = Me.TextLeft13
        textBoxArray(40) = Me.TextLeft14
        textBoxArray(41) = Me.TextLeft15
        textBoxArray(42) = Me.TextLeft16
        textBoxArray(43) = Me.TextLeft17
        textBoxArray(44) = Me.TextLeft18
        textBoxArray(45) = Me.TextLeft19
        textBoxArray(46) = Me.TextLeft20
        textBoxArray(47) = Me.TextLeft21
        textBoxArray(48) = Me.TextLeft22
        textBoxArray(49) = Me.TextLeft23
        textBoxArray(50) = Me.TextLeft24
        textBoxArray(51) = Me.TextLeft25
        textBoxArray(52) = Me.TextLeft26


        Return textBoxArray
    End Function

    ''' <summary>
    ''' Right-column boxes in row order. Index 0 is row 1 (letter a) and index 25 is row 26 (letter
    ''' z); the randomize logic relies on this order.
    ''' </summary>
    Public Function GetRightColumnArray() As AYTRichTextBoxPrintControl.RichTextBoxControl()
        Dim textBoxArray() As AYTRichTextBoxPrintControl.RichTextBoxControl = New AYTRichTextBoxPrintControl.RichTextBoxControl(25) {}
        textBoxArray(0) = Me.TextRight1
        textBoxArray(1) = Me.TextRight2
        textBoxArray(2) = Me.TextRight3
        textBoxArray(3) = Me.TextRight4
        textBoxArray(4) = Me.TextRight5
        textBoxArray(5) = Me.TextRight6
        textBoxArray(6) = Me.TextRight7
        textBoxArray(7) = Me.TextRight8
        textBoxArray(8) = Me.TextRight9
        textBoxArray(9) = Me.TextRight10
        textBoxArray(10) = Me.TextRight11
        textBoxArray(11) = Me.TextRight12
        textBoxArray(12) = Me.TextRight13
        textBoxArray(13) = Me.TextRight14
        textBoxArray(14) = Me.TextRight15
        textBoxArray(15) = Me.TextRight16
        textBoxArray(16) = Me.TextRight17
        textBoxArray(17) = Me.TextRight18
        textBoxArray(18) = Me.TextRight19
        textBoxArray(19) = Me.TextRight20
        textBoxArray(20) = Me.TextRight21
        textBoxArray(21) = Me.TextRight22
        textBoxArray(22) = Me.TextRight23
        textBoxArray(23) = Me.TextRight24
        textBoxArray(24) = Me.TextRight25
        textBoxArray(25) = Me.TextRight26

        Return textBoxArray
    End Function

    ''' <summary>
    ''' Left-column boxes in the same row order as GetRightColumnArray, so index i on both sides is
    ''' one row.
    ''' </summary>
    Public Function GetLeftColumnArray() As AYTRichTextBoxPrintControl.RichTextBoxControl()
        Dim textBoxArray() As AYTRichTextBoxPrintControl.RichTextBoxControl = New AYTRichTextBoxPrintControl.RichTextBoxControl(25) {}
        textBoxArray(0) = Me.TextLeft1
        textBoxArray(1) = Me.TextLeft2
        textBoxArray(2) = Me.TextLeft3
        textBoxArray(3) = Me.TextLeft4
        textBoxArray(4) = Me.TextLeft5
        textBoxArray(5) = Me.TextLeft6
        textBoxArray(6) = Me.TextLeft7
        textBoxArray(7) = Me.TextLeft8
        textBoxArray(8) = Me.TextLeft9
        textBoxArray(9) = Me.TextLeft10
        textBoxArray(10) = Me.TextLeft11
        textBoxArray(11) = Me.TextLeft12
        textBoxArray(12) = Me.TextLeft13
        textBoxArray(13) = Me.TextLeft14
        textBoxArray(14) = Me.TextLeft15
        textBoxArray(15) = Me.TextLeft16
        textBoxArray(16) = Me.TextLeft17
        textBoxArray(17) = Me.TextLeft18
        textBoxArray(18) = Me.TextLeft19
        textBoxArray(19) = Me.TextLeft20
        textBoxArray(20) = Me.TextLeft21
        textBoxArray(21) = Me.TextLeft22
        textBoxArray(22) = Me.TextLeft23
        textBoxArray(23) = Me.TextLeft24
        textBoxArray(24) = Me.TextLeft25
        textBoxArray(25) = Me.TextLeft26

        Return textBoxArray
    End Function

    ''' <summary>
    ''' Letter labels in row order. Label i holds the letter of the right row that matches left row
    ''' i.
    ''' </summary>
    Public Function GetMatchIndexArray() As Label()
        Dim lblArray(25) As Label
        lblArray(0) = Me.lblMatch1
        lblArray(1) = Me.lblMatch2
        lblArray(2) = Me.lblMatch3
        lblArray(3) = Me.lblMatch4
        lblArray(4) = Me.lblMatch5
        lblArray(5) = Me.lblMatch6
        lblArray(6) = Me.lblMatch7
        lblArray(7) = Me.lblMatch8
        lblArray(8) = Me.lblMatch9
        lblArray(9) = Me.lblMatch10
        lblArray(10) = Me.lblMatch11
        lblArray(11) = Me.lblMatch12
        lblArray(12) = Me.lblMatch13
        lblArray(13) = Me.lblMatch14
        lblArray(14) = Me.lblMatch15
        lblArray(15) = Me.lblMatch16
        lblArray(16) = Me.lblMatch17
        lblArray(17) = Me.lblMatch18
        lblArray(18) = Me.lblMatch19
        lblArray(19) = Me.lblMatch20
        lblArray(20) = Me.lblMatch21
        lblArray(21) = Me.lblMatch22
        lblArray(22) = Me.lblMatch23
        lblArray(23) = Me.lblMatch24
        lblArray(24) = Me.lblMatch25
        lblArray(25) = Me.lblMatch26
        Return lblArray
    End Function

    ''' <summary>
    ''' Thumbnail picture boxes in row order, aligned with ItemImages and the right column by index.
    ''' </summary>
    Public Function GetPictureBoxItemsArray() As PictureBox()
        Dim pbArray(25) As PictureBox
        pbArray(0) = Me.PictureBoxItem1
        pbArray(1) = Me.PictureBoxItem2
        pbArray(2) = Me.PictureBoxItem3
        pbArray(3) = Me.PictureBoxItem4
        pbArray(4) = Me.PictureBoxItem5
        pbArray(5) = Me.PictureBoxItem6
        pbArray(6) = Me.PictureBoxItem7
        pbArray(7) = Me.PictureBoxItem8
        pbArray(8) = Me.PictureBoxItem9
        pbArray(9) = Me.PictureBoxItem10
        pbArray(10) = Me.PictureBoxItem11
        pbArray(11) = Me.PictureBoxItem12
        pbArray(12) = Me.PictureBoxItem13
        pbArray(13) = Me.PictureBoxItem14
        pbArray(14) = Me.PictureBoxItem15
        pbArray(15) = Me.PictureBoxItem16
        pbArray(16) = Me.PictureBoxItem17
        pbArray(17) = Me.PictureBoxItem18
        pbArray(18) = Me.PictureBoxItem19
        pbArray(19) = Me.PictureBoxItem20
        pbArray(20) = Me.PictureBoxItem21
        pbArray(21) = Me.PictureBoxItem22
        pbArray(22) = Me.PictureBoxItem23
        pbArray(23) = Me.PictureBoxItem24
        pbArray(24) = Me.PictureBoxItem25
        pbArray(25) = Me.PictureBoxItem26
        Return pbArray
    End Function

    ''' <summary>
    ''' Shared by the question box and all 52 row boxes. It records whichever box took focus as
    ''' CurrentRichTextBox, so other code can act on it.
    ''' </summary>
    Private Sub Text_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextQuestion.GotFocus, _
    TextLeft1.GotFocus, TextLeft10.GotFocus, TextLeft11.GotFocus, TextLeft12.GotFocus, TextLeft13.GotFocus, TextLeft14.GotFocus, TextLeft15.GotFocus, TextLeft16.GotFocus, TextLeft17.GotFocus, TextLeft18.GotFocus, TextLeft19.GotFocus, TextLeft2.GotFocus, TextLeft20.GotFocus, _
    TextLeft21.GotFocus, TextLeft22.GotFocus, TextLeft23.GotFocus, TextLeft24.GotFocus, TextLeft25.GotFocus, TextLeft26.GotFocus, TextLeft3.GotFocus, TextLeft4.GotFocus, TextLeft5.GotFocus, TextLeft6.GotFocus, TextLeft7.GotFocus, TextLeft8.GotFocus, TextLeft9.GotFocus, _
    TextRight1.GotFocus, TextRight10.GotFocus, TextRight11.GotFocus, TextRight12.GotFocus, TextRight13.GotFocus, TextRight14.GotFocus, TextRight15.GotFocus, TextRight16.GotFocus, TextRight17.GotFocus, TextRight18.GotFocus, TextRight19.GotFocus, TextRight2.GotFocus, TextRight20.GotFocus, _
    TextRight21.GotFocus, TextRight22.GotFocus, TextRight23.GotFocus, TextRight24.GotFocus, TextRight25.GotFocus, TextRight26.GotFocus, TextRight3.GotFocus, TextRight4.GotFocus, TextRight5.GotFocus, TextRight6.GotFocus, TextRight7.GotFocus, TextRight8.GotFocus, TextRight9.GotFocus

        'Set the current text component
        Me.CurrentRichTextBox = CType(sender, AYTRichTextBoxPrintControl.RichTextBoxControl)

        'Show button enabled (frmWorkspace)
        FocusGained()
    End Sub


    ''' <summary>
    ''' Picture buttons in row order. The Load routine disables them from index 5 on when the
    ''' limited flag is set.
    ''' </summary>
    Public Function GetButtonPictureArray() As DevComponents.DotNetBar.ButtonX()
        Dim buttonArray(25) As DevComponents.DotNetBar.ButtonX
        buttonArray(0) = Me.ButtonPictureItem1
        buttonArray(1) = Me.ButtonPictureItem2
        buttonArray(2) = Me.ButtonPictureItem3
        buttonArray(3) = Me.ButtonPictureItem4
        buttonArray(4) = Me.ButtonPictureItem5
        buttonArray(5) = Me.ButtonPictureItem6
        buttonArray(6) = Me.ButtonPictureItem7
        buttonArray(7) = Me.ButtonPictureItem8
        buttonArray(8) = Me.ButtonPictureItem9
        buttonArray(9) = Me.ButtonPictureItem10
        buttonArray(10) = Me.ButtonPictureItem11
        buttonArray(11) = Me.ButtonPictureItem12
        buttonArray(12) = Me.ButtonPictureItem13
        buttonArray(13) = Me.ButtonPictureItem14
        buttonArray(14) = Me.ButtonPictureItem15
        buttonArray(15) = Me.ButtonPictureItem16
        buttonArray(16) = Me.ButtonPictureItem17
        buttonArray(17) = Me.ButtonPictureItem18
        buttonArray(18) = Me.ButtonPictureItem19
        buttonArray(19) = Me.ButtonPictureItem20
        buttonArray(20) = Me.ButtonPictureItem21
        buttonArray(21) = Me.ButtonPictureItem22
        buttonArray(22) = Me.ButtonPictureItem23
        buttonArray(23) = Me.ButtonPictureItem24
        buttonArray(24) = Me.ButtonPictureItem25
        buttonArray(25) = Me.ButtonPictureItem26
        Return buttonArray
    End Function

    ''' <summary>
    ''' Clears any selection length so focusing does not leave text highlighted in the question box.
    ''' </summary>
    Public Overrides Sub SetFocus()
        Me.TextQuestion.SelectionLength = 0
        Me.TextQuestion.Focus()
    End Sub

    ''' <summary>
    ''' Runs the base refresh first, then returns focus to the question box.
    ''' </summary>
    Public Overrides Sub RefreshItem()
        MyBase.RefreshItem()
        Me.TextQuestion.Focus()
    End Sub

    ''' <summary>
    ''' Normalises the marks text when focus leaves. Blank becomes "0" and unparsable text becomes
    ''' "1". Otherwise the parsed Decimal is written back, which keeps its scale, so "2.50" stays
    ''' "2.50" while " 3 " becomes "3".
    ''' </summary>
    Private Sub TextBoxValue_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextMarks.LostFocus
        If Me.TextMarks.Text.Trim = String.Empty Then
            Me.TextMarks.Text = "0"
        End If

        Dim intValue As Decimal
        ' Parsing uses the current culture. This matches the separator check in the KeyPress
        ' handler.
        If Decimal.TryParse(Me.TextMarks.Text.Trim, intValue) = False Then
            Me.TextMarks.Text = "1"
        Else
            Me.TextMarks.Text = CType(intValue, String)
        End If
    End Sub

    ''' <summary>
    ''' Filters typed characters only; pasted text gets past it and is normalised by the LostFocus
    ''' handler.
    ''' </summary>
    Private Sub TextBoxValue_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextMarks.KeyPress
        ' Char.IsNumber also accepts non-ASCII numerals. If those fail to parse on leaving the
        ' box, the value falls back to "1".
        If Char.IsNumber(e.KeyChar) = True Then
            e.Handled = False
        ElseIf Char.IsControl(e.KeyChar) = True Then
            e.Handled = False
        ElseIf Utilities.IsDecimalSeparator(e.KeyChar) = True Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Shuffles the filled right-hand rows and rewrites the letter labels so every left row still
    ''' names the row that holds its answer. Rows that are blank in both text and image keep their
    ''' position. The base update event is raised at the end.
    ''' </summary>
    Private Sub btnRandomize_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonRandomize.Click

        'Cases to keep together and retain picture with question

        Dim randomizedList As New ListBox
        Dim idMatchIndex As String = String.Empty
        Dim objRandomMatchingItem As RandomMatchingItem
        Dim idMatchRight As String = String.Empty
        Dim arrImage() As Image
        Dim arrRichRightMatchItems(25) As String
        arrImage = New Image(25) {}
        Dim images(25) As Image 'Get image from main collection

        Dim textBoxArray() As AYTRichTextBoxPrintControl.RichTextBoxControl = Me.GetRightColumnArray()
        Dim pictureBoxes() As PictureBox = Me.GetPictureBoxItemsArray()
        Dim lbls() As Label = Me.GetMatchIndexArray()

        Dim arrLetters As String() = New String() {"a", "b", "c", "d", "e", "f", "g", "h", "i", "j", "k", "l", "m", "n", "o", "p", "q", "r", "s", "t", "u", "v", "w", "x", "y", "z"}

        ' Snapshot of every right row's RTF, full image and thumbnail before anything moves. The
        ' loops below then read from the snapshot instead of from boxes they are overwriting.
        For i As Integer = 0 To textBoxArray.Length - 1
            arrRichRightMatchItems(i) = textBoxArray(i).Rtf
            arrImage(i) = Me.ItemImages(i).Image
            images(i) = pictureBoxes(i).Image
        Next

        'Match with correct index and image
        For i As Integer = 0 To textBoxArray.Length - 1
            ' First pass: for row i, label i names letter p, and row i receives snapshot row p,
            ' which aligns each answer beside its left row. For example, labels "b","a" swap rows
            ' 0 and 1. A label that is not a lowercase letter a–z leaves its row unchanged.
            idMatchIndex = lbls(i).Text.Trim 'Match index
            For p As Integer = 0 To arrLetters.Length - 1
                idMatchRight = arrLetters(p)
                If idMatchIndex = idMatchRight Then
                    'Shift
                    textBoxArray(i).Rtf = arrRichRightMatchItems(p)
                    ItemImages(i).Image = arrImage(p)
                    pictureBoxes(i).Image = images(p)
                    'Here we match the position of the shifted component.
                    Exit For
                End If
            Next
        Next

        'Place rich text items into listbox
        Dim slots As New List(Of Integer)
        ' Second pass: every row that has text or an image becomes a list entry tagged with its
        ' row letter, and its index is recorded in slots. For example, if only rows 0 and 2 are
        ' filled, slots = [0, 2].
        For i As Integer = 0 To textBoxArray.Length - 1
            If textBoxArray(i).Text.Trim <> String.Empty OrElse Me.ItemImages(i).Image IsNot Nothing Then
                objRandomMatchingItem = New RandomMatchingItem
                objRandomMatchingItem.RichRightMatchItem = textBoxArray(i).Rtf
                objRandomMatchingItem.Match = arrLetters(i)
                objRandomMatchingItem.Thumbnail = pictureBoxes(i).Image
                objRandomMatchingItem.Image = Me.ItemImages(i).Image
                randomizedList.Items.Add(objRandomMatchingItem)
                slots.Add(i)
            End If
        Next

        'Randomize list
        randomizedList = Utilities.RandomizeObjects(randomizedList)

        'Clear textboxes, pictureboxes
        For i As Integer = 0 To textBoxArray.Length - 1
            ' All 26 right rows and their images are emptied before rebuilding. Only the rows
            ' named in slots are refilled.
            textBoxArray(i).Rtf = String.Empty
            pictureBoxes(i).Image = Nothing 'No images
            Me.ItemImages(i).Image = Nothing
        Next

        'Rebuild from list, into the slots the entries came from, so blank rows keep their place
        For n As Integer = 0 To randomizedList.Items.Count - 1
            ' The n-th shuffled entry goes into the n-th recorded slot, so entries move only among
            ' filled rows. A thumbnail is restored only when the entry also carries a full image.
            Dim i As Integer = slots(n)
            objRandomMatchingItem = CType(randomizedList.Items(n), RandomMatchingItem)
            textBoxArray(i).Rtf = objRandomMatchingItem.RichRightMatchItem

            If objRandomMatchingItem.Image IsNot Nothing Then
                Me.ItemImages(i).Image = objRandomMatchingItem.Image
                pictureBoxes(i).Image = objRandomMatchingItem.Thumbnail
            End If

            'Match with correct index and image
            For p As Integer = 0 To arrLetters.Length - 1
                idMatchRight = arrLetters(p)
                If idMatchRight = objRandomMatchingItem.Match Then
                    ' The left row whose answer this entry is (index p, from its tag) gets the
                    ' letter of the entry's new row. For example, rows A,B,C shuffled to C,A,B set
                    ' labels a→b, b→c, c→a.
                    lbls(p).Text = arrLetters(i)
                    Exit For
                End If
            Next
        Next

        randomizedList = Nothing

        ' A single update event is raised after the whole shuffle, rather than one per row.
        Me.EventUpdateItem()
    End Sub

    ''' <summary>
    ''' Any change of picture alignment counts as an edit to the item.
    ''' </summary>
    Private Sub ComboBoxAlignment_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxAlignment.SelectedIndexChanged
        Me.EventItemChanged()
    End Sub

    ''' <summary>
    ''' Load picture from file to image box for corresponding letter
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ButtonPictureChoice_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
    ButtonPictureItem1.Click, ButtonPictureItem10.Click, ButtonPictureItem11.Click, ButtonPictureItem12.Click, ButtonPictureItem13.Click, ButtonPictureItem14.Click, ButtonPictureItem15.Click, ButtonPictureItem16.Click, ButtonPictureItem17.Click, ButtonPictureItem18.Click, ButtonPictureItem19.Click, ButtonPictureItem2.Click, ButtonPictureItem20.Click, _
    ButtonPictureItem21.Click, ButtonPictureItem22.Click, ButtonPictureItem23.Click, ButtonPictureItem24.Click, ButtonPictureItem25.Click, ButtonPictureItem26.Click, ButtonPictureItem3.Click, ButtonPictureItem4.Click, ButtonPictureItem5.Click, ButtonPictureItem6.Click, ButtonPictureItem7.Click, ButtonPictureItem8.Click, ButtonPictureItem9.Click

        ' The button's Tag is read as a zero-based row index (0–25) and must match the button's
        ' position in GetButtonPictureArray.
        Dim button As DevComponents.DotNetBar.ButtonX = CType(sender, DevComponents.DotNetBar.ButtonX)
        Me.ChangeItemPicture(CType(button.Tag, Integer))

    End Sub

    Private Sub PictureBoxItem_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBoxItem1.DoubleClick, PictureBoxItem16.DoubleClick, PictureBoxItem17.DoubleClick, PictureBoxItem18.DoubleClick, PictureBoxItem19.DoubleClick, PictureBoxItem2.DoubleClick, PictureBoxItem20.DoubleClick, PictureBoxItem21.DoubleClick, PictureBoxItem22.DoubleClick, PictureBoxItem23.DoubleClick, PictureBoxItem24.DoubleClick, PictureBoxItem25.DoubleClick, PictureBoxItem26.DoubleClick, PictureBoxItem3.DoubleClick, PictureBoxItem4.DoubleClick, PictureBoxItem5.DoubleClick, PictureBoxItem6.DoubleClick, PictureBoxItem7.DoubleClick, PictureBoxItem8.DoubleClick, PictureBoxItem9.DoubleClick, PictureBoxItem10.DoubleClick, PictureBoxItem11.DoubleClick, PictureBoxItem12.DoubleClick, PictureBoxItem13.DoubleClick, PictureBoxItem14.DoubleClick, PictureBoxItem15.DoubleClick

        ' As with the buttons, the picture box's Tag must hold its zero-based row index.
        Dim pb As PictureBox = CType(sender, PictureBox)
        Me.ChangeItemPicture(CType(pb.Tag, Integer))

    End Sub

    ''' <summary>
    ''' Replaces the full image for a row with whatever the shared picture editor returns, rebuilds
    ''' or clears that row's thumbnail, and raises the item-changed event.
    ''' </summary>
    Private Sub ChangeItemPicture(ByVal index As Integer)
        ' The current image is passed in so the editor can start from it. A Nothing result removes
        ' the picture.
        Me.ItemImages(index).Image = UTestItem.EditPicture(Me.ItemImages(index).Image)
        Dim images() As PictureBox = Me.GetPictureBoxItemsArray()

        'Scalled down image for thumbnail view
        If Me.ItemImages(index).Image Is Nothing Then
            images(index).Image = Nothing
        Else
            images(index).Image = ImageUtilities.GetProportionalThumbnailImage(Me.ItemImages(index).Image, images(index).Width, images(index).Height)
        End If

        Me.EventItemChanged()
    End Sub

    Private Sub ButtonPictureQuestion_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonPictureQuestion.Click

        Me.ChangeQuestionPicture()

    End Sub

    Private Sub PictureBoxQuestion_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBoxQuestion.DoubleClick
        Me.ChangeQuestionPicture()
    End Sub

    ''' <summary>
    ''' The question picture follows the same edit-then-thumbnail flow as the row pictures. It uses
    ''' the QuestionImage field and PictureBoxQuestion.
    ''' </summary>
    Private Sub ChangeQuestionPicture()
        Me.QuestionImage = UTestItem.EditPicture(Me.QuestionImage)
        If Me.QuestionImage IsNot Nothing Then
            Me.PictureBoxQuestion.Image = ImageUtilities.GetProportionalThumbnailImage(Me.QuestionImage, PictureBoxQuestion.Width, PictureBoxQuestion.Height)
        Else
            Me.PictureBoxQuestion.Image = Nothing
        End If

        Me.EventItemChanged()
    End Sub

    ''' <summary>
    ''' Toggling keep-together counts as an edit to the item.
    ''' </summary>
    Private Sub CheckBoxKeepTogether_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxKeepTogether.CheckedChanged
        Me.EventItemChanged()
    End Sub

    ''' <summary>
    ''' Fires on every text change, including the rewrites made by the LostFocus handler, so marks
    ''' totals follow each edit.
    ''' </summary>
    Private Sub TextMarks_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextMarks.TextChanged
        Me.EventUpdateMarks()
    End Sub

    ''' <summary>
    ''' Level and category both feed the filter update, so either one changing refreshes the
    ''' filters.
    ''' </summary>
    Private Sub TextLevel_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextLevel.TextChanged
        Me.EventUpdateFilters()
    End Sub

    Private Sub TextCategory_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextCategory.TextChanged
        Me.EventUpdateFilters()
    End Sub

    ''' <summary>
    ''' Unregisters from the spell checker the same 53 boxes that Load registered.
    ''' </summary>
    Public Overrides Sub Close()
        Dim textBoxArray() As AYTRichTextBoxPrintControl.RichTextBoxControl = Me.GetTextBoxArray()

        For count As Integer = 0 To textBoxArray.Length - 1
            RapidSpell1.RemoveTextComponent(textBoxArray(count))
        Next
    End Sub

    ''' <summary>
    ''' Clicking on any blank section of panel1 will shift focus to panel1. The main purpose of this code is to allow the user to navigate between panels using the page up and down keys.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Panel1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel1.Click
        ' Moves focus to the panel itself so the PreviewKeyDown handler below receives PageUp and
        ' PageDown.
        Me.Panel1.Focus()
    End Sub

    Private Sub Panel1_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles Panel1.Scroll
        Me.Panel1.Focus()
    End Sub

    ''' <summary>
    ''' PageDown jumps straight to the bottom of Panel1 and PageUp to the top, instead of moving one
    ''' page.
    ''' </summary>
    Private Sub Panel1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles Panel1.PreviewKeyDown
        If e.KeyCode = Keys.PageDown Then
            Me.Panel1.VerticalScroll.Value = Me.Panel1.VerticalScroll.Maximum
            'This is done twice because a double page down keystroke is required to trigger this throw.
            Me.Panel1.VerticalScroll.Value = Me.Panel1.VerticalScroll.Maximum
            Exit Sub
        End If

        If e.KeyCode = Keys.PageUp Then
            Me.Panel1.VerticalScroll.Value = Me.Panel1.VerticalScroll.Minimum
            'This is done twice because a double page up keystroke is required to trigger this throw.
            Me.Panel1.VerticalScroll.Value = Me.Panel1.VerticalScroll.Minimum
            Exit Sub
        End If
    End Sub

    Private Sub LabelTipHiddenText_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelTipHiddenText.Click
        Me.MySuperTooltip1.ShowTooltip(Me.LabelTipHiddenText)
    End Sub

    ''' <summary>
    ''' The button caption is the only record of which state is showing. The literal "Show More"
    ''' here must match the text set in ShowMoreItems.
    ''' </summary>
    Private Sub ButtonShowMore_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonShowMore.Click
        If Me.ButtonShowMore.Text = "Show More" Then
            Me.ShowMoreItems(True)
        Else
            Me.ShowMoreItems(False)
        End If
    End Sub

    ''' <summary>
    ''' Keeps Panel2's visibility, the ShowMore flag and the button caption in step. It is used both
    ''' by the toggle button and by SetValues when an item loads.
    ''' </summary>
    Private Sub ShowMoreItems(ByVal more As Boolean)
        If more = True Then
            Me.Panel2.Visible = True
            Me.ShowMore = True
            Me.ButtonShowMore.Text = "Show Less"
        Else
            Me.Panel2.Visible = False
            Me.ShowMore = False
            Me.ButtonShowMore.Text = "Show More"
        End If
    End Sub

End Class

''' <summary>
''' Carries one right-hand row through the shuffle in the randomize handler. It holds the row's RTF,
''' its original row letter in Match, and its full image and thumbnail. This file reads and writes
''' only RichRightMatchItem, Match, Image and Thumbnail.
''' </summary>
Public Class RandomMatchingItem
    Private _rightMatchItem As String
    Private _richRightMatchItem As String
    Private _leftMatchItem As String
    Private _richLeftMatchItem As String
    Private _match As String
    Private _image As Image
    Private _thumbnail As Image

    ''' <summary>
    ''' Strings start empty rather than Nothing; the two image fields stay Nothing until they are
    ''' set.
    ''' </summary>
    Public Sub New()
        Me._rightMatchItem = String.Empty
        Me._richRightMatchItem = String.Empty
        Me._leftMatchItem = String.Empty
        Me._richLeftMatchItem = String.Empty
        Me._match = String.Empty
    End Sub

    Public Property RightMatchItem() As String
        Get
            Return Me._rightMatchItem
        End Get
        Set(ByVal Value As String)
            Me._rightMatchItem = Value
        End Set
    End Property

    Public Property RichRightMatchItem() As String
        Get
            Return Me._richRightMatchItem
        End Get
        Set(ByVal Value As String)
            Me._richRightMatchItem = Value
        End Set
    End Property

    Public Property LeftMatchItem() As String
        Get
            Return Me._leftMatchItem
        End Get
        Set(ByVal Value As String)
            Me._leftMatchItem = Value
        End Set
    End Property

    Public Property RichLeftMatchItem() As String
        Get
            Return Me._richLeftMatchItem
        End Get
        Set(ByVal Value As String)
            Me._richLeftMatchItem = Value
        End Set
    End Property

    Public Property Match() As String
        Get
            Return Me._match
        End Get
        Set(ByVal Value As String)
            Me._match = Value
        End Set
    End Property


    Public Property Image() As Image
        Get
            Return Me._image
        End Get
        Set(ByVal Value As Image)
            Me._image = Value
        End Set
    End Property

    Public Property Thumbnail() As Image
        Get
            Return Me._thumbnail
        End Get
        Set(ByVal Value As Image)
            Me._thumbnail = Value
        End Set
    End Property
End Class

''' <summary>
''' A fixed set of image slots, one per matching row. The slots are disposed together when the
''' collection is disposed.
''' </summary>
Public Class MatchingImageCollection
    Inherits ObjectModel.Collection(Of MyImage)
    Implements IDisposable

    ''' <summary>
    ''' Initializes a new instance of the ImageCollection class
    ''' Populates with 26 items
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()
        Dim objImage As MyImage = Nothing

        ' Creates exactly 26 slots, indexes 0–25, matching the 26 rows addressed by the control
        ' arrays.
        For i As Integer = 0 To 25
            objImage = New MyImage
            Me.Add(objImage)
        Next
    End Sub

    Private disposedValue As Boolean ' To detect redundant calls
    ''' <summary>
    ''' With disposing True, it disposes every non-null image and then empties the collection. A
    ''' second call does nothing.
    ''' </summary>
    Protected Overridable Overloads Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
                For Each item As MyImage In Me
                    If item IsNot Nothing Then
                        item.Dispose()
                    End If
                Next
                Me.Clear()
            End If
        End If
        ' The flag is set even when disposing is False, so a later Dispose(True) will not release
        ' the images.
        Me.disposedValue = True
    End Sub

    ''' <summary>
    ''' Runs the managed cleanup, then tells the garbage collector that no finalizer run is needed
    ''' for this object.
    ''' </summary>
    Public Overloads Sub Dispose() Implements IDisposable.Dispose
        'Do not change this code.
        ' Put cleanup code in Dispose(ByVal disposing As Boolean) above.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub



End Class
End Namespace
