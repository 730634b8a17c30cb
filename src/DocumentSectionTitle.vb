' Lays out a section title: a text label with optional top and bottom border lines. The
' constructor adds the label height to Height, plus each border's line width and a fixed gap (4
' above, 6 below). SetLocation checks the fit, then places the top border, the text and the bottom
' border in that order, adding the same gaps.
Imports ZallaLor.ValraVo

Namespace ZallaLor.ValraVo
Public Class DocumentSectionTitle
    Inherits DocumentItem

#Region "Variables"
    Private m_borderTop As MyLine
    Private m_borderBottom As MyLine
    ''' <summary>
    ''' The section title's text alignment as an integer, handed to the label's SetLocation.
    ''' </summary>
    Private m_alignment As Integer
#End Region

#Region "Constructor(s)"

    Public Sub New(ByVal objDataItem As TestItem, ByVal properties As DocumentProperties, ByVal columnWidth As Integer)

        MyType = "Section Title"

        'Add item type
        Dim item As ItemSectionTitle = DirectCast(objDataItem, ItemSectionTitle)
        m_alignment = CInt(properties.DesignItems.SectionTitle.TextAlignment)

        item.TextCharacters1.ProcessHiddenText(properties.DocumentLayout.KeyTextColor)
        Dim myText As MyRichLabel = New MyRichLabel(item.TextCharacters1, columnWidth, False, False, properties.DocumentLayout.LineSpacing)
        RichLabels.Add(myText, "text1")

        'Add borders if needed
        If properties.DesignItems.SectionTitle.Border.Top Then
            m_borderTop = New MyLine
            m_borderTop.Color = properties.DesignItems.SectionTitle.Border.Color
            m_borderTop.Width = properties.DesignItems.SectionTitle.Border.LineWidth
            ' Reserves the line width plus a 4-unit gap for the top border.
            Height += properties.DesignItems.SectionTitle.Border.LineWidth + 4
        End If

        If properties.DesignItems.SectionTitle.Border.Bottom Then
            m_borderBottom = New MyLine
            m_borderBottom.Color = properties.DesignItems.SectionTitle.Border.Color
            m_borderBottom.Width = properties.DesignItems.SectionTitle.Border.LineWidth
            Height += properties.DesignItems.SectionTitle.Border.LineWidth + 6
        End If
        Height += RichLabels("text1").Height


    End Sub


#End Region

#Region "Methods"
    Public Overrides Function SetLocation(ByVal column As PageColumn, ByVal newColumnDelegate As DelegateNewDocumentColumn, ByVal previousColumnDelegate As DelegatePreviousDocumentColumn) As PageColumn

        ' The full height, borders and gaps included, is tested when deciding to
        ' move to a new column.
        If Height > column.SpaceRemaining Then
            column = GetNewColumn(column, newColumnDelegate, False)
        End If

        If m_borderTop IsNot Nothing Then
            ' The line is centred in its width: half the width before, the line at that Y, half
            ' the width after, then the gap of 4. A width of 2 gives 1 + 1 + 4 = 6, as reserved in
            ' the constructor.
            column.CurrentYPosition += m_borderTop.Width \ 2
            ' Borders span the padded column edges, whatever the text width.
            m_borderTop.X1 = column.PaddedLeft
            m_borderTop.X2 = column.PaddedRight
            m_borderTop.Y1 = column.CurrentYPosition
            m_borderTop.Y2 = column.CurrentYPosition
            column.Particles.Add(m_borderTop)
            column.CurrentYPosition += m_borderTop.Width \ 2
            column.CurrentYPosition += 4
        End If

        'Reset column pointers
        column.Indent = 0
        column.CurrentXPosition = column.PaddedLeft

        'Render text
        column = RichLabels("text1").SetLocation(column, m_alignment)

        If m_borderBottom IsNot Nothing Then
            ' The bottom border mirrors the top: the gap of 6, half the width, the line, then half
            ' the width. A width of 2 gives 6 + 1 + 1 = 8.
            column.CurrentYPosition += 6
            column.CurrentYPosition += m_borderBottom.Width \ 2
            m_borderBottom.X1 = column.PaddedLeft
            m_borderBottom.X2 = column.PaddedRight
            m_borderBottom.Y1 = column.CurrentYPosition
            m_borderBottom.Y2 = column.CurrentYPosition
            column.Particles.Add(m_borderBottom)
            column.CurrentYPosition += m_borderBottom.Width \ 2
        End If
        Return column
    End Function
#End Region

End Class
End Namespace
