' Builds and places a short-answer question. The constructor sets up the question text through the
' base class. It then lays out the answer text as a rich label with answer lines, optionally
' paired with a cloned answer picture that is shown only on the key. The constructor fixes Height
' from the answer and picture. SetLocation then places the question, the picture and the answer
' into page columns, starting new columns through the delegate. The placement branch is chosen by
' the picture alignment string recorded at construction.
Imports ZallaLor.ValraVo.ControlUtilities

Namespace ZallaLor.ValraVo

    Public Class DocumentShortAnswer
        Inherits DocumentItem

        ''' <summary>
        ''' Taken from the short-answer settings and passed on when the answer label is placed,
        ''' deciding whether its answer lines are drawn.
        ''' </summary>
        Private m_linesVisible As Boolean
        ''' <summary>
        ''' Always exists. Its Image stays Nothing unless AddAnswerPicture succeeds, and SetLocation
        ''' branches on that Image.
        ''' </summary>
        Private m_answerPicture As New Picture
        ''' <summary>
        ''' True only for "Left of Text" or "Right of Text", where the picture sits beside the
        ''' answer and shares its vertical space.
        ''' </summary>
        Private m_isAnswerPictureTextAligned As Boolean
        ''' <summary>
        ''' Width left for answer text: the whole column, or the column minus the picture and
        ''' ImagePadding when the picture is beside the text.
        ''' </summary>
        Private m_answerTextWidth As Integer

        Public Sub New(ByVal objDataItem As TestItem, ByVal properties As DocumentProperties, ByVal columnWidth As Integer, ByVal numberingSpacing As Integer)

            MyType = "Short Answer"
            IsQuestion = True
            Me.NumberingSpacing = numberingSpacing
            MaxWidth = columnWidth
            m_linesVisible = properties.QuestionItems.ShortAnswer.LinesVisible
            QuestionPadding = properties.QuestionItems.QuestionPadding

            Dim item As ItemShortAnswer = DirectCast(objDataItem, ItemShortAnswer)

            ' The question must be set up first, because SetupAnswer is given InnerColumnWidth,
            ' which is read only after this call.
            SetupNewQuestion(item, properties, columnWidth)
            SetupAnswer(item, properties, InnerColumnWidth)

            ' Element spacing is added once after question and answer heights, matching the
            ' spacing SetLocation adds to CurrentYPosition at the end.
            Me.Height += properties.QuestionItems.ElementSpacing

        End Sub

#Region " Short Answer Layout "

        Private Sub SetupAnswer(ByVal item As ItemShortAnswer, _
                                ByVal properties As DocumentProperties, _
                                ByVal columnWidth As Integer)

            ' The answer characters are recoloured to the key text colour before the label is
            ' built from them.
            item.TextCharacters2.ChangeColor(properties.DocumentLayout.KeyTextColor)

            ' A positive picture height chooses the picture layout; a missing image, or a failed
            ' clone, returns 0 and chooses the plain layout.
            If AddAnswerPicture(item.AnswerPictureImage, item.AnswerPictureAlignment) > 0 Then
                AnswerLayoutWithPicture(item, properties, columnWidth)
            Else
                AnswerLayoutWithoutPicture(item, properties, columnWidth)
            End If

        End Sub

        Private Sub AnswerLayoutWithoutPicture(ByVal item As ItemShortAnswer, _
                                               ByVal properties As DocumentProperties, _
                                               ByVal columnWidth As Integer)

            ' The extra lines and the combined spacing (short-answer spacing plus document
            ' spacing) shape the ruled answer area that this label measures.
            Dim lblAnswer As New MyRichLabel(item.TextCharacters2, _
                                             columnWidth, _
                                             True, _
                                             False, _
                                             properties.DocumentLayout.AnswerLineColor, _
                                             properties.QuestionItems.ShortAnswer.LineSpacing + properties.DocumentLayout.LineSpacing, _
                                             item.ExtraLines)

            Me.RichLabels.Add(lblAnswer, "answer")
            ' The height is read back from the collection by key, after the label has measured its
            ' wrapped text.
            Me.Height += Me.RichLabels("answer").Height

        End Sub

        Private Sub AnswerLayoutWithPicture(ByVal item As ItemShortAnswer, _
                                            ByVal properties As DocumentProperties, _
                                            ByVal columnWidth As Integer)

            ' Wide pictures are scaled down to the column width first, so the width subtraction
            ' below works with the final image size.
            If m_answerPicture.Image IsNot Nothing AndAlso m_answerPicture.Image.Width > columnWidth Then
                m_answerPicture.Image = ImageUtilities.ScaleImageToWidth(m_answerPicture.Image, columnWidth)
            End If

            If m_isAnswerPictureTextAligned Then
                ' For example, a 400-wide column with a 150-wide picture leaves 250 minus
                ' ImagePadding for the answer text.
                m_answerTextWidth = columnWidth - m_answerPicture.Image.Width - Me.ImagePadding
            Else
                m_answerTextWidth = columnWidth
            End If

            Dim lblAnswer As New MyRichLabel(item.TextCharacters2, _
                                             m_answerTextWidth, _
                                             True, _
                                             False, _
                                             properties.DocumentLayout.AnswerLineColor, _
                                             properties.QuestionItems.ShortAnswer.LineSpacing + properties.DocumentLayout.LineSpacing, _
                                             item.ExtraLines)

            ' Text placed beside the picture uses the narrower width computed above; all other
            ' alignments use the full column width.
            Me.RichLabels.Add(lblAnswer, "answer")

            ' If the picture is not text aligned, then the vertical space that they take up is not shared.
            If Not m_isAnswerPictureTextAligned Then
                ' Stacked layout: a 60-high answer with a 90-high picture adds 150 to Height.
                Me.Height += Me.RichLabels("answer").Height
                Me.Height += m_answerPicture.Image.Height
            End If

            ' If the picture is text aligned then the vertical space that the overlap is shared.
            If m_isAnswerPictureTextAligned Then
                ' Side-by-side layout: the same 60 and 90 add only 90, the taller of the two.
                If Me.RichLabels("answer").Height > m_answerPicture.Image.Height Then
                    Me.Height += Me.RichLabels("answer").Height
                Else
                    Me.Height += m_answerPicture.Image.Height
                End If
            End If

        End Sub

        ' This is accomplished only by setting up an invisibile picture in this object
        ' This picture is only set to be visible on a key.

        Private Function AddAnswerPicture(ByVal itemAnswerImage As Image, _
                                          ByVal alignment As String) As Integer

            ' A missing image leaves m_answerPicture.Image as Nothing, which later sends
            ' SetLocation down the no-picture path.
            If itemAnswerImage IsNot Nothing Then
                Try
                    m_answerPicture.Image = ImageUtilities.GetClonedImage(itemAnswerImage)
                    m_answerPicture.Alignment = alignment
                    ' IsShowOnKey is what keeps this picture off the student copy.
                    m_answerPicture.IsShowOnKey = True
                    ' Only these two strings mark the picture as beside the text; the "Top …" and
                    ' "Bottom …" strings are handled as stacked in SetLocationWithAnswerPicture.
                    If alignment = "Left of Text" Or alignment = "Right of Text" Then m_isAnswerPictureTextAligned = True
                    ' The returned height is what SetupAnswer tests to choose a layout.
                    Return m_answerPicture.Image.Height
                Catch exA As ArgumentException
                    ' No Image
                Catch exB As NullReferenceException
                End Try
            End If

            ' No image return 0
            Return 0

        End Function

#End Region

#Region " SetLocation "

        Public Overrides Function SetLocation(ByVal column As PageColumn, _
                                              ByVal newColumnDelegate As DelegateNewDocumentColumn, _
                                              ByVal previousColumnDelegate As DelegatePreviousDocumentColumn) As PageColumn

            ' The base call places the question part first and returns the column that the answer
            ' must continue in, which may be a new one.
            column = MyBase.SetLocation(column, newColumnDelegate, previousColumnDelegate)

            If m_answerPicture.Image IsNot Nothing Then
                column = SetLocationWithAnswerPicture(column, newColumnDelegate)
            Else
                column = SetLocationWithoutAnswerPicture(column, newColumnDelegate)
            End If

            ' Element spacing follows the answer, mirroring the ElementSpacing added to Height in
            ' the constructor.
            column.CurrentYPosition += column.ElementSpacing
            Return column

        End Function

        Private Function SetLocationWithoutAnswerPicture(ByVal column As PageColumn, _
                                                         ByVal newColumnDelegate As DelegateNewDocumentColumn) As PageColumn

            ' The trailing False is passed the same way in every answer placement in this class.
            column = RichLabels("answer").SetLocation(column, newColumnDelegate, Me.KeepTogether, m_linesVisible, False)
            Return column

        End Function

        Private Function SetLocationWithAnswerPicture(ByVal column As PageColumn, _
                                                      ByVal newColumnDelegate As DelegateNewDocumentColumn) As PageColumn

            ' If the picture is not text aligned, then the vertical space that it takes up is not shared.
            If Not m_isAnswerPictureTextAligned Then

                ' Picture positioned at the top
                If m_answerPicture.Alignment = "Top Left" Or m_answerPicture.Alignment = "Top Center" Or m_answerPicture.Alignment = "Top Right" Then

                    ' Without KeepTogether, a picture taller than the remaining space moves to a
                    ' new column before it is placed, so it is never split.
                    If Not KeepTogether AndAlso m_answerPicture.Image.Height > column.SpaceRemaining Then
                        column = GetNewColumn(column, newColumnDelegate, False)
                    End If

                    AlignPicture(column, m_answerPicture, Me.InnerColumnWidth)
                    ' The picture's top is taken before CurrentYPosition advances, then
                    ' ImagePadding separates it from the answer below.
                    m_answerPicture.Top = column.CurrentYPosition
                    column.CurrentYPosition += m_answerPicture.Image.Height
                    column.Particles.Add(m_answerPicture)
                    column.CurrentYPosition += Me.ImagePadding
                    column = RichLabels("answer").SetLocation(column, newColumnDelegate, Me.KeepTogether, m_linesVisible, False)

                    ' Picture positioned at the bottom
                ElseIf m_answerPicture.Alignment = "Bottom Left" Or m_answerPicture.Alignment = "Bottom Center" Or m_answerPicture.Alignment = "Bottom Right" Then

                    ' For bottom alignments the answer goes first, and the fit test runs against
                    ' the space left after the answer.
                    column = RichLabels("answer").SetLocation(column, newColumnDelegate, Me.KeepTogether, m_linesVisible, False)

                    If Not KeepTogether AndAlso m_answerPicture.Image.Height > column.SpaceRemaining Then
                        column = GetNewColumn(column, newColumnDelegate, False)
                    End If

                    column.CurrentYPosition += Me.ImagePadding

                    AlignPicture(column, m_answerPicture, Me.InnerColumnWidth)
                    m_answerPicture.Top = column.CurrentYPosition
                    column.CurrentYPosition += m_answerPicture.Image.Height
                    column.Particles.Add(m_answerPicture)

                End If

            Else
                ' Side-by-side placement is delegated to the base helper, given the picture and
                ' the line visibility.
                column = SetLocationBesideAnswerPicture(column, newColumnDelegate, m_answerPicture, m_linesVisible, False)
            End If

            Return column

        End Function

#End Region

    End Class

End Namespace
