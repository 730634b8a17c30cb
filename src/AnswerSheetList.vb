' Lays out a list answer as a question number followed by one numbered list element for each
' non-empty list item. Each item's text is recoloured to the key text colour. Empty entries are
' skipped and use no number, so the numbers stay consecutive. SetLocation places the number, then
' each element, and opens a new column only when KeepTogether is False.
Namespace ZallaLor.ValraVo
Public Class AnswerSheetList
    Inherits AnswerSheetItem

    Public Sub New(ByVal objDataItem As TestItem, ByVal properties As AnswerSheetProperties, ByVal columnWidth As Integer, ByVal numberingSpacing As Integer)
        Me.MyType = "List"
        Me.NumberingSpacing = numberingSpacing
        Me.QuestionIndent = CType(properties.QuestionItems.Indent, Integer)

        Dim item As ItemList = CType(objDataItem, ItemList)
        SetupNewQuestion(item, columnWidth)

        'get the numbering width
        Dim numberingWidth As Integer

        ' The width of the label for element 13 plus "." is shared by every element so their texts
        ' start together; with no list items it stays 0.
        If item.ListItems.Count > 0 Then
            Dim numberingTemp As String = StringUtilities.GetElementNumberingFromNumber(13, properties.QuestionItems.List.ElementNumberingStyle) & "."
            numberingWidth = StringUtilities.GetNonBufferedStringWidth(numberingTemp, item.NumberingFont)
        End If

        Dim elementNumber As Integer
        Dim number As String = String.Empty

        Dim i As Integer
        For i = 0 To item.ListItems.Count - 1
            'this should take care of our not allowing empty list items without a number
            '14282
            If item.ListItems(i).TextString <> String.Empty Then
                elementNumber += 1
                number = StringUtilities.GetElementNumberingFromNumber(elementNumber, properties.QuestionItems.List.ElementNumberingStyle) & "."

                ' Recolours the item's own TextCharacters before they are handed to the element.
                item.ListItems(i).TextCharacters.ChangeColor(properties.AnswerSheetLayout.KeyTextColor)

                ' Uses TextWidth from SetupNewQuestion; whether answer lines show comes from the
                ' list settings.
                Dim element As New AnswerSheetListElement(properties, number, item.ListItems(i).TextCharacters, Me.TextWidth, numberingWidth, item.NumberingFont, item.NumberingColor, _
                    properties.QuestionItems.List.LinesVisible)
                Me.Elements.Add(element)
                Me.Height += element.Height + properties.QuestionItems.ElementSpacing
            End If
        Next i

        'make sure our height takes account of a higher label.
        If Me.NumberLabel.Height > Me.Height Then Me.Height = Me.NumberLabel.Height
    End Sub

    Public Overrides Function SetLocation(ByVal column As PageColumn, ByVal newColumnDelegate As DelegateNewAnswerSheetColumn) As PageColumn
        Dim firstElementHeight As Integer = Me.Elements.AcquireFirstElementHeight()
        column = SetNumberingLocation(column, newColumnDelegate, firstElementHeight)

        ' With no elements, Height is the number label's height, so only the number's room is
        ' used.
        If Me.Elements.Count = 0 Then
            column.CurrentYPosition += Me.Height
        Else
            For i As Integer = 0 To Me.Elements.Count - 1
                If Me.Elements(i).Height > column.SpaceRemaining And Not KeepTogether Then
                    column = AnswerSheetItem.GetNewColumn(column, newColumnDelegate)
                End If
                Me.Elements(i).SetLocation(column)
                ' Only element spacing is added here, not the element's height.
                column.CurrentYPosition += column.ElementSpacing
            Next
        End If
        Return column
    End Function

End Class
End Namespace
