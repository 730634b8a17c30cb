' Builds a block of rich text with no question number. The constructor applies the key colour to
' hidden text, wraps the text to the column width, and records its height. SetLocation places the
' block at the column's padded left edge, with no indent, after one line's worth of top gap.
Imports ZallaLor.ValraVo.ControlUtilities

Namespace ZallaLor.ValraVo

    Public Class DocumentTextBlock
        Inherits DocumentItem

        Public Sub New(ByVal objDataItem As TestItem, ByVal properties As DocumentProperties, ByVal columnWidth As Integer)

            MyType = "Text Block"
            Dim item As ItemTextBlock = DirectCast(objDataItem, ItemTextBlock)
            ' Hidden text is processed before the label is built, so the measured height reflects
            ' the processed characters.
            item.TextCharacters1.ProcessHiddenText(properties.DocumentLayout.KeyTextColor)

            Dim lblText1 As New MyRichLabel(item.TextCharacters1, _
                                            columnWidth, _
                                            False, _
                                            False, _
                                            properties.DocumentLayout.LineSpacing)

            RichLabels.Add(lblText1, "text1")
            ' Height is set rather than added to, so it is exactly the wrapped text height.
            Me.Height = RichLabels("text1").Height

        End Sub

#Region " SetLocation "

        Public Overrides Function SetLocation(ByVal column As PageColumn, _
                                              ByVal newColumnDelegate As DelegateNewDocumentColumn, _
                                              ByVal previousColumnDelegate As DelegatePreviousDocumentColumn) As PageColumn

            ' Indent and x are reset so the block always starts flush at the padded left edge,
            ' whatever a previous element left behind.
            column.Indent = 0

            column.CurrentXPosition = column.PaddedLeft
            ' With KeepTogether, a block taller than the remaining space starts a new column, so
            ' it is not split.
            If Me.Height > column.SpaceRemaining And KeepTogether = True Then
                column = GetNewColumn(column, newColumnDelegate, False)
            End If

            If RichLabels("text1").RichTextLines.Count > 0 Then
                ' The first line's height is added as a gap above the block; an empty label has no
                ' lines, so no gap is added.
                column.CurrentYPosition += RichLabels("text1").RichTextLines.Item(0).Height
            End If

            column = RichLabels("text1").SetLocation(column, newColumnDelegate, Me.KeepTogether, False, False)
            Return column

        End Function

#End Region

    End Class

End Namespace
