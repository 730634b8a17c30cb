' Lays out a matching answer key. For each left-hand item with text, it builds an element that
' pairs the item's own number with the answer label taken from MatchIndexes at the same position.
' The constructor sums element heights and spacing and lifts Height to the number label's height
' if that is taller. SetLocation places the number, then each element, moving down by the
' element's height plus spacing. A new column opens only when KeepTogether is False.
Namespace ZallaLor.ValraVo
Public Class AnswerSheetMatching
    Inherits AnswerSheetItem

    Public Sub New(ByVal objDataItem As TestItem, ByVal properties As AnswerSheetProperties, ByVal columnWidth As Integer, ByVal numberingSpacing As Integer)
        Me.MyType = "Matching"
        Me.NumberingSpacing = numberingSpacing
        Me.QuestionIndent = properties.QuestionItems.Indent

        Dim item As ItemMatching = CType(objDataItem, ItemMatching)
        SetupNewQuestion(item, columnWidth)

        Dim numberingWidth As Integer
        'this calculates the largest number as if it is one number wide...
        If item.LeftMatchItems.Count > 0 Then
            ' The width of label 13 plus "." is given to every element so the answers line up; it
            ' stays 0 with no left items.
            Dim numberingTemp As String = StringUtilities.GetElementNumberingFromNumber(13, properties.QuestionItems.Matching.ElementNumberingStyle) & "."
            numberingWidth = StringUtilities.GetNonBufferedStringWidth(numberingTemp, item.NumberingFont)
        End If

        Dim number As String = String.Empty
        Dim answer As String = String.Empty
        Dim elementNumber As Int32 'needed as empty boxes are not allowed
        Dim secondaryIndex As String
        Dim i As Integer
        For i = 0 To item.LeftMatchItems.Count - 1
            'make sure the item is not empty
            If item.LeftMatchItems(i).TextString <> String.Empty Then
                ' Only items with text are counted, so entries "p", "", "q" are numbered as
                ' elements 1 and 2.
                elementNumber += 1
                number = StringUtilities.GetElementNumberingFromNumber(elementNumber, properties.QuestionItems.Matching.ElementNumberingStyle) & "."
                ' MatchIndexes is read at the raw position i, not at elementNumber, so each answer
                ' stays tied to its own left item when empty items are skipped. It therefore needs
                ' an entry for every position that has text.
                secondaryIndex = item.MatchIndexes(i).Index
                ' Turns the stored index into a label in the secondary numbering style.
                answer = StringUtilities.GetElementNumberingFromLetter(secondaryIndex, properties.QuestionItems.Matching.SecondaryElementNumberingStyle)
                'note: numbering font color is FORE COLOR of item, as back color is color of key answers
                Dim element As New AnswerSheetMatchElement(properties, number, answer, numberingWidth, item.NumberingFont, item.NumberingColor)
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

        ' With no elements, the column advances by Height, which then equals the number label's
        ' height.
        If Me.Elements.Count = 0 Then
            column.CurrentYPosition += Me.Height
        Else
            For i As Integer = 0 To Me.Elements.Count - 1
                If Me.Elements(i).Height > column.SpaceRemaining And Not KeepTogether Then
                    column = AnswerSheetItem.GetNewColumn(column, newColumnDelegate)
                End If
                Me.Elements(i).SetLocation(column)
                ' Unlike the other element loops, this one adds the element's height as well as
                ' the spacing after placing it.
                column.CurrentYPosition += CType(Me.Elements(i).Height + column.ElementSpacing, Integer)
            Next
        End If
        Return column
    End Function

End Class
End Namespace
