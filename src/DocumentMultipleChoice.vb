' Lays out a multiple-choice question either as one list (layout 0) or as two side-by-side columns
' (any other layout index). The constructor numbers the active choices, builds one element each,
' and in the two-column case marks each with ColumnIndex 1 or 2. SetLocation reads Layout and
' those indexes back to place them. For one list, Height is the sum of element heights plus
' spacing; for two columns, it is the taller column's sum.
Imports ZallaLor.ValraVo

Namespace ZallaLor.ValraVo
Public Class DocumentMultipleChoice
    Inherits DocumentItem


#Region "Variables"
    ''' <summary>
    ''' Added to the half-width offset when the second column is placed.
    ''' </summary>
    Private BubbleSpacing As Integer
    Private disposedValue As Boolean = False        ' To detect redundant calls
#End Region

#Region "Constructor(s)"

    Public Sub New(ByVal objDataItem As TestItem, ByVal properties As DocumentProperties, ByVal columnWidth As Integer, ByVal itemNumberingSpacing As Integer, ByVal layoutIndex As Integer, ByVal objMCLettering As MCLetteringOptions)

        MyType = "Multiple Choice"
        IsQuestion = True
        NumberingSpacing = itemNumberingSpacing
        Layout = layoutIndex
        BubbleSpacing = BubbleSpacing
        QuestionPadding = properties.QuestionItems.QuestionPadding

        Dim item As ItemMultipleChoice = DirectCast(objDataItem, ItemMultipleChoice)
        SetupNewQuestion(item, properties, columnWidth)

        Dim newColumnWidth As Integer = InnerColumnWidth
        ' Only layout 1 narrows each choice, to 46% of the inner width (500 becomes 230), though
        ' any non-zero layout is measured and placed as two columns.
        If layoutIndex = 1 Then newColumnWidth = CInt(InnerColumnWidth * 0.46)

        Dim current As String = String.Empty
        Dim number As Integer
        Dim element As DocElement

        For i As Integer = 0 To item.Choices.Count - 1
            ' Only choices whose Active is 0 are shown, and number counts only these. Hiding the
            ' second of three choices numbers the remaining two as 1 and 2.
            If item.Choices(i).Active = 0 Then
                number += 1
                current = StringUtilities.GetMCElementNumbering(number, objMCLettering)

                element = New DocMultipleChoiceElements(properties, current, item.Choices(i).TextCharacters, newColumnWidth, item.Choices(i).SelectedKey, item.Choices(i).Image, item.NumberingFont, item.NumberingColor)
                Elements.Add(element)
            End If
        Next

        If layoutIndex = 0 Then
            For Each element In Me.Elements
                Height += element.Height + properties.QuestionItems.ElementSpacing
            Next

        Else
            Dim w, h As Integer
            ' The first counter elements form column 1 and the rest form column 2; w and h hold
            ' each column's total height including spacing.
            Dim counter As Integer = Utilities.EvenDistribution(Elements.Count, 2)

            'Start with calculations for the first column
            For i As Integer = 0 To counter - 1
                Elements(i).ColumnIndex = 1
                w += Elements(i).Height + properties.QuestionItems.ElementSpacing
            Next
            'Do the second column
            For i As Integer = counter To Elements.Count - 1
                Elements(i).ColumnIndex = 2
                h += Elements(i).Height + properties.QuestionItems.ElementSpacing
            Next
            ' Only the taller column counts: column totals of 150 and 120 add 150.
            If w > h Then Height += w Else Height += h
        End If


    End Sub
#End Region

#Region "Properties"
    ' Dispose method overrides base object
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Call base object dispose method
        MyBase.Dispose(disposing)

        If Not Me.disposedValue Then
            If disposing Then
                ' Free other state (managed objects).
            End If
            ' Free your own state (unmanaged objects).
            ' Set large fields to null.
        End If
        Me.disposedValue = True
    End Sub


#End Region


#Region "Methods"
    Public Overrides Function SetLocation(ByVal column As PageColumn, ByVal newColumnDelegate As DelegateNewDocumentColumn, ByVal previousColumnDelegate As DelegatePreviousDocumentColumn) As PageColumn

        column = MyBase.SetLocation(column, newColumnDelegate, previousColumnDelegate)

        If Layout = 0 Then

            For i As Integer = 0 To Me.Elements.Count - 1
                If Me.Elements(i).Height > column.SpaceRemaining And KeepTogether = False Then column = GetNewColumn(column, newColumnDelegate, False)

                Me.Elements(i).SetLocation(column)
                column.CurrentYPosition += column.ElementSpacing
            Next
        Else

            ' Regroups the elements by the ColumnIndex set in the constructor; startler then holds
            ' the taller column's height, without spacing.
            Dim col1 As New DocumentElementsCollection
            Dim col2 As New DocumentElementsCollection
            Dim startler1, startler2, startler As Integer
            For i As Integer = 0 To Me.Elements.Count - 1
                Select Case Me.Elements(i).ColumnIndex
                    Case 1
                        col1.Add(Me.Elements(i))
                        startler1 += Me.Elements(i).Height
                    Case 2
                        col2.Add(Me.Elements(i))
                        startler2 += Me.Elements(i).Height
                End Select
            Next

            If startler1 > startler2 Then startler = startler1 Else startler = startler2

            'This question cannot fit within the available space unless broken up.
            If KeepTogether = False And column.SpaceRemaining < startler Then
                ' The question is broken up row by row. Row i pairs col1(i) with col2(i), and a
                ' new column is taken when either is taller than the space left.
                For i As Integer = 0 To col1.Count - 1

                    If col2.Count > i Then
                        If col1(i).Height > column.SpaceRemaining OrElse col2(i).Height > column.SpaceRemaining Then
                            column = GetNewColumn(column, newColumnDelegate, False)
                        End If

                        'Load column 1
                        Dim y As Integer = column.CurrentYPosition
                        ' The row top is kept in y; col1 is placed from it, and y1 records where
                        ' that element ended.
                        col1(i).SetLocation(column)
                        Dim y1 As Integer = column.CurrentYPosition

                        'Load column 2
                        Dim x As Integer = column.CurrentXPosition

                        ' The second column starts half the inner width plus BubbleSpacing to the
                        ' right, back at the row's top.
                        column.CurrentXPosition += InnerColumnWidth \ 2 + BubbleSpacing
                        column.CurrentYPosition = y

                        col2(i).SetLocation(column)
                        ' The row ends below the taller of its two elements, and X is restored for
                        ' the next row.
                        If y1 > column.CurrentYPosition Then column.CurrentYPosition = y1
                        column.CurrentXPosition = x
                    Else
                        ' A row with no partner in col2 places only the col1 element.
                        If col1(i).Height > column.SpaceRemaining Then column = GetNewColumn(column, newColumnDelegate, False)
                        col1(i).SetLocation(column)
                    End If

                    column.CurrentYPosition += column.ElementSpacing
                Next
            Else
                ' When everything fits or the question is kept together, all of col1 is placed,
                ' then Y returns to m and all of col2 is placed to the right. Placement continues
                ' below whichever column ended lower.
                Dim m As Integer = column.CurrentYPosition, n, o As Integer
                For i As Integer = 0 To col1.Count - 1
                    col1(i).SetLocation(column)
                    column.CurrentYPosition += column.ElementSpacing
                Next
                n = column.CurrentYPosition
                column.CurrentYPosition = m
                column.CurrentXPosition += InnerColumnWidth \ 2 + BubbleSpacing
                For i As Integer = 0 To col2.Count - 1
                    col2(i).SetLocation(column)
                    column.CurrentYPosition += column.ElementSpacing
                Next
                o = column.CurrentYPosition

                If n > o Then
                    column.CurrentYPosition = n
                Else
                    column.CurrentYPosition = o
                End If
            End If
        End If

        Return column

    End Function
#End Region

End Class
End Namespace
