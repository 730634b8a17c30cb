Namespace ZallaLor.ValraVo

    ''' <summary>
    ''' A numbered answer blank for matching and ordering entries: the number, then a short answer
    ''' line with the answer above it in the key colour, shown only on the key. The line has the same
    ''' length whatever the answer, so it gives nothing away.
    ''' </summary>
    Public Class AnswerSheetMatchElement
        Inherits DocElement

        Private m_answerLine As New MyLine
        Private m_numberWidth As Integer
        Private m_answerWidth As Integer
        Private m_indent As Integer = 6

        Public Sub New(ByVal properties As AnswerSheetProperties, _
                       ByVal number As String, _
                       ByVal answer As String, _
                       ByVal numberingWidth As Integer, _
                       ByVal numberingFont As System.Drawing.Font, _
                       ByVal numberingColor As System.Drawing.Color)

            Me.NumberLabel = New MyLabel(number, numberingFont, numberingColor)
            m_numberWidth = numberingWidth
            m_answerWidth = StringUtilities.GetNonBufferedStringWidth("MMMM", numberingFont)
            m_answerLine.Color = properties.AnswerSheetLayout.AnswerLineColor

            Dim answerLabel As New MyLabel(answer, numberingFont, properties.AnswerSheetLayout.KeyTextColor)
            answerLabel.IsShowOnKey = True
            Me.Labels.Add(answerLabel, "answer")

            ' The text row, then 2 for the line below it.
            Me.Height = Math.Max(Me.NumberLabel.Height, answerLabel.Height) + 2
        End Sub

        ''' <summary>
        ''' Adds the number, the answer and its line to the column. X and Y are left unchanged; the
        ''' caller moves down by Height.
        ''' </summary>
        Public Overrides Function SetLocation(ByVal column As PageColumn) As PageColumn
            Dim x As Integer = column.CurrentXPosition
            Dim y As Integer = column.CurrentYPosition

            Me.NumberLabel.Left = x + (m_numberWidth \ 2) - (Me.NumberLabel.Width \ 2)
            Me.NumberLabel.Top = y
            column.Particles.Add(Me.NumberLabel)
            x += m_numberWidth + m_indent

            ' The answer is centred over the line.
            Dim answerLabel As MyLabel = Me.Labels("answer")
            answerLabel.Left = x + (m_answerWidth \ 2) - (answerLabel.Width \ 2)
            answerLabel.Top = y
            column.Particles.Add(answerLabel)

            m_answerLine.SetLocation(x, x + m_answerWidth, y + Me.Height - 1, y + Me.Height - 1)
            column.Particles.Add(m_answerLine)

            Return column
        End Function

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing AndAlso m_answerLine IsNot Nothing Then m_answerLine.Dispose()
            MyBase.Dispose(disposing)
        End Sub

    End Class

End Namespace
