' Builds a list question. The shared setup measures the number, marks, text and picture, and each
' non-empty list entry then becomes a numbered ListElement whose height and spacing add to Height.
' SetLocation places the base item first and then the elements in order.
Namespace ZallaLor.ValraVo
Public Class DocumentList
  Inherits DocumentItem

  Public Sub New(ByVal objDataItem As TestItem, ByVal properties As DocumentProperties, ByVal columnWidth As Integer, ByVal numberingSpacing As Integer)
    MyType = "List"
    IsQuestion = True
    ' Must be set before SetupNewQuestion, which uses NumberingSpacing for the inner width and
    ' adds QuestionPadding to Height.
    Me.NumberingSpacing = numberingSpacing
    QuestionPadding = properties.QuestionItems.QuestionPadding

    Dim questionitem As ItemList = objDataItem

		SetupNewQuestion(questionitem, properties, columnWidth)

    Dim element As DocElement
    Dim enumeration As String = String.Empty
    For n = 0 To questionitem.ListItems.Count - 1
	' Declared without an initializer, so VB keeps its value across iterations. Entries "a", ""
	' and "b" are numbered 1 and 2.
	Dim numberUsed As Integer
      If questionitem.ListItems(n).TextString <> String.Empty Then
        numberUsed += 1
        enumeration = StringUtilities.GetElementNumberingFromNumber(numberUsed, properties.QuestionItems.List.AnswerNumberingStyle) + "."

        questionitem.ListItems(n).TextCharacters.ChangeColor(properties.DocumentLayout.KeyTextColor)
        element = New ListElement(properties, enumeration, questionitem.ListItems(n).TextCharacters, InnerColumnWidth, questionitem.NumberingFont, questionitem.NumberingColor)
        Elements.Add(element)
        Height = Height + (element.Height + properties.QuestionItems.ElementSpacing)
      End If
    Next
  End Sub

  Public Overrides Function SetLocation(ByVal column As PageColumn, ByVal newColumnDelegate As DelegateNewDocumentColumn, ByVal previousColumnDelegate As DelegatePreviousDocumentColumn) As PageColumn
    column = MyBase.SetLocation(column, newColumnDelegate, previousColumnDelegate)

    For n = 0 To Elements.Count - 1
      ' A new column is taken only when KeepTogether is False and the element does not fit the
      ' remaining space.
      If Elements(n).Height > column.SpaceRemaining And Not KeepTogether Then
        column = GetNewColumn(column, newColumnDelegate, False)
			End If

			Elements(n).SetLocation(column)
			column.CurrentYPosition += column.ElementSpacing
		Next

    Return column
  End Function

End Class
End Namespace
