' Builds a list question with prompts, pairing each list entry with the prompt at the same
' position in a ListPromptElement. The shared setup measures the number, marks, text and picture,
' and each element's height plus spacing adds to Height. SetLocation places the base item first
' and then the elements in order.
Namespace ZallaLor.ValraVo
Public Class DocumentListWithPrompts
  Inherits DocumentItem

  Public Sub New(ByVal objDataItem As TestItem, ByVal properties As DocumentProperties, ByVal columnWidth As Integer, ByVal numberingSpacing As Integer)

    MyType = "List with Prompts"
    IsQuestion = True
    Me.NumberingSpacing = numberingSpacing
    QuestionPadding = properties.QuestionItems.QuestionPadding

    Dim questionitem As ItemListWithPrompts = objDataItem

		SetupNewQuestion(questionitem, properties, columnWidth)

    Dim element As DocElement
    Dim enumeration As String = String.Empty
    Dim answerCount As Integer
    ' Only as many pairs as the shorter collection holds are used. For example, 5 list entries and
    ' 3 prompts give 3 elements.
    If questionitem.ListItems.Count < questionitem.PromptItems.Count Then
      answerCount = questionitem.ListItems.Count
    Else
      answerCount = questionitem.PromptItems.Count
		End If

    For n = 0 To answerCount - 1
      ' VB keeps this uninitialized local's value between iterations, so numbering counts only the
      ' pairs that are kept.
      Dim numberUsed As Integer
      ' A pair is skipped only when both its list text and its prompt text are empty.
      If questionitem.ListItems(n).TextString <> String.Empty OrElse questionitem.PromptItems(n).TextString <> String.Empty Then
        numberUsed += 1
        enumeration = StringUtilities.GetElementNumberingFromNumber(numberUsed, properties.QuestionItems.ListPrompts.AnswerNumberingStyle) + "."

        questionitem.ListItems(n).TextCharacters.ChangeColor(properties.DocumentLayout.KeyTextColor)
        element = New ListPromptElement(properties, enumeration, questionitem.PromptItems(n).TextCharacters, questionitem.ListItems(n).TextCharacters, InnerColumnWidth, questionitem.NumberingFont, questionitem.NumberingColor)
        Elements.Add(element)
        Height = Height + (element.Height + properties.QuestionItems.ElementSpacing)
      End If
    Next
  End Sub

  Public Overrides Function SetLocation(ByVal column As PageColumn, ByVal newColumnDelegate As DelegateNewDocumentColumn, ByVal previousColumnDelegate As DelegatePreviousDocumentColumn) As PageColumn
    column = MyBase.SetLocation(column, newColumnDelegate, previousColumnDelegate)

    For n = 0 To Elements.Count - 1
      ' A new column is taken only when KeepTogether is False and the element does not fit; Y then
      ' advances by the column's ElementSpacing.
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
