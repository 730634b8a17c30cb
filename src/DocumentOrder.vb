' Lays out an ordering question. The constructor measures the order labels, builds one
' OrderElement per entry with a shared label width, and adds each element's height plus spacing to
' Height. SetLocation places the elements one after another, starting a new column when one
' doesn't fit.
Imports ZallaLor.ValraVo

Namespace ZallaLor.ValraVo
Public Class DocumentOrder
    Inherits DocumentItem


#Region "Constructor(s)"

    Public Sub New(ByVal objDataItem As TestItem, ByVal properties As DocumentProperties, ByVal columnWidth As Integer, ByVal itemNumberingSpacing As Integer)


        MyType = "Order"
        IsQuestion = True
        NumberingSpacing = itemNumberingSpacing
        QuestionPadding = properties.QuestionItems.QuestionPadding

        Dim item As ItemOrder = DirectCast(objDataItem, ItemOrder)


        SetupNewQuestion(item, properties, columnWidth)
        Dim width, maxTextWidth As Integer
        ' Finds the widest order label in the numbering font, so every element uses the same label
        ' width and the entries line up.
        For i As Integer = 0 To item.OrderItems.Count - 1
            width = StringUtilities.GetNonBufferedStringWidth(item.OrderItems(i).TextString, item.NumberingFont)
            If width > maxTextWidth Then maxTextWidth = width
        Next
        ' A fixed 12 is added, so widths of 40, 75 and 60 give 87, and an empty list gives 12.
        maxTextWidth += 12

        Dim current As String = String.Empty
        Dim intNumber As Integer
        Dim element As DocElement
        For i As Integer = 0 To item.OrderItems.Count - 1
            intNumber += 1
            current = StringUtilities.GetElementNumberingFromNumber(intNumber, properties.QuestionItems.Order.AnswerNumberingStyle) & "."
            ' OrderItems and ListItems are read at the same index, so ListItems needs at least as
            ' many entries.
            element = New OrderElement(properties, current, item.OrderItems(i).TextString, item.ListItems(i).TextCharacters, Me.InnerColumnWidth, maxTextWidth, item.ListItems(i).Image, item.NumberingFont, item.NumberingColor)
            Me.Elements.Add(element)
            Me.Height += element.Height + properties.QuestionItems.ElementSpacing
        Next


    End Sub
#End Region
#Region "Methods"

    Public Overrides Function SetLocation(ByVal column As PageColumn, ByVal newColumnDelegate As DelegateNewDocumentColumn, ByVal previousColumnDelegate As DelegatePreviousDocumentColumn) As PageColumn

        column = MyBase.SetLocation(column, newColumnDelegate, previousColumnDelegate)
        For i As Integer = 0 To Me.Elements.Count - 1
            ' With KeepTogether set, no element moves to a new column here.
            If Me.Elements(i).Height > column.SpaceRemaining And KeepTogether = False Then column = GetNewColumn(column, newColumnDelegate, False)
            Me.Elements(i).SetLocation(column)
            column.CurrentYPosition += column.ElementSpacing

        Next

        Return column

    End Function
#End Region

End Class
End Namespace
