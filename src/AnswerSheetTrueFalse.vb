Imports System.Collections.Generic

Namespace ZallaLor.ValraVo
''' <summary>
''' True/false entry: the question number and one lettered bubble per choice, laid out like the
''' multiple-choice bubbles. The key choice's bubble is filled only when the key is drawn.
''' </summary>
Public Class AnswerSheetTrueFalse
    Inherits AnswerSheetItem

    Public Sub New(ByVal objDataItem As TestItem, ByVal properties As AnswerSheetProperties, ByVal columnWidth As Integer, ByVal numberingSpacing As Integer)
        Me.MyType = "True False"
        Me.NumberingSpacing = numberingSpacing
        Me.QuestionIndent = properties.QuestionItems.Indent

        Dim item As ItemTrueFalse = CType(objDataItem, ItemTrueFalse)
        SetupNewQuestion(item, columnWidth)

        ' As in the document, choices with empty text are skipped and take no letter.
        Dim trueFalseProperties As AnswerSheetTrueFalseProperties = properties.QuestionItems.TrueFalse
        Dim letters As New List(Of String)
        Dim keys As New List(Of Boolean)
        For i As Integer = 0 To item.Choices.Count - 1
            If item.Choices(i).TextRtf <> String.Empty Then
                letters.Add(StringUtilities.GetElementNumberingFromNumber(letters.Count + 1, trueFalseProperties.ElementNumberingStyle))
                keys.Add(item.Choices(i).SelectedKey)
            End If
        Next

        AnswerSheetMultipleChoice.AddBubbles(Me, item, properties, letters, keys, trueFalseProperties.BubbleSize, _
                                             trueFalseProperties.AnswerCirclesVisible, trueFalseProperties.AnswerCirclesSpacing)
    End Sub

    Public Overrides Function SetLocation(ByVal column As PageColumn, ByVal newColumnDelegate As DelegateNewAnswerSheetColumn) As PageColumn
        Return AnswerSheetMultipleChoice.PlaceBubbles(Me, column, newColumnDelegate)
    End Function

End Class
End Namespace
