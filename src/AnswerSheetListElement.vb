Namespace ZallaLor.ValraVo

    ''' <summary>
    ''' A numbered answer-sheet entry: a number label in a fixed-width slot, then the answer text in
    ''' the key colour, shown only on the key. With linesVisible, answer lines are drawn under the
    ''' text on every sheet, so students have somewhere to write.
    ''' </summary>
    Public Class AnswerSheetListElement
        Inherits DocElement

        Public Property RichTextLabel() As MyRichLabel
        Private m_numberWidth As Integer
        Private m_indent As Integer = 6
        Private m_linesVisible As Boolean

        Public Sub New(ByVal properties As AnswerSheetProperties, _
                       ByVal number As String, _
                       ByVal textCharacters As RichTextCharacterCollection, _
                       ByVal textWidth As Integer, _
                       ByVal numberingWidth As Integer, _
                       ByVal numberingFont As System.Drawing.Font, _
                       ByVal numberingColor As System.Drawing.Color, _
                       ByVal linesVisible As Boolean)

            ' With an empty number no label is created, but the number slot is still reserved.
            If number <> String.Empty Then
                Me.NumberLabel = New MyLabel(number, numberingFont, numberingColor)
            End If
            m_numberWidth = numberingWidth
            m_linesVisible = linesVisible
            ' The whole text is the answer, so it all takes the key colour.
            textCharacters.ChangeColor(properties.AnswerSheetLayout.KeyTextColor)
            Me.RichTextLabel = New MyRichLabel(textCharacters, textWidth - m_numberWidth - m_indent, True, False, _
                                               properties.AnswerSheetLayout.AnswerLineColor, properties.AnswerSheetLayout.LineSpacing, 0)
            Me.Height = Me.RichTextLabel.Height
            If Me.NumberLabel IsNot Nothing AndAlso Me.NumberLabel.Height > Me.Height Then Me.Height = Me.NumberLabel.Height
        End Sub

        ''' <summary>
        ''' Adds the number and the text lines to the column. X is restored and Y is left below the
        ''' element.
        ''' </summary>
        Public Overrides Function SetLocation(ByVal column As PageColumn) As PageColumn
            Dim xPosition As Integer = column.CurrentXPosition
            Dim bottom As Integer = column.CurrentYPosition + Me.Height

            If Me.NumberLabel IsNot Nothing Then
                ' Centres the number in its slot.
                Me.NumberLabel.Left = column.CurrentXPosition + (m_numberWidth \ 2) - (Me.NumberLabel.Width \ 2)
                Me.NumberLabel.Top = column.CurrentYPosition
                column.Particles.Add(Me.NumberLabel)
            End If
            column.CurrentXPosition += m_numberWidth + m_indent

            column = Me.RichTextLabel.SetLocation(column, StringAlignment.Near, m_linesVisible)

            column.CurrentXPosition = xPosition
            If column.CurrentYPosition < bottom Then column.CurrentYPosition = bottom
            Return column
        End Function

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing AndAlso Me.RichTextLabel IsNot Nothing Then Me.RichTextLabel.Dispose()
            MyBase.Dispose(disposing)
        End Sub

    End Class

End Namespace
