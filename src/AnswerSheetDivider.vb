' Draws a horizontal rule of a set length at the column's left padding. The height it reserves is
' 2 + line width + 2. SetLocation advances the column by the same 2, width and 2, so the reserved
' space and the used space agree.
Namespace ZallaLor.ValraVo
Public Class AnswerSheetDivider
    Inherits AnswerSheetItem

    Private Line As New MyLine
    Private Length As Integer

    Public Sub New(ByVal properties As AnswerSheetProperties, ByVal length As Integer)
        Me.MyType = "Divider"
        Me.Length = length

        Me.Height += 2
        Me.Line.Width = properties.DesignItems.Divider.LineWidth
        Me.Line.Color = properties.DesignItems.Divider.Color
        Me.Height += Me.Line.Width
        Me.Height += 2 'padding after
    End Sub

    Public Overrides Function SetLocation(ByVal column As PageColumn, ByVal newColumnDelegate As DelegateNewAnswerSheetColumn) As PageColumn

        ' Resets to the padded left edge, so the rule ignores any indent left in CurrentXPosition
        ' by an earlier question.
        column.CurrentXPosition = column.PaddedLeft

        column.CurrentYPosition += 2
        Line.X1 = column.CurrentXPosition
        Line.X2 = column.CurrentXPosition + Me.Length
        Line.Y1 = column.CurrentYPosition
        Line.Y2 = column.CurrentYPosition

        column.Particles.Add(Line)
        column.CurrentYPosition += Line.Width
        column.CurrentYPosition += 2

        Return column
    End Function
End Class
End Namespace
