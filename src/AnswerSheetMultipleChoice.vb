Imports System.Collections.Generic
Imports ZallaLor.ValraVo.Enumerations

Namespace ZallaLor.ValraVo
''' <summary>
''' Multiple-choice entry: the question number, then one lettered bubble per active choice, in rows
''' as wide as the entry's text width. The key choices' bubbles are filled, in the key colour, only
''' when the key is drawn. AnswerSheetTrueFalse lays out its bubbles with the same helpers.
''' </summary>
Public Class AnswerSheetMultipleChoice
    Inherits AnswerSheetItem

    Public Sub New(ByVal objDataItem As TestItem, ByVal properties As AnswerSheetProperties, ByVal columnWidth As Integer, ByVal numberingSpacing As Integer, ByVal mcLetteringOptions As MCLetteringOptions)
        Me.MyType = "Multiple Choice"
        Me.NumberingSpacing = numberingSpacing
        Me.QuestionIndent = properties.QuestionItems.Indent

        Dim item As ItemMultipleChoice = CType(objDataItem, ItemMultipleChoice)
        SetupNewQuestion(item, columnWidth)

        ' Only choices with Active = 0 are shown, as in the document, and the letters count shown
        ' choices only, so they match the document's lettering.
        Dim letters As New List(Of String)
        Dim keys As New List(Of Boolean)
        For i As Integer = 0 To item.Choices.Count - 1
            If item.Choices(i).Active = 0 Then
                letters.Add(StringUtilities.GetMCElementNumbering(letters.Count + 1, mcLetteringOptions))
                keys.Add(item.Choices(i).SelectedKey)
            End If
        Next

        Dim choiceProperties As AnswerSheetMultipleChoiceProperties = properties.QuestionItems.MultipleChoice
        AddBubbles(Me, item, properties, letters, keys, choiceProperties.BubbleSize, choiceProperties.AnswerCirclesVisible, choiceProperties.AnswerCirclesSpacing)
    End Sub

    Public Overrides Function SetLocation(ByVal column As PageColumn, ByVal newColumnDelegate As DelegateNewAnswerSheetColumn) As PageColumn
        Return PlaceBubbles(Me, column, newColumnDelegate)
    End Function

#Region "Bubble Helpers"
    ''' <summary>
    ''' Gives the entry one bubble (in Ellipses) and one letter label centred in it (in Labels) per
    ''' letter, and sets its Height. SetupNewQuestion must have run, for NumberLabel and TextWidth.
    ''' The diameter is a multiple of the width of "M" in the numbering font, as in the document.
    ''' </summary>
    Friend Shared Sub AddBubbles(ByVal entry As AnswerSheetItem, ByVal item As TestItem, ByVal properties As AnswerSheetProperties, _
                                 ByVal letters As List(Of String), ByVal keys As List(Of Boolean), _
                                 ByVal bubbleSize As BubbleSizeEnumeration, ByVal visible As Boolean, ByVal spacing As Integer)
        Dim factor As Decimal = 1.8D
        If bubbleSize = BubbleSizeEnumeration.Small Then factor = 1.6D
        If bubbleSize = BubbleSizeEnumeration.Large Then factor = 2D
        Dim diameter As Integer = CType(StringUtilities.GetNonBufferedStringWidth("M", item.NumberingFont) * factor, Integer)

        For i As Integer = 0 To letters.Count - 1
            entry.Ellipses.Add(New MyEllipse(diameter, item.NumberingColor, properties.AnswerSheetLayout.KeyTextColor, visible, keys(i)))
            Dim letter As New MyLabel(letters(i), diameter, diameter, item.NumberingFont, item.NumberingColor)
            letter.DrawInRectangle = True
            letter.Alignment = StringAlignment.Center
            letter.LineAlignment = StringAlignment.Center
            entry.Labels.Add(letter)
        Next
        entry.EllipseSpacing = spacing

        Dim rows As Integer = (letters.Count + BubblesPerRow(entry) - 1) \ BubblesPerRow(entry)
        entry.Height = Math.Max(entry.NumberLabel.Height, rows * diameter + Math.Max(0, rows - 1) * spacing) + properties.QuestionItems.ElementSpacing
    End Sub

    Private Shared Function BubblesPerRow(ByVal entry As AnswerSheetItem) As Integer
        Dim diameter As Integer = entry.Ellipses.AcquireFirstEllipseDiameter()
        Return Math.Max(1, (entry.TextWidth + entry.EllipseSpacing) \ Math.Max(1, diameter + entry.EllipseSpacing))
    End Function

    ''' <summary>
    ''' Places the number, then the bubbles row by row. A row that does not fit moves to a new
    ''' column unless the entry is kept together. Y ends below the bubbles and the number, plus the
    ''' element spacing.
    ''' </summary>
    Friend Shared Function PlaceBubbles(ByVal entry As AnswerSheetItem, ByVal column As PageColumn, ByVal newColumnDelegate As DelegateNewAnswerSheetColumn) As PageColumn
        Dim diameter As Integer = entry.Ellipses.AcquireFirstEllipseDiameter()
        column = entry.SetNumberingLocation(column, newColumnDelegate, diameter)
        Dim bottom As Integer = column.CurrentYPosition + entry.NumberLabel.Height
        Dim perRow As Integer = BubblesPerRow(entry)
        Dim x As Integer = column.CurrentXPosition

        For i As Integer = 0 To entry.Ellipses.Count - 1
            If i > 0 AndAlso i Mod perRow = 0 Then
                column.CurrentYPosition += diameter + entry.EllipseSpacing
                If Not entry.KeepTogether AndAlso diameter > column.SpaceRemaining Then
                    column = AnswerSheetItem.GetNewColumn(column, newColumnDelegate)
                    bottom = 0
                End If
                x = column.CurrentXPosition
            End If
            entry.Ellipses(i).SetLocation(x, column.CurrentYPosition)
            column.Particles.Add(entry.Ellipses(i))
            entry.Labels(i).Left = x
            entry.Labels(i).Top = column.CurrentYPosition
            column.Particles.Add(entry.Labels(i))
            x += diameter + entry.EllipseSpacing
        Next

        If entry.Ellipses.Count > 0 Then column.CurrentYPosition += diameter
        If column.CurrentYPosition < bottom Then column.CurrentYPosition = bottom
        column.CurrentYPosition += column.ElementSpacing
        Return column
    End Function
#End Region

End Class
End Namespace
