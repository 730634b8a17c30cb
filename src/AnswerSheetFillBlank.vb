' Lays out a fill-in-the-blanks answer as a question number followed by one numbered word element
' per word in the item. The constructor builds each element and sums its height plus element
' spacing. It then raises Height to the number label's height if the label is taller. SetLocation
' places the number, then each element in order. It opens a new column before an element that does
' not fit only when KeepTogether is False.
Namespace ZallaLor.ValraVo
Public Class AnswerSheetFillBlank
    Inherits AnswerSheetItem

    Public Sub New(ByVal objDataItem As TestItem, ByVal properties As AnswerSheetProperties, ByVal columnWidth As Integer, ByVal numberingSpacing As Integer)
        Me.MyType = "Fill-in-the-Blanks"
        Me.NumberingSpacing = numberingSpacing
        Me.QuestionIndent = CType(properties.QuestionItems.Indent, Integer)

        Dim item As ItemFillBlank = CType(objDataItem, ItemFillBlank)
        SetupNewQuestion(item, columnWidth)

        Dim number As String = String.Empty

        ' Repeats the formula SetupNewQuestion uses for TextWidth and passes this local value to
        ' every word element.
        Dim textWidth As Integer = CType(columnWidth - Me.NumberingSpacing - Me.QuestionIndent, Integer)
        Dim numberingWidth As Integer

        ' The numbering width is measured once, from the label for 13, and given to every element
        ' so their texts line up. With no words it stays 0.
        If item.Words.Count > 0 Then
            Dim numberingTemp As String = ChangeWordNumberingStyle(13, properties.QuestionItems.FillBlanks.ElementNumberingStyle)
            numberingWidth = StringUtilities.GetNonBufferedStringWidth(numberingTemp, item.NumberingFont)
        End If

        Dim i As Integer

        For i = 0 To item.Words.Count - 1
            ' Word numbers count every word from 1, so with the Numbers style the third word gets
            ' "3.".
            number = ChangeWordNumberingStyle(i + 1, properties.QuestionItems.FillBlanks.ElementNumberingStyle)

            'this is for word banks with words that are greater than the widht of a column
            Dim element As New AnswerSheetWordElement(properties, number, item.Words(i).WordCharacters, textWidth, numberingWidth, item.NumberingFont, item.NumberingColor)
            Me.Elements.Add(element)
            Me.Height += element.Height + properties.QuestionItems.ElementSpacing

        Next i

        If Me.NumberLabel.Height > Me.Height Then Me.Height = Me.NumberLabel.Height

    End Sub

    Public Overrides Function SetLocation(ByVal column As PageColumn, ByVal newColumnDelegate As DelegateNewAnswerSheetColumn) As PageColumn
        Dim firstElementHeight As Integer = Me.Elements.AcquireFirstElementHeight()
        column = SetNumberingLocation(column, newColumnDelegate, firstElementHeight)

        ' With no elements, Height equals the number label's height, so the column advances past
        ' the number alone.
        If Me.Elements.Count = 0 Then
            column.CurrentYPosition += Me.Height
        Else
            For i As Integer = 0 To Me.Elements.Count - 1
                ' A column break happens here only when KeepTogether is False; otherwise the
                ' element is placed in the current column whatever space is left.
                If Me.Elements(i).Height > column.SpaceRemaining And Not KeepTogether Then
                    column = AnswerSheetItem.GetNewColumn(column, newColumnDelegate)
                End If
                Me.Elements(i).SetLocation(column)
                ' Only the element spacing is added here; this loop does not add the element's own
                ' height.
                column.CurrentYPosition += column.ElementSpacing
            Next
        End If
        Return column
    End Function

#Region "Helper Methods"
    'enables us to keep track of where we are and what number
    'each choice should be...perfect for scrambled answer choices
    'and element numbering styles
    Private Shared Function ChangeWordNumberingStyle(ByVal number As Integer, ByVal numberingStyle As Integer) As String
        Dim wordNumber As String = String.Empty
        ' A style not matched below leaves wordNumber empty, the same as None.
        Select Case numberingStyle
            Case ElementNumberingStyle.Lowercase_Letters
                wordNumber = StringUtilities.GetLetterForNumber(number).ToLower(System.Globalization.CultureInfo.CurrentCulture) & "."
            Case ElementNumberingStyle.Uppercase_Letters
                wordNumber = StringUtilities.GetLetterForNumber(number) & "."
            Case ElementNumberingStyle.Numbers
                wordNumber = number & "."
            Case ElementNumberingStyle.None
                wordNumber = String.Empty
        End Select

        Return wordNumber
    End Function
#End Region

End Class
End Namespace
