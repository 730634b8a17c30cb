' One row of a list-prompt question: a number, a left column and a right column. The configured
' prompt order decides which side gets the prompt text and which gets the answer, and answer lines
' go only on the answer side. The constructor splits the element width by a percentage and sets
' Height to the taller column. SetLocation places both columns from the same top, then leaves the
' cursor below whichever column ended lower.
Namespace ZallaLor.ValraVo

    Public Class ListPromptElement
        Inherits DocElement

#Region " Constuctor "

        Private m_numberWidth As Integer
        Private m_leftColumnWidth As Integer
        Private m_indent As Integer = 6
        Private m_leftLinesVisible As Boolean
        ''' <summary>
        ''' At most one of the two line flags is set, and only when list-prompt lines are enabled.
        ''' </summary>
        Private m_rightLinesVisible As Boolean

        Public Sub New(ByVal properties As DocumentProperties, _
                       ByVal number As String, _
                       ByVal leftColumnCharacters As RichTextCharacterCollection, _
                       ByVal rightColumnCharacters As RichTextCharacterCollection, _
                       ByVal elementWidth As Integer, _
                       ByVal numberingFont As System.Drawing.Font, _
                       ByVal numberingColor As System.Drawing.Color)

            leftColumnCharacters.ProcessHiddenText(properties.DocumentLayout.KeyTextColor)
            ' Hidden text in both columns is processed before the labels measure it.
            rightColumnCharacters.ProcessHiddenText(properties.DocumentLayout.KeyTextColor)

            Dim textCharactersFirst As RichTextCharacterCollection = Nothing
            Dim textCharactersSecond As RichTextCharacterCollection = Nothing
            Dim firstIsAnswer As Boolean
            Dim secondIsAnswer As Boolean

            ' With PromptFirst, the left characters fill the first, non-answer column and the
            ' right characters fill the answer column; the other order swaps them.
            If properties.QuestionItems.ListPrompts.PromptOrder = Enumerations.PromptOrderEnumeration.PromptFirst Then
                textCharactersFirst = leftColumnCharacters
                textCharactersSecond = rightColumnCharacters
                If properties.QuestionItems.ListPrompts.LinesVisible Then m_rightLinesVisible = True
                firstIsAnswer = False
                secondIsAnswer = True
            Else
                textCharactersFirst = rightColumnCharacters
                textCharactersSecond = leftColumnCharacters
                ' Lines follow the answer, so they go on whichever column holds the answer text.
                If properties.QuestionItems.ListPrompts.LinesVisible Then m_leftLinesVisible = True
                firstIsAnswer = True
                secondIsAnswer = False
            End If

            Me.NumberLabel = New MyLabel(number, numberingFont, numberingColor)
            ' The gutter is the width of "10." in the number label's font, the same for every row.
            m_numberWidth = StringUtilities.GetNonBufferedStringWidth("10.", Me.NumberLabel.MyFont)

            ' ColumnWidth is a percentage: for example, 500 × 40 / 100 gives a 200-wide left
            ' column and a 300-wide right column.
            m_leftColumnWidth = CInt(elementWidth * (properties.QuestionItems.ListPrompts.ColumnWidth / 100))
            Dim rightColumnWidth As Integer = elementWidth - m_leftColumnWidth
            Dim rightLocation As Integer

            ' The left label loses the gutter and two indents: 200 − 20 − 6 − 6 = 168 in that
            ' example.
            Dim leftColumnWidth As Integer = m_leftColumnWidth - m_numberWidth - m_indent - m_indent
            Dim lblRichFirst As MyRichLabel = Nothing

            lblRichFirst = New MyRichLabel(textCharactersFirst, _
                                           leftColumnWidth, _
                                           firstIsAnswer, _
                                           False, _
                                           0)

            Me.RichLabels.Add(lblRichFirst, "leftcolumn")
            ' The right label is 6 narrower than its column, e.g. 294.
            rightLocation = rightColumnWidth - m_indent
            Dim lblRichSecond = New MyRichLabel(textCharactersSecond, _
                                                rightLocation, _
                                                secondIsAnswer, _
                                                False, _
                                                properties.DocumentLayout.AnswerLineColor, _
                                                0, _
                                                0)

            Me.RichLabels.Add(lblRichSecond, "rightcolumn")
            Dim largest As Integer
            If Me.RichLabels("leftcolumn").Height > Me.RichLabels("rightcolumn").Height Then
                largest = Me.RichLabels("leftcolumn").Height
            Else
                largest = Me.RichLabels("rightcolumn").Height
            End If

            ' Height is the taller of the two labels, since both are laid out from the same top.
            Me.Height = largest

        End Sub

#End Region

#Region " SetLocation "

        Public Overrides Function SetLocation(ByVal column As PageColumn) As PageColumn
            Dim leftYPosition As Integer
            Dim rightYPosition As Integer
            Dim xPosition As Integer = column.CurrentXPosition
            Dim yPosition As Integer = column.CurrentYPosition

            ' Position number
            Me.NumberLabel.Left = column.CurrentXPosition + (m_numberWidth \ 2) - (Me.NumberLabel.Width \ 2)
            ' The number shares the row's top with both columns.
            Me.NumberLabel.Top = column.CurrentYPosition
            column.Particles.Add(Me.NumberLabel)
            column.CurrentXPosition += m_numberWidth + m_indent
            ' The left label's first SetLocation argument is 0 here, as it is for the right label.
            Me.RichLabels("leftcolumn").SetLocation(column, 0, m_leftLinesVisible)
            leftYPosition = column.CurrentYPosition
            ' y is reset after the left label so that the right label starts at the row's top, not
            ' below the left text.
            column.CurrentYPosition = yPosition
            column.CurrentXPosition = xPosition

            ' Position the right rich text label
            column.CurrentXPosition += m_leftColumnWidth
            column.CurrentXPosition += m_indent
            Me.RichLabels("rightcolumn").SetLocation(column, 0, m_rightLinesVisible)

            rightYPosition = column.CurrentYPosition

            column.CurrentXPosition = xPosition
            ' The cursor ends at the lower of the two column bottoms, so the next row never
            ' overlaps the taller column.
            If leftYPosition > rightYPosition Then
                column.CurrentYPosition = leftYPosition
            Else
                column.CurrentYPosition = rightYPosition
            End If

            Return column
        End Function

#End Region

    End Class

End Namespace
