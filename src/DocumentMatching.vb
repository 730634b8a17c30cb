' Builds a matching question. The constructor numbers each pair and wraps it in a MatchElement
' whose height, plus element spacing, is added to Height; SetLocation then places the elements one
' after another. LeftMatchItems, ItemIndexes and MatchIndexes are read at the same index as
' RightMatchItems, so each must be at least as long.
Imports System.Math
Imports ZallaLor.ValraVo

Namespace ZallaLor.ValraVo
Public Class DocumentMatching
    Inherits DocumentItem

#Region "Constructor(s)"
    Public Sub New(ByVal objDataItem As TestItem, ByVal properties As DocumentProperties, ByVal columnWidth As Integer, ByVal itemNumberingSpacing As Integer)

        MyType = "Matching"
        IsQuestion = True
        NumberingSpacing = itemNumberingSpacing
        QuestionPadding = properties.QuestionItems.QuestionPadding

        Dim item As ItemMatching = DirectCast(objDataItem, ItemMatching)
        SetupNewQuestion(item, properties, columnWidth)

        Dim current As String = String.Empty
        Dim secondNumber As String = String.Empty
        Dim intNumber As Integer
        Dim secondary As String = String.Empty
        Dim element As DocElement

        For i As Integer = 0 To item.RightMatchItems.Count - 1
            intNumber += 1

            ' Primary numbers count from 1 in the configured style, each followed by a full stop.
            current = StringUtilities.GetElementNumberingFromNumber(intNumber, properties.QuestionItems.Matching.ElementNumberingStyle) & "."
            ' The secondary label formats ItemIndexes(i).Value with a full stop appended, then
            ' adds another full stop. The secondNumber below formats MatchIndexes(i).Index with no
            ' full stop.
            secondary = StringUtilities.GetElementNumberingFromLetter(item.ItemIndexes(i).Value & ".", properties.QuestionItems.Matching.SecondaryElementNumberingStyle) & "."

            secondNumber = StringUtilities.GetElementNumberingFromLetter(item.MatchIndexes(i).Index, properties.QuestionItems.Matching.SecondaryElementNumberingStyle)
            element = New MatchElement(properties, current, secondNumber, item.LeftMatchItems(i).TextCharacters, secondary, item.RightMatchItems(i).TextCharacters, Me.InnerColumnWidth, item.RightMatchItems(i).Image, item.NumberingFont, item.NumberingColor)
            Me.Elements.Add(element)

            ' Example: an element of 40 with an element spacing of 10 adds 50 to Height.
            Me.Height += element.Height + properties.QuestionItems.ElementSpacing
        Next


    End Sub
#End Region

#Region "Methods"

    Public Overrides Function SetLocation(ByVal column As PageColumn, ByVal newColumnDelegate As DelegateNewDocumentColumn, ByVal previousColumnDelegate As DelegatePreviousDocumentColumn) As PageColumn

        column = MyBase.SetLocation(column, newColumnDelegate, previousColumnDelegate)
        For i As Integer = 0 To Me.Elements.Count - 1
            ' An element taller than the remaining space starts a new column, unless KeepTogether
            ' is set, in which case every element stays in the current column.
            If Me.Elements(i).Height > column.SpaceRemaining And KeepTogether = False Then column = GetNewColumn(column, newColumnDelegate, False)
            Me.Elements(i).SetLocation(column)
            column.CurrentYPosition += column.ElementSpacing
        Next

        Return column


    End Function
#End Region

End Class
End Namespace
