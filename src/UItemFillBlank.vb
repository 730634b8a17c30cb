Imports System.Text.RegularExpressions
Imports ZallaLor.AYTRichTextBoxPrintControl

Namespace ZallaLor.ValraVo
''' <summary>
''' Editor for a fill-in-the-blanks item. The whole sentence is typed in TextAnswer, and Make
''' Blank turns the selected words into a blank: a "[n]" marker followed by the words in the key
''' colour, red, the form ItemFillBlank stores as its answer. TextQuestion is the sentence as the
''' test prints it, each blank's words replaced by a line, and WordItems holds the blank words in
''' order; both are rebuilt from TextAnswer after every change. ItemFillBlank.Update reads the
''' controls back.
''' </summary>
Public Class UItemFillBlank
    Inherits UTextItem

    Private Shared ReadOnly KeyColor As Color = Color.Red
    Private Const MarkerPattern As String = "\[.*?\]"

    ''' <summary>
    ''' Text positions in TextAnswer of one blank: its marker runs from MarkerStart to WordStart,
    ''' its words from WordStart to WordEnd.
    ''' </summary>
    Private Structure Blank
        Public MarkerStart As Integer
        Public WordStart As Integer
        Public WordEnd As Integer
    End Structure

    Private _wordItems As New WordItemCollection

    ' Set while SetValues fills the controls or the editor itself changes TextAnswer, so that
    ' neither raises change events.
    Private m_updating As Boolean

    Public Property WordItems() As WordItemCollection
        Get
            Return _wordItems
        End Get
        Set(ByVal value As WordItemCollection)
            _wordItems = value
        End Set
    End Property

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        MyBase.ItemName = "Fill-in-the-Blanks"

    End Sub

    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Panel1.Font = FontUtilities.GetSafeFont("Segoe UI", 9, FontStyle.Regular)

        ' Without the spelling files the editor still works, just without checking as you type.
        Try
            RapidSpell1.AddTextComponent(TextAnswer)
        Catch ex As System.IO.DirectoryNotFoundException
        Catch ex As System.IO.IsolatedStorage.IsolatedStorageException
        Catch ex As UnauthorizedAccessException
        End Try

    End Sub

    Public Overrides Sub SetValues(ByVal objDataItem As TestItem)

        Dim fillBlank As ItemFillBlank = CType(objDataItem, ItemFillBlank)

        m_updating = True
        ' The fonts go first, so that formatting stored in the RTF wins.
        If fillBlank.TextFont IsNot Nothing Then
            TextAnswer.Font = FontUtilities.GetFontClone(fillBlank.TextFont)
            TextAnswer.ForeColor = fillBlank.TextColor
            TextQuestion.Font = FontUtilities.GetFontClone(fillBlank.TextFont)
            TextQuestion.ForeColor = fillBlank.TextColor
        End If
        If fillBlank.TextRtf2 <> String.Empty Then TextAnswer.Rtf = fillBlank.TextRtf2
        If fillBlank.TextRtf1 <> String.Empty Then TextQuestion.Rtf = fillBlank.TextRtf1
        WordItems = CType(fillBlank.Words.Clone, WordItemCollection)

        If fillBlank.PictureImage IsNot Nothing Then
            QuestionImage = ImageUtilities.GetClonedImage(fillBlank.PictureImage)
            PictureBoxQuestion.Image = ImageUtilities.GetProportionalThumbnailImage(QuestionImage, PictureBoxQuestion.Width, PictureBoxQuestion.Height)
        End If
        ComboBoxAlignment.Text = fillBlank.PictureAlignment
        ComboBoxLineLength.Text = fillBlank.ReplacementLineLength
        If ComboBoxLineLength.SelectedIndex < 0 Then ComboBoxLineLength.Text = "Standard"
        CheckBoxKeepTogether.Checked = fillBlank.KeepTogether
        QuestionNumber = fillBlank.QuestionNumber
        TextMarks.Text = fillBlank.MarksValue
        TextCategory.Text = fillBlank.Category
        TextLevel.Text = fillBlank.Level
        m_updating = False

    End Sub

    ''' <summary>
    ''' Only the sentence; the question box is built from it.
    ''' </summary>
    Public Overrides Function GetTextBoxArray() As RichTextBoxControl()
        Return New RichTextBoxControl() {TextAnswer}
    End Function

    Private Sub TextAnswer_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextAnswer.GotFocus
        CurrentRichTextBox = TextAnswer
        FocusGained()
    End Sub

    Public Overrides Sub SetFocus()
        TextAnswer.SelectionLength = 0
        TextAnswer.Focus()
    End Sub

    Public Overrides Sub Close()
        RapidSpell1.RemoveTextComponent(TextAnswer)
    End Sub

#Region " Blanks "

    ''' <summary>
    ''' A blank's words are the key-coloured run after its marker. Text without the colour (after
    ''' a spell check has reset the text) gives the run up to the next space instead.
    ''' </summary>
    Private Shared Function FindBlanks(ByVal box As RichTextBox) As List(Of Blank)
        Dim blanks As New List(Of Blank)
        Dim text As String = box.Text
        For Each marker As Match In Regex.Matches(text, MarkerPattern)
            Dim found As Blank
            found.MarkerStart = marker.Index
            found.WordStart = marker.Index + marker.Length
            found.WordEnd = found.WordStart
            Dim keyed As Boolean = found.WordStart < text.Length AndAlso IsKeyColored(box, found.WordStart)
            Do While found.WordEnd < text.Length AndAlso text(found.WordEnd) <> "["c
                If keyed Then
                    If Not IsKeyColored(box, found.WordEnd) Then Exit Do
                ElseIf Char.IsWhiteSpace(text(found.WordEnd)) Then
                    Exit Do
                End If
                found.WordEnd += 1
            Loop
            blanks.Add(found)
        Next
        Return blanks
    End Function

    Private Shared Function IsKeyColored(ByVal box As RichTextBox, ByVal index As Integer) As Boolean
        box.Select(index, 1)
        Return box.SelectionColor.ToArgb = KeyColor.ToArgb
    End Function

    ''' <summary>
    ''' The blanks of TextAnswer, found in a copy so that its selection is left alone.
    ''' </summary>
    Private Function GetBlanks() As List(Of Blank)
        Using work As New RichTextBoxControl
            work.Rtf = TextAnswer.Rtf
            Return FindBlanks(work)
        End Using
    End Function

    ''' <summary>
    ''' Numbers the markers 1, 2, 3 in text order, the pairing of word and marker that
    ''' ItemFillBlank relies on. A new marker takes the colour of the one it replaces: under Mono,
    ''' a marker written in KeyColor gives the text after the last blank that colour too.
    ''' </summary>
    Private Sub RenumberBlanks()
        Dim blanks As List(Of Blank) = GetBlanks()
        For i As Integer = blanks.Count - 1 To 0 Step -1
            Dim marker As String = "[" & CStr(i + 1) & "]"
            TextAnswer.Select(blanks(i).MarkerStart, blanks(i).WordStart - blanks(i).MarkerStart)
            If TextAnswer.SelectedText <> marker Then
                TextAnswer.SelectedText = marker
            End If
        Next
    End Sub

    ''' <summary>
    ''' Rebuilds WordItems and TextQuestion from TextAnswer. The line for each blank is 5, 10 or
    ''' 15 underscores for Short, Standard or Long.
    ''' </summary>
    Private Sub RebuildQuestion()
        Dim lineLength As Integer = 10
        If ComboBoxLineLength.Text = "Short" Then lineLength = 5
        If ComboBoxLineLength.Text = "Long" Then lineLength = 15

        Using work As New RichTextBoxControl
            work.Rtf = TextAnswer.Rtf
            Dim blanks As List(Of Blank) = FindBlanks(work)

            WordItems.Clear()
            For Each found As Blank In blanks
                work.Select(found.WordStart, found.WordEnd - found.WordStart)
                work.SelectionColor = TextAnswer.ForeColor
                Dim word As New WordItem
                word.WordText = work.SelectedText
                word.WordCharacters = RichTextUtilities.RichTextSpansToCharacters(New RichTextSpanCollection(work.SelectedRtf))
                ' The spans are read with a final line break, which is no part of the word.
                word.WordCharacters.RemoveAt(word.WordCharacters.Count - 1)
                word.WordPosition = RichTextUtilities.GetWordPositionFromText(work.Text, found.MarkerStart)
                WordItems.Add(word)
            Next

            ' The last blank goes first, so the positions of the earlier ones still hold.
            For i As Integer = blanks.Count - 1 To 0 Step -1
                Dim marker As String = work.Text.Substring(blanks(i).MarkerStart, blanks(i).WordStart - blanks(i).MarkerStart)
                work.Select(blanks(i).MarkerStart, blanks(i).WordEnd - blanks(i).MarkerStart)
                work.SelectionColor = TextAnswer.ForeColor
                work.SelectedText = marker & New String("_"c, lineLength)
            Next
            TextQuestion.Rtf = work.Rtf
        End Using
    End Sub

    Private Sub AnswerChanged()
        RebuildQuestion()
        EventItemChanged()
    End Sub

    Private Sub TextAnswer_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextAnswer.TextChanged
        If Not m_updating Then AnswerChanged()
    End Sub

    Private Sub ButtonMakeBlank_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonMakeBlank.Click
        Dim text As String = TextAnswer.Text
        Dim start As Integer = TextAnswer.SelectionStart
        Dim finish As Integer = start + TextAnswer.SelectionLength
        ' Spaces at either end of the selection stay outside the blank.
        Do While start < finish AndAlso Char.IsWhiteSpace(text(start))
            start += 1
        Loop
        Do While finish > start AndAlso Char.IsWhiteSpace(text(finish - 1))
            finish -= 1
        Loop

        Dim blanks As List(Of Blank) = GetBlanks()
        Dim blanksBefore As Integer
        Dim overlaps As Boolean = start = finish OrElse text.Substring(start, finish - start).IndexOfAny("[]".ToCharArray) >= 0
        For Each found As Blank In blanks
            If start < found.WordEnd AndAlso finish > found.MarkerStart Then overlaps = True
            If found.MarkerStart < start Then blanksBefore += 1
        Next
        If overlaps Then
            ShowInfoMessage("Select words of the sentence that are not part of a blank, then click Make Blank.")
            Return
        End If

        m_updating = True
        ' The marker, as RenumberBlanks writes it, keeps the colour of the text before it, or of the
        ' word when the blank starts the text.
        TextAnswer.Select(start, 0)
        TextAnswer.SelectedText = "[#]"
        TextAnswer.Select(finish + 3, 1)
        Dim colorAfter As Color = TextAnswer.SelectionColor
        TextAnswer.Select(start + 3, finish - start)
        TextAnswer.SelectionColor = KeyColor
        ' Mono colours through to the end of the text when the selection ends one character before
        ' it: the text after the selection gets its own colour back.
        TextAnswer.Select(finish + 3, 1)
        TextAnswer.SelectionColor = colorAfter
        RenumberBlanks()
        ' Typing goes on after the new blank in the normal colour.
        TextAnswer.Select(GetBlanks()(blanksBefore).WordEnd, 0)
        TextAnswer.SelectionColor = TextAnswer.ForeColor
        m_updating = False
        AnswerChanged()
    End Sub

    Private Sub ButtonRemoveBlank_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRemoveBlank.Click
        Dim caret As Integer = TextAnswer.SelectionStart
        For Each found As Blank In GetBlanks()
            If caret >= found.MarkerStart AndAlso caret <= found.WordEnd Then
                m_updating = True
                TextAnswer.Select(found.WordStart, found.WordEnd - found.WordStart)
                TextAnswer.SelectionColor = TextAnswer.ForeColor
                TextAnswer.Select(found.MarkerStart, found.WordStart - found.MarkerStart)
                TextAnswer.SelectedText = String.Empty
                RenumberBlanks()
                m_updating = False
                AnswerChanged()
                Return
            End If
        Next
        ShowInfoMessage("Put the cursor in the blank to remove, then click Remove Blank.")
    End Sub

#End Region

#Region " Marks, level and category "

    Private Sub TextMarks_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextMarks.LostFocus
        ' Blank becomes 0, text that is not a number becomes 1, and "007" becomes "7".
        Dim value As Decimal
        If TextMarks.Text.Trim = String.Empty Then TextMarks.Text = "0"
        If Decimal.TryParse(TextMarks.Text.Trim, value) Then TextMarks.Text = CStr(value) Else TextMarks.Text = "1"
    End Sub

    Private Sub TextMarks_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextMarks.KeyPress
        ' Digits, control keys and the decimal separator only; pasted text is checked on LostFocus.
        e.Handled = Not (Char.IsNumber(e.KeyChar) OrElse Char.IsControl(e.KeyChar) OrElse Utilities.IsDecimalSeparator(e.KeyChar))
    End Sub

    Private Sub TextMarks_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextMarks.TextChanged
        If Not m_updating Then EventUpdateMarks()
    End Sub

    Private Sub TextFilters_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextLevel.TextChanged, TextCategory.TextChanged
        If Not m_updating Then EventUpdateFilters()
    End Sub

#End Region

#Region " Options and picture "

    Private Sub Options_Changed(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles CheckBoxKeepTogether.CheckedChanged, ComboBoxAlignment.SelectedIndexChanged
        If Not m_updating Then EventItemChanged()
    End Sub

    Private Sub ComboBoxLineLength_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxLineLength.SelectedIndexChanged
        If m_updating Then Return
        ' The last length chosen becomes the one new items start with.
        FormWorkspace.AppSettings.FillBlankLineLength = ComboBoxLineLength.Text
        AnswerChanged()
    End Sub

    Private Sub QuestionPicture_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPictureQuestion.Click, PictureBoxQuestion.DoubleClick
        ' A Nothing result removes the picture and clears the thumbnail.
        QuestionImage = UTestItem.EditPicture(QuestionImage)
        If QuestionImage Is Nothing Then PictureBoxQuestion.Image = Nothing Else PictureBoxQuestion.Image = ImageUtilities.GetProportionalThumbnailImage(QuestionImage, PictureBoxQuestion.Width, PictureBoxQuestion.Height)
        EventItemChanged()
    End Sub

    Private Sub Panel1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel1.Click
        ' Takes the focus off the text boxes, which runs the marks clean-up.
        Panel1.Focus()
    End Sub

#End Region

End Class
End Namespace
