' Lays out a fill-in-the-blanks question whose answer text is placed over the same area as the
' question text. The constructor first rewrites the bracketed blanks in both rich texts as
' numbered labels, or removes them, then builds the question and adds an answer label. SetLocation
' places marks, numbering and any top picture, and flows the question text, possibly onto new
' columns. It then goes back to the starting column to lay the answer over the question and
' continues below whichever ends lower.
Imports System.Windows.Forms.RichTextBox
Imports System.Text.RegularExpressions
Imports System.Globalization

Namespace ZallaLor.ValraVo
Public Class DocumentFillBlank
    Inherits DocumentItem


#Region " New "
    Public Sub New(ByVal objDataItem As TestItem, ByVal properties As DocumentProperties, ByVal columnWidth As Int32, ByVal numberingSpacing As Integer)

        'Set the basic properties
        MyType = "Fill-in-the-Blanks"
        IsQuestion = True
        Me.NumberingSpacing = numberingSpacing
        MaxWidth = columnWidth  'Maximun width used in wrapping graphics
        QuestionPadding = properties.QuestionItems.QuestionPadding
        Dim objItem As ItemFillBlank = CType(objDataItem, ItemFillBlank)
        ' This runs before any label is built, so the question and answer labels both use the
        ' renumbered blanks.
        ChangeNumberingStyle(objItem, properties.QuestionItems.FillBlanks.ElementNumberingStyle)

        'Change Key Text
        If properties.DocumentLayout.KeyTextColor <> Color.Red Then objItem.TextCharacters2.ChangeSpecifiedColor(Color.Red, properties.DocumentLayout.KeyTextColor)

        'Set the line spacing layout values
        ExtraLineSpacing = properties.QuestionItems.FillBlanks.LineSpacing

        'Prepare the question layout including the marks and numbering
        SetupNewQuestion(objItem, properties, columnWidth)
        Me.RichLabels("text1").SetIsHideOnKey(True)

        'Add the answer key labels
        Dim blank2Label As New MyRichLabel(objItem.TextCharacters2, PrimaryTextWidth, True, False, properties.QuestionItems.FillBlanks.LineSpacing + properties.DocumentLayout.LineSpacing)
        RichLabels.Add(blank2Label, "answer")
        Height += properties.QuestionItems.ElementSpacing
    End Sub
#End Region

#Region " Set Location "
    Public Overrides Function SetLocation(ByVal column As PageColumn, ByVal newColumnDelegate As DelegateNewDocumentColumn, ByVal previousColumnDelegate As DelegatePreviousDocumentColumn) As PageColumn

        ' The indices are taken before anything is placed, because the question text may move on
        ' to later columns while the answer must start back in this one.
        Dim currentPageIndex As Integer = column.PageIndex
        Dim currentColumnIndex As Integer = column.Index

        'Set the question number and marks indicator
        column = SetMarksLocation(column)
        column = SetNumberingLocation(column)

        'Set the answer location
        Dim answerColumn As PageColumn
        Dim answerXPosition As Integer = column.CurrentXPosition

        'Set Image if aligned top
        If Not Picture.Image Is Nothing AndAlso (Picture.Alignment = "Top Left" Or Picture.Alignment = "Top Center" Or Picture.Alignment = "Top Right") Then
            AlignPicture(column, Picture, InnerColumnWidth)
            Picture.Top = column.CurrentYPosition
            column.CurrentYPosition += Picture.Image.Height
            column.Particles.Add(Picture)
            column.CurrentYPosition += ImagePadding
        End If

        ' The answer starts at the X left after numbering and the Y below any top picture, the
        ' same point where the question text starts.
        Dim answerYPosition As Integer = column.CurrentYPosition

        'Set the question location
        column = RichLabels("text1").SetLocation(column, newColumnDelegate, Me.KeepTogether, False, False)

        'Set Location of answer to follow current location
        Dim questionBottom As Integer = column.CurrentYPosition + Me.QuestionPadding
        ' previousColumnDelegate is called with the recorded indices to get back the column where
        ' the question began.
        answerColumn = previousColumnDelegate.Invoke(currentPageIndex, currentColumnIndex)
        answerColumn.CurrentYPosition = answerYPosition
        answerColumn.CurrentXPosition = answerXPosition

        'Add the answer key labels
        answerColumn = RichLabels("answer").SetLocation(answerColumn, previousColumnDelegate, Me.KeepTogether, False)

        'Set the Y location for both the question and answer items
        If answerColumn.CurrentYPosition > questionBottom Then
            ' The column continues below the lower end: the answer's end or the question's end
            ' plus QuestionPadding; e.g. question end 500, padding 10 and answer end 530 give 530.
            column.CurrentYPosition = answerColumn.CurrentYPosition
        Else
            column.CurrentYPosition = questionBottom
        End If

        'Set Image Bottom if aligned Bottom
        If Not Picture.Image Is Nothing AndAlso (Picture.Alignment = "Bottom Left" Or Picture.Alignment = "Bottom Center" Or Picture.Alignment = "Bottom Right") Then
            column.CurrentYPosition += ImagePadding
            AlignPicture(column, Picture, InnerColumnWidth)
            Picture.Top = column.CurrentYPosition
            column.CurrentYPosition += Picture.Image.Height
            column.Particles.Add(Picture)
        End If

        Return column

    End Function
#End Region

#Region "Change Numbering Style"
    Private Sub ChangeNumberingStyle(ByVal item As ItemFillBlank, ByVal style As Enumerations.FillBlanksNumberingStyleEnumeration)
        ' Each text is rewritten as RTF, then its spans are rebuilt from that RTF and its
        ' characters from those spans, so all three forms agree.
        item.TextRtf1 = ChangeNumberingStyle(item.TextRtf1, style)
        item.TextSpans1 = New RichTextSpanCollection(item.TextRtf1)
        item.TextCharacters1 = RichTextUtilities.RichTextSpansToCharacters(item.TextSpans1)
        item.TextRtf2 = ChangeNumberingStyle(item.TextRtf2, style)
        item.TextSpans2 = New RichTextSpanCollection(item.TextRtf2)
        item.TextCharacters2 = RichTextUtilities.RichTextSpansToCharacters(item.TextSpans2)
    End Sub

    Private Shared Function ChangeNumberingStyle(ByVal rtf As String, ByVal style As Enumerations.FillBlanksNumberingStyleEnumeration) As String
        Dim selectedText As String = String.Empty
        Using rtfDocument As New AYTRichTextBoxPrintControl.RichTextBoxControl
            rtfDocument.Rtf = rtf
            'Remove Hidden Text if None is selected for the numbering style.
            If style = Enumerations.FillBlanksNumberingStyleEnumeration.None Then
                ' With no numbering, every bracketed run is deleted; the lazy match removes "[a]"
                ' and "[b]" separately rather than everything between them.
                rtfDocument.Rtf = Regex.Replace(rtfDocument.Rtf, "\[.*?\]", "")
                Return rtfDocument.Rtf
            End If
            ' Otherwise every bracketed run becomes "[#]", so each blank has a single placeholder
            ' character to replace.
            rtfDocument.Rtf = Regex.Replace(rtfDocument.Rtf, "\[.*?\]", "[#]")
            Dim currentPosition As Integer
            Dim numberText As String = String.Empty
            Dim blankLength As Integer
            Dim inBlank As Boolean
            ' Walks the visible text one character at a time; TextLength is read again on each
            ' pass, because replacing "#" with a longer label such as "12" lengthens the text.
            While currentPosition < rtfDocument.TextLength - 1
                rtfDocument.Select(currentPosition, 1)
                selectedText = rtfDocument.SelectedText
                If selectedText = "[" Then
                    inBlank = True
                ElseIf selectedText = "#" And inBlank Then
                    ' Only a "#" that directly follows "[" counts as a blank; any other character
                    ' clears inBlank.
                    inBlank = False
                    ' blankLength counts blanks in order, so the third blank gets "3" in Numeric
                    ' style, or the letter GetLetterForNumber returns for 3, lower-cased in
                    ' Lowercase style.
                    blankLength += 1
                    Select Case style
                        Case Enumerations.FillBlanksNumberingStyleEnumeration.Lowercase : numberText = StringUtilities.GetLetterForNumber(blankLength).ToLower(CultureInfo.CurrentCulture)
                        Case Enumerations.FillBlanksNumberingStyleEnumeration.Uppercase : numberText = StringUtilities.GetLetterForNumber(blankLength)
                        Case Enumerations.FillBlanksNumberingStyleEnumeration.Numeric : numberText = CStr(blankLength)
                    End Select
                    rtfDocument.SelectedText = numberText
                    'reset the rich text between characters, to include the number now.
                Else
                    inBlank = False
                End If
                currentPosition += 1
            End While
            Return rtfDocument.Rtf
        End Using
    End Function

#End Region


End Class
End Namespace
