' Builds a true/false question. The constructor sets up the question through the base class, then
' creates one choice element per non-empty choice, numbered in sequence. Height depends on the
' layout: layout 0 stacks the choices in one column; any other value splits them into a left and a
' right half and takes the taller half. SetLocation places the question, then positions each
' choice from the ColumnIndex values assigned in the constructor.
Namespace ZallaLor.ValraVo

    Public Class DocumentTrueFalse
        Inherits DocumentItem

        Public Sub New(ByVal objDataItem As TestItem, _
                       ByVal properties As DocumentProperties, _
                       ByVal columnWidth As Integer, _
                       ByVal numberingSpacing As Integer, _
                       ByVal layout As Integer)

            MyType = "True False"
            IsQuestion = True
            Me.NumberingSpacing = numberingSpacing
            QuestionPadding = properties.QuestionItems.QuestionPadding
            Me.Layout = layout

            Dim item As ItemTrueFalse = DirectCast(objDataItem, ItemTrueFalse)
            Dim numberWidth As Integer
            SetupNewQuestion(item, properties, columnWidth)

            numberWidth = InnerColumnWidth
            ' In two-column layout each choice is narrowed, e.g. an inner width of 500 gives
            ' CInt(230.0) = 230.
            If layout = 1 Then numberWidth = CInt(InnerColumnWidth * 0.46)

            Dim choiceElementNumber As String = String.Empty
            Dim choiceCounter As Integer

            For i As Integer = 0 To item.Choices.Count - 1

                ' Choices with empty RTF are skipped, and only kept choices increment the counter,
                ' so numbering stays consecutive: choices 1 and 3 become numbers 1 and 2.
                If item.Choices.Item(i).TextRtf <> String.Empty Then
                    choiceCounter += 1
                    ' The counter is turned into a label using the configured answer-numbering
                    ' style.
                    choiceElementNumber = StringUtilities.GetElementNumberingFromNumber(choiceCounter, properties.QuestionItems.TrueFalse.AnswerNumberingStyle)
                    Dim TFChoice As New DocTrueFalseChoiceElements(properties, choiceElementNumber, item.Choices.Item(i).TextCharacters, numberWidth, item.Choices.Item(i).SelectedKey, Nothing, item.NumberingFont, item.NumberingColor)
                    Me.Elements.Add(TFChoice)
                End If

            Next

            If layout = 0 Then ' One column

                For Each element As DocElement In Me.Elements
                    ' Each choice adds its own height plus element spacing, e.g. two 20-high
                    ' choices with spacing 4 give 48.
                    Me.Height += element.Height + properties.QuestionItems.ElementSpacing
                Next

            Else
                ' Two columns
                Dim leftHeight As Integer
                Dim rightHeight As Integer
                ' Utilities.EvenDistribution decides how many leading elements form the left half;
                ' the remaining elements form the right half.
                Dim leftElementCount As Integer = Utilities.EvenDistribution(Elements.Count, 2)

                ' Left column
                For i As Integer = 0 To leftElementCount - 1
                    ' The ColumnIndex set here is what SetLocation's Select Case uses to place the
                    ' element.
                    Me.Elements.Item(i).ColumnIndex = 1
                    leftHeight += Me.Elements.Item(i).Height + properties.QuestionItems.ElementSpacing
                Next

                ' Right column
                For i As Integer = leftElementCount To Me.Elements.Count - 1
                    Me.Elements.Item(i).ColumnIndex = 2
                    rightHeight += Me.Elements.Item(i).Height + properties.QuestionItems.ElementSpacing
                Next

                If leftHeight > rightHeight Then
                    ' Only the taller half counts, because both halves share the same vertical
                    ' span.
                    Me.Height += leftHeight
                Else
                    Me.Height += rightHeight
                End If

            End If

        End Sub

#Region " SetLocation "

        Public Overrides Function SetLocation(ByVal column As PageColumn, _
                                              ByVal newColumnDelegate As DelegateNewDocumentColumn, _
                                              ByVal previousColumnDelegate As DelegatePreviousDocumentColumn) As PageColumn

            column = MyBase.SetLocation(column, newColumnDelegate, previousColumnDelegate)

            ' Layout 0 is one column. Any other value takes the two-column path, which reads
            ' Elements(0) and, when there is a second choice, Elements(1).
            If Me.Layout = 0 Then

                For i As Integer = 0 To Me.Elements.Count - 1
                    ' In one column, each choice that does not fit moves to a new column on its
                    ' own, unless KeepTogether is set.
                    If Me.Elements(i).Height > column.SpaceRemaining And KeepTogether = False Then
                        column = GetNewColumn(column, newColumnDelegate, False)
                    End If
                    Me.Elements(i).SetLocation(column)
                    column.CurrentYPosition += column.ElementSpacing
                Next

            Else
                ' Two columns
                If KeepTogether = False AndAlso _
                   (Me.Elements(0).Height > column.SpaceRemaining Or _
                    (Me.Elements.Count > 1 AndAlso Me.Elements(1).Height > column.SpaceRemaining)) Then
                    ' Only the first two choices are tested against SpaceRemaining before the
                    ' two-column placement starts.
                    column = GetNewColumn(column, newColumnDelegate, False)
                End If

                Dim leftYPosition As Integer
                Dim leftBottom As Integer

                For i As Integer = 0 To Me.Elements.Count - 1

                    Select Case Me.Elements(i).ColumnIndex

                        Case 1 ' Left column
                            ' The left element's top is remembered so that the right element can
                            ' start at the same height.
                            leftYPosition = column.CurrentYPosition
                            Me.Elements.Item(i).SetLocation(column)
                            ' leftBottom is where the left element ended, used to push the cursor
                            ' below the taller of the two.
                            leftBottom = column.CurrentYPosition

                        Case 2 ' Right column
                            ' The right element starts at half the inner width from the current x.
                            column.CurrentXPosition += InnerColumnWidth \ 2
                            column.CurrentYPosition = leftYPosition
                            Me.Elements.Item(i).SetLocation(column)
                            ' After the right element, the cursor moves to whichever of the two
                            ' ended lower.
                            If leftBottom > column.CurrentYPosition Then column.CurrentYPosition = leftBottom

                    End Select

                Next

                ' Spacing is added once after the two-column block.
                column.CurrentYPosition += column.ElementSpacing

            End If

            Return column

        End Function

#End Region

    End Class

End Namespace
