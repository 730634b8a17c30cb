' One row of a matching question. It draws a number, a match label with an underline, a left text
' column, an index label, and a right column with an optional cloned picture. The match label and
' underline occupy a small match slot; the match label is drawn in the key colour and is marked to
' show only on the key. The constructor sizes the columns from a percentage and sets Height to the
' tallest of the left text, the right text and the picture. SetLocation places the parts left to
' right from a shared top.
Imports ZallaLor.ValraVo.ControlUtilities

Namespace ZallaLor.ValraVo

    Public Class MatchElement
        Inherits DocElement

        ''' <summary>
        ''' The underline drawn beneath the match slot; its coordinates are set on every placement.
        ''' </summary>
        Private MatchLine As New MyLine
        Private m_numberWidth As Integer
        Private m_matchWidth As Integer
        Private m_leftColumnWidth As Integer
        Private m_indexWidth As Integer
        ''' <summary>
        ''' Fixed gaps in pixels: m_indent separates the slots, and m_imagePadding separates the
        ''' picture from the right text.
        ''' </summary>
        Private m_indent As Integer = 6
        Private m_imagePadding As Integer = 5

        Public Sub New(ByVal properties As DocumentProperties, _
                       ByVal number As String, _
                       ByVal match As String, _
                       ByVal leftColumnCharacters As RichTextCharacterCollection, _
                       ByVal index As String, _
                       ByVal rightColumnCharacters As RichTextCharacterCollection, _
                       ByVal elementWidth As Integer, _
                       ByVal image As Image, _
                       ByVal numberingFont As System.Drawing.Font, _
                       ByVal numberingColor As System.Drawing.Color)

            ' The image is cloned, so the element's Picture holds its own copy for later scaling
            ' and disposal.
            If image IsNot Nothing Then Me.Picture.Image = ImageUtilities.GetClonedImage(image)

            leftColumnCharacters.ProcessHiddenText(properties.DocumentLayout.KeyTextColor)
            rightColumnCharacters.ProcessHiddenText(properties.DocumentLayout.KeyTextColor)

            Me.NumberLabel = New MyLabel(number, numberingFont, numberingColor)
            m_numberWidth = StringUtilities.GetNonBufferedStringWidth("10.", Me.NumberLabel.MyFont)
            m_indexWidth = m_numberWidth
            ' The index and match slots reuse the width of "10.", so all three narrow slots are
            ' the same size.
            m_matchWidth = m_numberWidth
            ' ColumnWidth is a percentage of the element width, e.g. 500 × 50 / 100 = 250 for the
            ' left part.
            m_leftColumnWidth = CInt(elementWidth * (properties.QuestionItems.Matching.ColumnWidth / 100))

            Dim rightColumnWidth As Integer = elementWidth - m_leftColumnWidth - m_indent
            ' The left text loses the number slot, the match slot and two indents: with slots of
            ' 20, 250 − 20 − 6 − 20 − 6 = 198.
            Dim leftColumnWidth As Integer = m_leftColumnWidth - m_numberWidth - m_indent - m_matchWidth - m_indent
            Dim rightLocation As Integer
            Dim pictureHeight As Integer
            MatchLine.Color = properties.DocumentLayout.AnswerLineColor

            ' Match label
            Dim lblFormat As MyLabel = Nothing
            lblFormat = New MyLabel(match, numberingFont, properties.DocumentLayout.KeyTextColor)
            ' The match label uses the key text colour and IsShowOnKey, so the answer letter
            ' appears only on the key.
            lblFormat.IsShowOnKey = True
            Me.Labels.Add(lblFormat, "match")

            ' Item column
            Dim lblRichLeft As MyRichLabel = Nothing
            lblRichLeft = New MyRichLabel(leftColumnCharacters, leftColumnWidth, False, False, properties.DocumentLayout.LineSpacing)
            Me.RichLabels.Add(lblRichLeft, "leftcolumn")

            ' Index prompt label
            Dim lblIndex As New MyLabel(index, numberingFont, numberingColor)
            Me.Labels.Add(lblIndex, "index")


            If Me.Picture.Image IsNot Nothing Then

                ' Resize the image if it is too big
                If Me.Picture.Image.Width > rightColumnWidth - m_indexWidth - m_imagePadding Then
                    ' Wide images are scaled to fit the right column after the index slot and
                    ' padding are removed.
                    Me.Picture.Image = ImageUtilities.ScaleImageToWidth(Me.Picture.Image, rightColumnWidth - m_indexWidth - m_imagePadding)
                End If

                ' The right text gets what the index, picture and padding leave: 244 − 20 − 100 −
                ' 5 = 119 for a 100-wide picture.
                rightLocation = rightColumnWidth - m_indexWidth - Me.Picture.Image.Width - m_imagePadding
                pictureHeight = Me.Picture.Image.Height

            Else
                ' No image
                rightLocation = rightColumnWidth - m_indexWidth

            End If

            Dim lblRichRight = New MyRichLabel(rightColumnCharacters, rightLocation, False, False, properties.DocumentLayout.LineSpacing)
            Me.RichLabels.Add(lblRichRight, "rightcolumn")

            ' Height is the largest of the left text, the right text and the picture, since all
            ' start at the same top.
            Dim largest As Integer
            If Me.RichLabels("leftcolumn").Height > Me.RichLabels("rightcolumn").Height Then
                largest = Me.RichLabels("leftcolumn").Height
            Else
                largest = Me.RichLabels("rightcolumn").Height
            End If

            ' Is the picture larger then the text?
            If pictureHeight > largest Then
                Me.Height = pictureHeight
            Else
                Me.Height = largest
            End If

        End Sub

#Region " SetLocation "

        Public Overrides Function SetLocation(ByVal column As PageColumn) As PageColumn
            Dim leftYPosition As Integer
            Dim rightYPosition As Integer
            Dim pictureBottomPosition As Integer
            Dim xPosition As Integer = column.CurrentXPosition
            Dim yPosition As Integer = column.CurrentYPosition

            ' Position number
            Me.NumberLabel.Left = column.CurrentXPosition + (m_numberWidth \ 2) - (Me.NumberLabel.Width \ 2)
            ' The number is centred in its slot the same way as the match and index labels.
            Me.NumberLabel.Top = column.CurrentYPosition
            column.Particles.Add(Me.NumberLabel)
            column.CurrentXPosition += m_numberWidth + m_indent

            ' Position match and line
            Me.Labels("match").Left = column.CurrentXPosition + (m_matchWidth \ 2) - (Me.Labels("match").Width \ 2) - 2
            ' The match label is shifted a further 2 pixels left of its centred position.
            Me.Labels("match").Top = column.CurrentYPosition
            column.Particles.Add(Me.Labels("match"))

            ' Line
            MatchLine.X1 = column.CurrentXPosition
            MatchLine.X2 = column.CurrentXPosition + m_matchWidth
            ' The line runs the full match-slot width at the bottom edge of the match label.
            MatchLine.Y1 = column.CurrentYPosition + Me.Labels("match").Height
            MatchLine.Y2 = column.CurrentYPosition + Me.Labels("match").Height
            column.Particles.Add(MatchLine)

            ' The left text starts after the match slot and one indent.
            column.CurrentXPosition += m_matchWidth + m_indent

            ' Position the left rich text label
            Me.RichLabels("leftcolumn").SetLocation(column, 0)
            ' The left text's end is saved before y is reset, so the right side can be placed from
            ' the row's top.
            leftYPosition = column.CurrentYPosition
            column.CurrentYPosition = yPosition
            column.CurrentXPosition = xPosition

            ' Position the broken out index label
            column.CurrentXPosition += m_leftColumnWidth
            ' The index label is centred in the slot that starts at the left-column boundary.
            Me.Labels("index").Left = column.CurrentXPosition + (m_indexWidth \ 2) - (Me.Labels("index").Width \ 2)
            Me.Labels("index").Top = column.CurrentYPosition
            column.Particles.Add(Me.Labels("index"))

            column.CurrentXPosition += m_indexWidth
            column.CurrentXPosition += m_indent

            ' Position image
            If Me.Picture.Image IsNot Nothing Then
                ' The top is saved so that the right text starts level with the picture's top, not
                ' below it.
                pictureBottomPosition = column.CurrentYPosition
                Me.Picture.Left = column.CurrentXPosition
                Me.Picture.Top = column.CurrentYPosition
                column.Particles.Add(Me.Picture)

                ' The right text moves right by the picture width plus padding, matching the width
                ' reserved in the constructor.
                column.CurrentXPosition += Me.Picture.Image.Width + m_imagePadding
                column.CurrentYPosition = pictureBottomPosition

                ' Position the right rich text label
                Me.RichLabels("rightcolumn").SetLocation(column, 0)

                ' The right side ends at the lower of picture and text: a 90-high picture beside
                ' 40 of text ends at top + 90.
                If Me.Picture.Image.Height > Me.RichLabels("rightcolumn").Height Then
                    rightYPosition = yPosition + Me.Picture.Image.Height
                Else
                    rightYPosition = column.CurrentYPosition
                End If

            Else
                ' Position the right rich text label
                Me.RichLabels("rightcolumn").SetLocation(column, 0)
                rightYPosition = column.CurrentYPosition
            End If

            column.CurrentXPosition = xPosition
            ' The cursor ends below the lower of the left and right sides, and x returns to the
            ' row's start for the next element.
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
