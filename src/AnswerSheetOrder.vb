Namespace ZallaLor.ValraVo
''' <summary>
''' Ordering entry: one numbered answer blank per list item, with the item's place in the order on
''' it, shown only on the key.
''' </summary>
Public Class AnswerSheetOrder
    Inherits AnswerSheetItem

    Public Sub New(ByVal objDataItem As TestItem, ByVal properties As AnswerSheetProperties, ByVal columnWidth As Integer, ByVal numberingSpacing As Integer)
        Me.MyType = "Order"
        Me.NumberingSpacing = numberingSpacing
        Me.QuestionIndent = properties.QuestionItems.Indent

        Dim item As ItemOrder = CType(objDataItem, ItemOrder)
        SetupNewQuestion(item, columnWidth)

        ' The numbering width is measured once from a fixed sample number, so all blanks line up.
        Dim numberingWidth As Integer
        If item.OrderItems.Count > 0 Then
            Dim numberingTemp As String = StringUtilities.GetElementNumberingFromNumber(13, properties.QuestionItems.Order.ElementNumberingStyle) & "."
            numberingWidth = StringUtilities.GetNonBufferedStringWidth(numberingTemp, item.NumberingFont)
        End If

        ' As in the document, OrderItems(i) holds the place of list item i in the order.
        For i As Integer = 0 To item.OrderItems.Count - 1
            Dim number As String = StringUtilities.GetElementNumberingFromNumber(i + 1, properties.QuestionItems.Order.ElementNumberingStyle) & "."
            Dim element As New AnswerSheetMatchElement(properties, number, item.OrderItems(i).TextString, numberingWidth, item.NumberingFont, item.NumberingColor)
            Me.Elements.Add(element)
            Me.Height += element.Height + properties.QuestionItems.ElementSpacing
        Next i

        If Me.NumberLabel.Height > Me.Height Then Me.Height = Me.NumberLabel.Height
    End Sub

    Public Overrides Function SetLocation(ByVal column As PageColumn, ByVal newColumnDelegate As DelegateNewAnswerSheetColumn) As PageColumn
        column = SetNumberingLocation(column, newColumnDelegate, Me.Elements.AcquireFirstElementHeight())

        If Me.Elements.Count = 0 Then
            column.CurrentYPosition += Me.Height
        Else
            For i As Integer = 0 To Me.Elements.Count - 1
                If Me.Elements(i).Height > column.SpaceRemaining And Not KeepTogether Then
                    column = AnswerSheetItem.GetNewColumn(column, newColumnDelegate)
                End If
                ' The blank leaves Y where it was, so it is advanced here by its height.
                Me.Elements(i).SetLocation(column)
                column.CurrentYPosition += Me.Elements(i).Height + column.ElementSpacing
            Next
        End If
        Return column
    End Function

End Class
End Namespace
