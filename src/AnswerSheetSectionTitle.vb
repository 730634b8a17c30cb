Namespace ZallaLor.ValraVo
''' <summary>
''' Section title entry: the title text in the answer sheet's section-title font, colour and
''' alignment across the column, with the optional border lines above and below it.
''' </summary>
Public Class AnswerSheetSectionTitle
    Inherits AnswerSheetItem

    Private m_borderTop As MyLine
    Private m_borderBottom As MyLine

    Public Sub New(ByVal objDataItem As TestItem, ByVal properties As AnswerSheetProperties, ByVal columnWidth As Integer)
        Me.MyType = "Section Title"
        Me.Width = columnWidth

        Dim item As ItemSectionTitle = CType(objDataItem, ItemSectionTitle)
        Dim titleProperties As AnswerSheetSectionTitleProperties = properties.DesignItems.SectionTitle

        ' The label gets its own copy of the font, because disposing a label disposes its font.
        Me.TextLabel = New MyLabel(item.TextString1, CType(titleProperties.Font.Clone, Font), titleProperties.Color, columnWidth)
        Me.TextLabel.Width = columnWidth
        Me.TextLabel.DrawInRectangle = True
        ' Left, Center and Right are 0, 1 and 2, the values of StringAlignment Near, Center and Far.
        Me.TextLabel.Alignment = CType(CInt(titleProperties.TextAlignment), StringAlignment)
        Me.Height = Me.TextLabel.Height

        ' Each border reserves its width plus a gap between it and the text.
        If titleProperties.Border.Top Then
            m_borderTop = New MyLine(titleProperties.Border.LineWidth, titleProperties.Border.Color)
            Me.Lines.Add(m_borderTop)
            Me.Height += m_borderTop.Width + 4
        End If
        If titleProperties.Border.Bottom Then
            m_borderBottom = New MyLine(titleProperties.Border.LineWidth, titleProperties.Border.Color)
            Me.Lines.Add(m_borderBottom)
            Me.Height += m_borderBottom.Width + 6
        End If
    End Sub

    Public Overrides Function SetLocation(ByVal column As PageColumn, ByVal newColumnDelegate As DelegateNewAnswerSheetColumn) As PageColumn
        If Me.Height > column.SpaceRemaining Then
            column = AnswerSheetItem.GetNewColumn(column, newColumnDelegate)
        End If

        ' A section title starts at the column's padded left edge, with no indent.
        column.Indent = 0
        column.CurrentXPosition = column.PaddedLeft

        If m_borderTop IsNot Nothing Then
            column.CurrentYPosition += m_borderTop.Width \ 2
            m_borderTop.SetLocation(column.PaddedLeft, column.PaddedRight, column.CurrentYPosition, column.CurrentYPosition)
            column.Particles.Add(m_borderTop)
            column.CurrentYPosition += m_borderTop.Width - m_borderTop.Width \ 2 + 4
        End If

        Me.TextLabel.Left = column.CurrentXPosition
        Me.TextLabel.Top = column.CurrentYPosition
        column.Particles.Add(Me.TextLabel)
        column.CurrentYPosition += Me.TextLabel.Height

        If m_borderBottom IsNot Nothing Then
            column.CurrentYPosition += 6 + m_borderBottom.Width \ 2
            m_borderBottom.SetLocation(column.PaddedLeft, column.PaddedRight, column.CurrentYPosition, column.CurrentYPosition)
            column.Particles.Add(m_borderBottom)
            column.CurrentYPosition += m_borderBottom.Width - m_borderBottom.Width \ 2
        End If
        Return column
    End Function

End Class
End Namespace
