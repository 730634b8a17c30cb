Namespace ZallaLor.ValraVo
''' <summary>
''' Long-answer entry: the answer text is a rich label with optional lines, plus an optional key
''' picture above, below or beside the text.
''' </summary>
Public Class AnswerSheetLongAnswer
    Inherits AnswerSheetItem

    Private m_linesVisible As Boolean
    Private m_imagePadding As Integer = 10
    Private m_answerPicture As New Picture
    Private m_isAnswerPictureTextAligned As Boolean
    Private m_answerTextWidth As Integer

    Public Sub New(ByVal objDataItem As TestItem, ByVal properties As AnswerSheetProperties, ByVal columnWidth As Integer, ByVal numberingSpacing As Integer)
        Me.MyType = "Long Answer"
        Me.NumberingSpacing = numberingSpacing
        Me.QuestionIndent = properties.QuestionItems.Indent
        m_linesVisible = properties.QuestionItems.LongAnswer.LinesVisible

        Dim item As ItemLongAnswer = CType(objDataItem, ItemLongAnswer)
        SetupNewQuestion(item, columnWidth)

        ' SetupNewQuestion must run first, because the answer is laid out in the TextWidth it
        ' computes.
        SetupAnswer(item, properties, Me.TextWidth)

        Me.Height += properties.QuestionItems.ElementSpacing
    End Sub

    Private Sub SetupAnswer(ByVal item As ItemLongAnswer, ByVal properties As AnswerSheetProperties, ByVal columnWidth As Integer)
        item.TextCharacters2.ChangeColor(properties.AnswerSheetLayout.KeyTextColor)
        ' A positive result means a picture was taken from the item. Zero means no image or a
        ' failed clone, and the text then takes the full width.
        If AddAnswerPicture(item.AnswerPictureImage, item.AnswerPictureAlignment) > 0 Then
            AnswerLayoutWithPicture(item, properties, columnWidth)
        Else
            AnswerLayoutWithoutPicture(item, properties, columnWidth)
        End If
    End Sub

    Private Sub AnswerLayoutWithoutPicture(ByVal item As ItemLongAnswer, ByVal properties As AnswerSheetProperties, ByVal columnWidth As Integer)
        ' The line spacing is the long-answer spacing plus the layout-wide spacing.
        Me.RichAnswerLabel = New MyRichLabel(item.TextCharacters2, Me.TextWidth, True, False, properties.AnswerSheetLayout.AnswerLineColor, _
                                             properties.QuestionItems.LongAnswer.LineSpacing + properties.AnswerSheetLayout.LineSpacing, item.ExtraLines)
        Me.Height += Me.RichAnswerLabel.Height
    End Sub

    Private Sub AnswerLayoutWithPicture(ByVal item As ItemLongAnswer, ByVal properties As AnswerSheetProperties, ByVal columnWidth As Integer)

        'this is where we set up a scenario for a picture and answer text
        'hopefully this will alleviate the need to handcode the size of the picture
        If m_answerPicture.Image IsNot Nothing AndAlso m_answerPicture.Image.Width > columnWidth Then
            ' You must scale the image to the width of the column
            m_answerPicture.Image = ImageUtilities.ScaleImageToWidth(m_answerPicture.Image, columnWidth)
        End If

        If m_isAnswerPictureTextAligned Then
            ' A picture beside the text takes width from it: 260 - 100 - 10 leaves 150 for the
            ' answer.
            m_answerTextWidth = CType(columnWidth - m_answerPicture.Image.Width - m_imagePadding, Integer)
        Else
            m_answerTextWidth = CType(columnWidth, Integer)
        End If

        'we alraedy needed the text width in the first place..on the off chance that it had been resized.  now we have it.
        Me.RichAnswerLabel = New MyRichLabel(item.TextCharacters2, m_answerTextWidth, True, False, properties.AnswerSheetLayout.AnswerLineColor, _
                                             properties.QuestionItems.LongAnswer.LineSpacing + properties.AnswerSheetLayout.LineSpacing, item.ExtraLines)

        '12/11/06...need to distinguish between wide and narrow pictures.
        'if the picture is narrow..then the hgeight should be the text height + a padding and the pic height
        'BUT we don't want to add the pic height if the narrow picture is aligned with the text
        If Not m_isAnswerPictureTextAligned Then
            ' A picture above or below the text adds its height to the text's height.
            Me.Height += Me.RichAnswerLabel.Height
            Me.Height += m_answerPicture.Image.Height
        End If

        'text and pic aligned
        'currently, if answer and pic are horizontally aligned then we are only going to look at the longest one.
        'this may not be the best way to go about this...research should give us a consensus on doing this. 7/5/06
        If m_isAnswerPictureTextAligned Then
            ' A picture beside the text shares its rows with the text, so only the taller of the
            ' two counts.
            If Me.RichAnswerLabel.Height > m_answerPicture.Image.Height Then
                Me.Height += Me.RichAnswerLabel.Height
            Else
                Me.Height += m_answerPicture.Image.Height
            End If
        End If
    End Sub

    Private Function AddAnswerPicture(ByVal itemAnswerImage As Image, ByVal alignment As String) As Integer
        'this code adds an answer diagram if it exists
        If Not itemAnswerImage Is Nothing Then
            ' Argument and null-reference errors are swallowed, and the picture is then treated as
            ' absent.
            Try
                m_answerPicture.Image = ImageUtilities.GetClonedImage(itemAnswerImage)
                m_answerPicture.Alignment = alignment
                m_answerPicture.IsShowOnKey = True

                ' Only these two alignments count as beside the text. All other alignments stack
                ' the picture above or below it.
                If alignment = "Left of Text" Or alignment = "Right of Text" Then
                    m_isAnswerPictureTextAligned = True
                End If

                Return m_answerPicture.Image.Height
            Catch ex As ArgumentException
            Catch ex As NullReferenceException

            End Try
        End If
        'otherwise it is nada
        Return 0

    End Function

    Public Overrides Function SetLocation(ByVal column As PageColumn, ByVal newColumnDelegate As DelegateNewAnswerSheetColumn) As PageColumn
        '(2.5 and 3.0)Numbers and answer boxes should exist on the same line.
        '(3.0) If the first answer item is too tall or space does not allow, then they should act like an element and move
        'as a whole.

        Dim firstElementHeight As Integer = Me.RichAnswerLabel.AcquireFirstLineHeight()
        ' The height of the first answer line decides whether the number and the answer move to a
        ' new column together.
        column = SetNumberingLocation(column, newColumnDelegate, firstElementHeight)
        If Not m_answerPicture.Image Is Nothing Then 'must check this way as equality is certainly broken
            column = SetLocationWithAnswerPicture(column, newColumnDelegate)
        Else
            column = SetLocationWithoutAnswerPicture(column, newColumnDelegate)
        End If


        Return column
    End Function

    Private Function SetLocationWithoutAnswerPicture(ByVal column As PageColumn, ByVal newColumnDelegate As DelegateNewAnswerSheetColumn) As PageColumn
        column = RichAnswerLabel.SetLocation(column, newColumnDelegate, Me.KeepTogether, m_linesVisible)
        Return column
    End Function

    Private Function SetLocationWithAnswerPicture(ByVal column As PageColumn, ByVal newColumnDelegate As DelegateNewAnswerSheetColumn) As PageColumn
        If Not m_isAnswerPictureTextAligned Then

            If m_answerPicture.Alignment = "Top Left" Or m_answerPicture.Alignment = "Top Center" Or _
               m_answerPicture.Alignment = "Top Right" Then

                ' The picture moves to a new column when it does not fit, unless the entry is kept
                ' together.
                If Not Me.KeepTogether AndAlso m_answerPicture.Image.Height > column.SpaceRemaining Then
                    column = AnswerSheetItem.GetNewColumn(column, newColumnDelegate)
                End If

                AlignPicture(column, m_answerPicture, Me.TextWidth)
                m_answerPicture.Top = column.CurrentYPosition
                column.CurrentYPosition += m_answerPicture.Image.Height
                column.Particles.Add(m_answerPicture)
                ' Padding separates the picture from the text that follows. For bottom pictures
                ' the padding comes before the picture.
                column.CurrentYPosition += m_imagePadding
                column = RichAnswerLabel.SetLocation(column, newColumnDelegate, Me.KeepTogether, m_linesVisible)

            ElseIf m_answerPicture.Alignment = "Bottom Left" Or m_answerPicture.Alignment = "Bottom Center" Or _
               m_answerPicture.Alignment = "Bottom Right" Then

                'allowing it tohave the correct spacing if it starts _PageAlignment text
                column = RichAnswerLabel.SetLocation(column, newColumnDelegate, Me.KeepTogether, m_linesVisible)
                If Not Me.KeepTogether AndAlso m_answerPicture.Image.Height > column.SpaceRemaining Then column = AnswerSheetItem.GetNewColumn(column, newColumnDelegate)

                column.CurrentYPosition += m_imagePadding

                AlignPicture(column, m_answerPicture, Me.TextWidth)
                m_answerPicture.Top = column.CurrentYPosition
                column.CurrentYPosition += m_answerPicture.Image.Height
                column.Particles.Add(m_answerPicture)

            End If
        Else
            ' A picture beside the text starts on the text's first row, and the text is laid out
            ' in the width that remains beside it.
            If Not Me.KeepTogether AndAlso m_answerPicture.Image.Height > column.SpaceRemaining Then
                column = AnswerSheetItem.GetNewColumn(column, newColumnDelegate)
            End If

            Dim pictureColumn As PageColumn = column
            Dim pictureBottom As Integer = CType(column.CurrentYPosition + m_answerPicture.Image.Height, Integer)
            AlignPicture(column, m_answerPicture, Me.TextWidth)
            m_answerPicture.Top = column.CurrentYPosition
            column.Particles.Add(m_answerPicture)

            Dim textOffset As Integer = 0
            If m_answerPicture.Alignment = "Left of Text" Then textOffset = m_answerPicture.Image.Width + m_imagePadding
            pictureColumn.CurrentXPosition += textOffset
            column = RichAnswerLabel.SetLocation(column, newColumnDelegate, Me.KeepTogether, m_linesVisible)
            pictureColumn.CurrentXPosition -= textOffset

            If column Is pictureColumn AndAlso column.CurrentYPosition < pictureBottom Then
                column.CurrentYPosition = pictureBottom
            End If
        End If

        Return column
    End Function

    Private Function AlignPicture(ByVal column As PageColumn, ByVal picture As Picture, ByVal innerColumnWidth As Integer) As PageColumn
        If Not picture.Image Is Nothing Then
            Select Case picture.Alignment
                Case "Left", "Top Left", "Bottom Left", "Left of Text"
                    picture.Left = column.CurrentXPosition
                Case "Center", "Top Center", "Bottom Center"
                    ' Centers within the given width: X 90, width 260 and a 100-wide image give 90
                    ' + 130 - 50 = 170.
                    picture.Left = column.CurrentXPosition + innerColumnWidth \ 2 - picture.Image.Width \ 2
                Case "Right", "Top Right", "Bottom Right", "Right of Text"
                    ' Right-aligned pictures stop short of the MarksPadding at the column's right
                    ' edge.
                    picture.Left = CType(column.PaddedRight - column.MarksPadding - picture.Image.Width, Integer)
            End Select
        End If

        Return column
    End Function
End Class
End Namespace
