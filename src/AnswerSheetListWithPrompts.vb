' Lays out a list-with-prompts answer: a question number and one numbered list element for each
' item that has text. The numbering style and line visibility come from the ListPrompts settings,
' while spacing and key colour are shared with other items. Empty items are skipped and do not
' advance the count. Layout then places the number and its elements in order, starting new columns
' only when KeepTogether is False.
Namespace ZallaLor.ValraVo
Public Class AnswerSheetListWithPrompts
    Inherits AnswerSheetItem

    Public Sub New(ByVal objDataItem As TestItem, ByVal properties As AnswerSheetProperties, ByVal columnWidth As Integer, ByVal numberingSpacing As Integer)
        Me.MyType = "List with Prompts"
        Me.NumberingSpacing = numberingSpacing
        Me.QuestionIndent = properties.QuestionItems.Indent

        Dim item As ItemListWithPrompts = CType(objDataItem, ItemListWithPrompts)
        SetupNewQuestion(item, columnWidth)

        Dim numberingWidth As Integer
        'this calculates the largest number as it isntall one number wide...
        If item.ListItems.Count > 0 Then
            ' Numbering width comes from the label for element 13 with its ".", and every element
            ' receives the same width; it stays 0 when there are no items.
            Dim numberingTemp As String = StringUtilities.GetElementNumberingFromNumber(13, properties.QuestionItems.ListPrompts.ElementNumberingStyle) & "."
            numberingWidth = StringUtilities.GetNonBufferedStringWidth(numberingTemp, item.NumberingFont)
        End If

        Dim elementNumber As Integer
        Dim number As String = String.Empty

        Dim i As Integer
        For i = 0 To item.ListItems.Count - 1
            'this should take care of our not allowing empty list items without a number
            '14282
            If item.ListItems(i).TextString <> String.Empty Then
                ' Counts only items with text, so numbers stay consecutive: entries "x", "", "y"
                ' give element numbers 1 and 2.
                elementNumber += 1
                number = StringUtilities.GetElementNumberingFromNumber(elementNumber, properties.QuestionItems.ListPrompts.ElementNumberingStyle) & "."

                'the spacing keeps 9 and 7 etc. lined up
                item.ListItems(i).TextCharacters.ChangeColor(properties.AnswerSheetLayout.KeyTextColor)
                ' Elements are sized with TextWidth from SetupNewQuestion, after the item's text
                ' has been recoloured to the key colour.
                Dim element As New AnswerSheetListElement(properties, number, item.ListItems(i).TextCharacters, Me.TextWidth, numberingWidth, item.NumberingFont, item.NumberingColor, _
                    properties.QuestionItems.ListPrompts.LinesVisible)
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

        ' With no elements, Height was raised to the number label's height in the constructor, so
        ' the column moves past the number alone.
        If Me.Elements.Count = 0 Then
            column.CurrentYPosition += Me.Height
        Else
            For i As Integer = 0 To Me.Elements.Count - 1
                ' A break before an element happens only when KeepTogether is False.
                If Me.Elements(i).Height > column.SpaceRemaining And Not KeepTogether Then
                    column = AnswerSheetItem.GetNewColumn(column, newColumnDelegate)
                End If
                Me.Elements(i).SetLocation(column)
                ' The loop adds just the spacing, not the element's height.
                column.CurrentYPosition += column.ElementSpacing
            Next
        End If
        Return column
    End Function

End Class
End Namespace
