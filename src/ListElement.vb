' One numbered line of a list question. The constructor reserves a fixed number gutter, then wraps
' the text with answer lines into the width that remains. SetLocation draws the centred number,
' places the text beside it, and then restores the column's x so the next element starts at the
' same left edge.
Imports ZallaLor.ValraVo.ControlUtilities

Namespace ZallaLor.ValraVo

    Public Class ListElement
        Inherits DocElement

#Region " Properties and Constructor "

        Public Property RichTextLabel() As MyRichLabel
        Private m_answerLine As New MyLine
        Private m_numberWidth As Integer
        ''' <summary>
        ''' Fixed gap in pixels between the number gutter and the text.
        ''' </summary>
        Private m_indent As Integer = 6
        Private m_linesVisible As Boolean

        Public Sub New(ByVal properties As DocumentProperties, _
                       ByVal number As String, _
                       ByVal textCharacters As RichTextCharacterCollection, _
                       ByVal width As Integer, _
                       ByVal numberingFont As System.Drawing.Font, _
                       ByVal numberingColor As System.Drawing.Color)

            If number <> String.Empty Then
                ' An empty number string leaves NumberLabel as Nothing, so no number is drawn but
                ' the gutter is still reserved.
                Me.NumberLabel = New MyLabel(number, numberingFont, numberingColor)
            End If
            ' The gutter is the width of "10." in the numbering font, so every row's text starts
            ' at the same x whatever its number.
            m_numberWidth = StringUtilities.GetNonBufferedStringWidth("10.", numberingFont)
            m_linesVisible = properties.QuestionItems.List.LinesVisible
            ' For example, a 300-wide element with a 20-wide gutter leaves 300 − (20 + 6) = 274
            ' for the text.
            width -= (m_numberWidth + m_indent)
            m_answerLine.Color = properties.DocumentLayout.AnswerLineColor
            Me.RichTextLabel = New MyRichLabel(textCharacters, width, True, False, properties.DocumentLayout.AnswerLineColor, 0, 0)
            Me.Height += Me.RichTextLabel.Height

        End Sub

#End Region

#Region " SetLocation "

        Public Overrides Function SetLocation(ByVal column As PageColumn) As PageColumn

            Dim xPosition As Integer = column.CurrentXPosition

            ' Position number
            If Me.NumberLabel IsNot Nothing Then
                ' Centres the number in the gutter: with x 0, a gutter of 20 and a label 8 wide,
                ' Left = 0 + 10 − 4 = 6.
                Me.NumberLabel.Left = column.CurrentXPosition + (m_numberWidth \ 2) - (Me.NumberLabel.Width \ 2)
                Me.NumberLabel.Top = column.CurrentYPosition
                column.Particles.Add(Me.NumberLabel)
            End If
            column.CurrentXPosition += m_numberWidth + m_indent

            ' The text label advances CurrentYPosition, which is left where the text ends.
            column = Me.RichTextLabel.SetLocation(column, 0, m_linesVisible)

            ' Only x is restored; y stays below the text for the next element.
            column.CurrentXPosition = xPosition

            Return column

        End Function

#End Region

    End Class

End Namespace
