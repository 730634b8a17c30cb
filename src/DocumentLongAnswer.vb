' Lays out a long-answer question. The constructor measures the question, a ruled answer area and
' an optional answer picture, adding each to Height, and SetLocation later places them in page
' columns. AddAnswerPicture decides once whether a picture exists, filling m_answerPicture and the
' text-aligned flag. The measuring and placing methods then both branch on that shared state. A
' picture beside the text makes the item as tall as the taller of the two, while a picture above
' or below adds its height to the text's.
Imports ZallaLor.ValraVo

Namespace ZallaLor.ValraVo
Public Class DocumentLongAnswer
    Inherits DocumentItem


#Region "Variables"
    ''' <summary>
    ''' Read from the long-answer settings and passed to the answer label on every placement path.
    ''' </summary>
    Private m_linesVisible As Boolean
    Private m_answerPicture As New Picture
    ''' <summary>
    ''' Set to True only for "Left of Text" or "Right of Text"; other alignments take the stacked
    ''' above-or-below path.
    ''' </summary>
    Private m_isAnswerPictureTextAligned As Boolean
    ''' <summary>
    ''' Width left for the answer lines, which is narrower than the column when the picture sits
    ''' beside them.
    ''' </summary>
    Private m_answerTextWidth As Integer
#End Region

#Region "Constructor(s)"

    Public Sub New(ByVal objDataItem As TestItem, ByVal properties As DocumentProperties, ByVal columnWidth As Integer, ByVal itemNumberingSpacing As Integer)


        MyType = "Long Answer"
        IsQuestion = True
        NumberingSpacing = itemNumberingSpacing
        QuestionPadding = properties.QuestionItems.QuestionPadding
        MaxWidth = columnWidth

        m_linesVisible = properties.QuestionItems.LongAnswer.LinesVisible

        'Setup item
        Dim item As ItemLongAnswer = DirectCast(objDataItem, ItemLongAnswer)
        SetupNewQuestion(item, properties, columnWidth)
        ' The answer is laid out at InnerColumnWidth, not at the columnWidth passed into the
        ' constructor.
        SetupAnswer(item, properties, Me.InnerColumnWidth)


        'Plus padding after item (but not picture!)
        Height += properties.QuestionItems.ElementSpacing

    End Sub
#End Region

#Region "Properties"
#End Region

#Region "Methods"
    Private Sub SetupAnswer(ByVal item As ItemLongAnswer, ByVal properties As DocumentProperties, ByVal columnWidth As Integer)

        ' Recolours the answer text with the key text colour before it is measured into a label.
        item.TextCharacters2.ChangeColor(properties.DocumentLayout.KeyTextColor)

        ' AddAnswerPicture returns the picture height, so a missing, unloadable or zero-height
        ' picture takes the text-only layout.
        If AddAnswerPicture(item.AnswerPictureImage, item.AnswerPictureAlignment) > 0 Then
            AnswerLayoutWithPicture(item, properties, columnWidth)
        Else
            AnswerLayoutWithoutPicture(item, properties, columnWidth)
        End If
    End Sub
    Private Sub AnswerLayoutWithoutPicture(ByVal item As ItemLongAnswer, ByVal properties As DocumentProperties, ByVal columnWidth As Integer)

        ' The label gets AnswerLineColor, a line spacing that sums the long-answer and document
        ' spacings, and item.ExtraLines.
        Dim myAnswer As MyRichLabel = New MyRichLabel(item.TextCharacters2, columnWidth, True, False, properties.DocumentLayout.AnswerLineColor, properties.QuestionItems.LongAnswer.LineSpacing + properties.DocumentLayout.LineSpacing, item.ExtraLines)
        RichLabels.Add(myAnswer, "answer")
        Height += RichLabels("answer").Height

    End Sub
    Private Sub AnswerLayoutWithPicture(ByVal item As ItemLongAnswer, ByVal properties As DocumentProperties, ByVal columnWidth As Integer)

        'If the image has already been stored with constrained dimensions, skip next if statement
        If m_answerPicture.Image IsNot Nothing Then
            ' A wider picture is scaled to the column width, so a 600-wide picture in a 400-wide
            ' column becomes 400 wide; narrower pictures keep their size.
            If m_answerPicture.Image.Width > columnWidth Then m_answerPicture.Image = ImageUtilities.ScaleImageToWidth(m_answerPicture.Image, columnWidth)
        End If

        If m_isAnswerPictureTextAligned Then
            ' Beside the picture, the text gets what remains: a 400 column with a 120-wide picture
            ' leaves 280 minus ImagePadding.
            m_answerTextWidth = columnWidth - m_answerPicture.Image.Width - ImagePadding
        Else
            m_answerTextWidth = columnWidth
        End If

        Dim myAnswer As MyRichLabel = New MyRichLabel(item.TextCharacters2, m_answerTextWidth, True, False, properties.DocumentLayout.AnswerLineColor, properties.QuestionItems.LongAnswer.LineSpacing + properties.DocumentLayout.LineSpacing, item.ExtraLines)
        RichLabels.Add(myAnswer, "answer")

        ' For a stacked picture, the label and picture heights both add, so a label of 150 and a
        ' picture of 200 add 350.
        If Not m_isAnswerPictureTextAligned Then
            Height += RichLabels("answer").Height
            Height += m_answerPicture.Image.Height
        End If

        If m_isAnswerPictureTextAligned Then
            ' Side by side, only the taller one counts, so a label of 150 beside a 200-high
            ' picture adds 200.
            If RichLabels("answer").Height > m_answerPicture.Image.Height Then
                Height += RichLabels("answer").Height
            Else
                Height += m_answerPicture.Image.Height
            End If
        End If

    End Sub
    Private Function AddAnswerPicture(ByVal itemAnswerImage As System.Drawing.Image, ByVal alignment As String) As Integer

        If itemAnswerImage IsNot Nothing Then
            Try
                ' Stores the result of GetClonedImage; AnswerLayoutWithPicture may later replace
                ' it with a scaled image.
                m_answerPicture.Image = ImageUtilities.GetClonedImage(itemAnswerImage)

                m_answerPicture.Alignment = alignment
                m_answerPicture.IsShowOnKey = True

                If alignment = "Left of Text" Or alignment = "Right of Text" Then m_isAnswerPictureTextAligned = True

                Return m_answerPicture.Image.Height

            Catch ex As ArgumentException
            Catch ex As NullReferenceException
            End Try
        End If

        ' Reached with no image, or after a caught ArgumentException or NullReferenceException;
        ' zero tells SetupAnswer to lay out text only.
        Return 0

    End Function
    Public Overrides Function SetLocation(ByVal column As PageColumn, ByVal newColumnDelegate As DelegateNewDocumentColumn, ByVal previousColumnDelegate As DelegatePreviousDocumentColumn) As PageColumn

        ' The answer is placed in whatever column the base placement returns.
        column = MyBase.SetLocation(column, newColumnDelegate, previousColumnDelegate)


        ' Branches on the stored image rather than on the height test used during setup.
        If m_answerPicture.Image IsNot Nothing Then
            column = SetLocationWithAnswerPicture(column, newColumnDelegate)
        Else
            column = SetLocationWithoutAnswerPicture(column, newColumnDelegate)
        End If

        ' Column element spacing follows the answer on every path.
        column.CurrentYPosition += column.ElementSpacing

        Return column

    End Function
    Private Function SetLocationWithoutAnswerPicture(ByVal column As PageColumn, ByVal newColumnDelegate As DelegateNewDocumentColumn) As PageColumn

        ' KeepTogether and m_linesVisible are passed straight to the label's own placement.
        column = RichLabels("answer").SetLocation(column, newColumnDelegate, KeepTogether, m_linesVisible, True)

        Return column

    End Function
    Private Function SetLocationWithAnswerPicture(ByVal column As PageColumn, ByVal newColumnDelegate As DelegateNewDocumentColumn) As PageColumn
        If Not m_isAnswerPictureTextAligned Then

            ' For top alignments, the picture goes first and moves to a new column if it doesn't
            ' fit, unless the item is kept together. ImagePadding and then the answer lines
            ' follow.
            If m_answerPicture.Alignment = "Top Left" Or m_answerPicture.Alignment = "Top Center" Or m_answerPicture.Alignment = "Top Right" Then

                If Not KeepTogether AndAlso m_answerPicture.Image.Height > column.SpaceRemaining Then
                    column = GetNewColumn(column, newColumnDelegate, False)
                End If

                AlignPicture(column, m_answerPicture, Me.InnerColumnWidth)

                m_answerPicture.Top = column.CurrentYPosition

                column.CurrentYPosition += m_answerPicture.Image.Height
                column.Particles.Add(m_answerPicture)

                column.CurrentYPosition += ImagePadding
                column = RichLabels("answer").SetLocation(column, newColumnDelegate, KeepTogether, m_linesVisible, True)

            ElseIf m_answerPicture.Alignment = "Bottom Left" Or m_answerPicture.Alignment = "Bottom Center" Or m_answerPicture.Alignment = "Bottom Right" Then

                ' Bottom alignments reverse the order: answer lines first, then a fit check for
                ' the picture, ImagePadding, and the picture itself.
                column = RichLabels("answer").SetLocation(column, newColumnDelegate, KeepTogether, m_linesVisible, True)

                If Not KeepTogether AndAlso m_answerPicture.Image.Height > column.SpaceRemaining Then
                    column = GetNewColumn(column, newColumnDelegate, False)
                End If

                column.CurrentYPosition += ImagePadding

                AlignPicture(column, m_answerPicture, Me.InnerColumnWidth)

                m_answerPicture.Top = column.CurrentYPosition

                column.CurrentYPosition += m_answerPicture.Image.Height
                column.Particles.Add(m_answerPicture)
            End If

        Else
            ' A picture beside the text is placed by the base helper, with the lines-visible
            ' setting passed on.
            column = SetLocationBesideAnswerPicture(column, newColumnDelegate, m_answerPicture, m_linesVisible, True)
        End If

        Return column
    End Function
#End Region



End Class
End Namespace
