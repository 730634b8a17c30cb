' Draws a horizontal divider line across a page column, with a gap of 2 above and below the line.
Imports System.Drawing

Namespace ZallaLor.ValraVo
Public Class DocumentDivider
    Inherits DocumentItem

    Private m_line As New MyLine

#Region " New "
    Public Sub New(ByVal properties As DocumentProperties)

        'Skips the background necessary to change the spacing
        MyType = "Divider"
        IsNonTextItem = True
        ' Height is 2 + line width + 2, the same amounts SetLocation advances the cursor by; e.g.
        ' a line width of 3 gives 7.
        Height += 2
        m_line.Width = properties.DesignItems.Divider.LineWidth
        m_line.Color = properties.DesignItems.Divider.Color
        Height += m_line.Width
        Height += 2

    End Sub
#End Region

#Region " Set Location "
    Public Overrides Function SetLocation(ByVal column As PageColumn, ByVal newColumnDelegate As DelegateNewDocumentColumn, ByVal previousColumnDelegate As DelegatePreviousDocumentColumn) As PageColumn

        ' A divider that won't fit moves to a new column; the line then runs from PaddedLeft to
        ' PaddedRight just below the top gap.
        If Height > column.SpaceRemaining Then column = GetNewColumn(column, newColumnDelegate, False)

        column.CurrentXPosition = column.PaddedLeft
        column.CurrentYPosition += 2

        m_line.X1 = column.PaddedLeft
        m_line.X2 = column.PaddedRight
        m_line.Y1 = column.CurrentYPosition
        m_line.Y2 = column.CurrentYPosition
        column.Particles.Add(m_line)

        column.CurrentYPosition += m_line.Width
        column.CurrentYPosition += 2

        Return column

    End Function
#End Region

End Class
End Namespace
