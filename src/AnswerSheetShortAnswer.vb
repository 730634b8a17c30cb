Namespace ZallaLor.ValraVo
''' <summary>
''' Short-answer entry: the question number, then the answer text in the key colour (shown only on
''' the key) with optional answer lines and extra lines. An answer picture, shown only on the key,
''' goes above the text for the "Top" alignments and below it otherwise.
''' </summary>
Public Class AnswerSheetShortAnswer
    Inherits AnswerSheetItem

    ''' <summary>
    ''' Read once from the short-answer settings and passed as the last argument to
    ''' RichAnswerLabel.SetLocation when the entry is placed.
    ''' </summary>
    Private m_linesVisible As Boolean
    ''' <summary>
    ''' The gap between the picture and the answer text. Height counts it once, and SetLocation adds
    ''' it once, above the text for a top picture or below it otherwise.
    ''' </summary>
    Private m_imagePadding As Integer = 10
    ''' <summary>
    ''' Always created, so an entry without a picture is one whose Image stays Nothing; the
    ''' hasPicture test in SetLocation relies on that.
    ''' </summary>
    Private m_answerPicture As New Picture

    Public Sub New(ByVal objDataItem As TestItem, ByVal properties As AnswerSheetProperties, ByVal columnWidth As Integer, ByVal numberingSpacing As Integer)
        Me.MyType = "Short Answer"
        Me.NumberingSpacing = numberingSpacing
        Me.QuestionIndent = properties.QuestionItems.Indent
        m_linesVisible = properties.QuestionItems.ShortAnswer.LinesVisible

        Dim item As ItemShortAnswer = CType(objDataItem, ItemShortAnswer)
        SetupNewQuestion(item, columnWidth)

        item.TextCharacters2.ChangeColor(properties.AnswerSheetLayout.KeyTextColor)
        ' The line spacing is the sum of the short-answer spacing and the layout spacing, so 5 and
        ' 10 give 15. The label is built after the answer characters are recoloured, so it gets
        ' the key colour.
        Me.RichAnswerLabel = New MyRichLabel(item.TextCharacters2, Me.TextWidth, True, False, properties.AnswerSheetLayout.AnswerLineColor, _
                                             properties.QuestionItems.ShortAnswer.LineSpacing + properties.AnswerSheetLayout.LineSpacing, item.ExtraLines)
        Me.Height = Me.RichAnswerLabel.Height

        If item.AnswerPictureImage IsNot Nothing Then
            ' The picture holds the image returned by GetClonedImage rather than the item's own
            ' image object.
            m_answerPicture.Image = ImageUtilities.GetClonedImage(item.AnswerPictureImage)
        End If
        If m_answerPicture.Image IsNot Nothing Then
            ' Wide pictures are scaled down to the answer width.
            If m_answerPicture.Image.Width > Me.TextWidth Then
                ' For example, with TextWidth 400 a 600-wide image is scaled to width 400, and the
                ' scaled height is the one added to Height below.
                m_answerPicture.Image = ImageUtilities.ScaleImageToWidth(m_answerPicture.Image, Me.TextWidth)
            End If
            m_answerPicture.Alignment = item.AnswerPictureAlignment
            m_answerPicture.IsShowOnKey = True
            Me.Height += m_answerPicture.Image.Height + m_imagePadding
        End If

        ' When the answer is empty and there is no picture, the number label can be taller than
        ' the content, so it sets the height. Element spacing is added after that.
        If Me.NumberLabel.Height > Me.Height Then Me.Height = Me.NumberLabel.Height
        Me.Height += properties.QuestionItems.ElementSpacing
    End Sub

    Public Overrides Function SetLocation(ByVal column As PageColumn, ByVal newColumnDelegate As DelegateNewAnswerSheetColumn) As PageColumn
        ' This may return a different column than the one passed in, so every later step works on
        ' the returned column.
        column = SetNumberingLocation(column, newColumnDelegate, Me.RichAnswerLabel.AcquireFirstLineHeight())
        ' The bottom of the number in the column where the entry starts. It is used only while the
        ' entry stays in that column.
        Dim bottom As Integer = column.CurrentYPosition + Me.NumberLabel.Height
        Dim startColumn As PageColumn = column
        Dim hasPicture As Boolean = m_answerPicture.Image IsNot Nothing
        ' Alignments beginning with "Top" place the picture above the text. A Nothing alignment or
        ' any other value places it below.
        Dim pictureOnTop As Boolean = hasPicture AndAlso m_answerPicture.Alignment IsNot Nothing AndAlso m_answerPicture.Alignment.StartsWith("Top")

        If pictureOnTop Then
            column = PlacePicture(column, newColumnDelegate)
            column.CurrentYPosition += m_imagePadding
        End If
        ' The label can move on to new columns, so a picture placed after it goes into whatever
        ' column the label finishes in.
        column = Me.RichAnswerLabel.SetLocation(column, newColumnDelegate, Me.KeepTogether, m_linesVisible)
        If hasPicture AndAlso Not pictureOnTop Then
            column.CurrentYPosition += m_imagePadding
            column = PlacePicture(column, newColumnDelegate)
        End If

        ' With an empty answer and no picture, the number alone sets the entry's bottom.
        If column Is startColumn AndAlso column.CurrentYPosition < bottom Then column.CurrentYPosition = bottom
        ' Column spacing closes the entry, whichever column it ends in.
        column.CurrentYPosition += column.ElementSpacing
        Return column
    End Function

    ''' <summary>
    ''' A new column is taken only when KeepTogether is False and the picture is taller than the
    ''' space left. With KeepTogether, the picture stays in the current column.
    ''' </summary>
    Private Function PlacePicture(ByVal column As PageColumn, ByVal newColumnDelegate As DelegateNewAnswerSheetColumn) As PageColumn
        Dim pictureImage As Image = m_answerPicture.Image
        If Not Me.KeepTogether AndAlso pictureImage.Height > column.SpaceRemaining Then
            column = AnswerSheetItem.GetNewColumn(column, newColumnDelegate)
        End If

        m_answerPicture.Left = column.CurrentXPosition
        If m_answerPicture.Alignment IsNot Nothing Then
            If m_answerPicture.Alignment.Contains("Center") Then
                ' With TextWidth 400 and a 300-wide image, Center shifts the picture 50 to the
                ' right and Right shifts it 100. Any other alignment leaves it at the current X.
                m_answerPicture.Left += (Me.TextWidth - pictureImage.Width) \ 2
            ElseIf m_answerPicture.Alignment.Contains("Right") Then
                m_answerPicture.Left += Me.TextWidth - pictureImage.Width
            End If
        End If
        m_answerPicture.Top = column.CurrentYPosition
        column.Particles.Add(m_answerPicture)
        ' Only the picture height is added here. Padding is added by the caller.
        column.CurrentYPosition += pictureImage.Height
        Return column
    End Function

End Class
End Namespace
