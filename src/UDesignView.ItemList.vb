' Keeps the design view's item list and its single item editor in step with the TestItems
' collection. RefreshList rebuilds one list row per non-null item, and the renumbering and
' type-count methods write values back onto the items themselves. ShowItem swaps in an editor
' control matching the current item's type and wires its events to handlers here. Edits flow from
' the editor into TestItems through Update calls, after which the handlers renumber, retotal and
' refresh rows. The flags m_blockListViewItemCheck, m_blockSelectionEvent and m_blockShowItem let
' code change the list or editor without re-entering these handlers.
Namespace ZallaLor.ValraVo
Partial Public Class UDesignView
    Inherits System.Windows.Forms.UserControl

#Region "Private Declarations"


    'Keep track of how many of each item in the item list--


#End Region

#Region "Public Methods"

    ''' <summary>
    ''' Rebuilds every row from TestItems inside BeginUpdate/EndUpdate so the list repaints once.
    ''' The column order built here is relied on elsewhere: index 1 is the running row number, 2 the
    ''' question number (read by ResetListNumbers and SelectQuestions), 3 type and count, 4 to 6
    ''' marks, level and category, 7 the picture indicator and 8 the question text.
    ''' </summary>
    Public Sub RefreshList()
        Me.ListViewDesignTestItems.BeginUpdate()
        Me.ListViewDesignTestItems.Items.Clear()

        ' Counts only non-null items, so a null entry in TestItems gets no row and no number.
        Dim numberCounter As Integer
        Dim picture As String = String.Empty

        If TestItems.Count > 0 Then
            Dim lvItem As ListViewItem = Nothing

            ' Makes the ItemCheck handler return early for any check changes raised while rows are
            ' filled, so building the list never flips IsActive or starts a recalculation.
            m_blockListViewItemCheck = True

            For Each m_testItem As TestItem In Me.TestItems

                If Not m_testItem Is Nothing Then

                    numberCounter += 1


                    lvItem = New ListViewItem
                    picture = m_testItem.ItemHasPicture

                    If m_testItem.IsQuestion Then
                        Dim questionItem As TestQuestionItem
                        questionItem = CType(m_testItem, TestQuestionItem)

                        ' The row number is also stored on the item as ItemNumber, so each rebuild
                        ' renumbers items by their position among non-null entries.
                        questionItem.ItemNumber = numberCounter

                        'Mute item if inactive.

                        If m_testItem.IsActive Then
                            ' Only question rows get an explicit colour; design rows keep the
                            ' list's default colour.
                            lvItem.ForeColor = SystemColors.WindowText
                        Else
                            lvItem.ForeColor = SystemColors.GrayText
                        End If

                        lvItem.Checked = questionItem.IsActive

                        lvItem.SubItems.Add(numberCounter)
                        lvItem.SubItems.Add(questionItem.QuestionNumber)

                        lvItem.SubItems.Add(questionItem.MyTypeAndCount)

                        lvItem.SubItems.Add(questionItem.MarksValue)
                        lvItem.SubItems.Add(questionItem.Level)
                        lvItem.SubItems.Add(questionItem.Category)

                        'Add the picture indicator
                        lvItem.SubItems.Add(picture)

                        ' Only the first text field is shown, trimmed and passed through
                        ' StripReturns so the row stays on one line.
                        lvItem.SubItems.Add(Utilities.StripReturns(questionItem.TextString1.Trim))

                    Else
                        'Not a question item--
                        Dim designItem As TestDesignItem
                        ' Design items leave the question number, marks, level, category and text
                        ' columns empty; SelectQuestions uses the empty column 2 to tell them
                        ' apart from questions.
                        designItem = CType(m_testItem, TestDesignItem)

                        designItem.ItemNumber = numberCounter

                        lvItem.Checked = designItem.IsActive

                        lvItem.SubItems.Add(numberCounter)
                        lvItem.SubItems.Add(String.Empty)
                        lvItem.SubItems.Add(designItem.MyType)
                        lvItem.SubItems.Add(String.Empty)
                        lvItem.SubItems.Add(String.Empty)
                        lvItem.SubItems.Add(String.Empty)

                        'Add the picture indicator
                        lvItem.SubItems.Add(picture)

                        lvItem.SubItems.Add(String.Empty)

                    End If

                    Me.ListViewDesignTestItems.Items.Add(lvItem)

                End If

            Next
            m_blockListViewItemCheck = False

            ' Re-selects the current row after the rebuild. Because the selected index equals
            ' CurrentDataItemIndex, SelectedIndexChanged sees no change and does not reload the
            ' editor.
            If Me.CurrentDataItemIndex >= 0 Then

                If Me.ListViewDesignTestItems.Items.Count > 0 Then
                    If Not Me.ListViewDesignTestItems.Items(Me.CurrentDataItemIndex) Is Nothing Then
                        Me.ListViewDesignTestItems.Items(Me.CurrentDataItemIndex).Selected = True

                        Me.ListViewDesignTestItems.EnsureVisible(CurrentDataItemIndex)

                    End If
                End If
            End If
        End If

        Me.ListViewDesignTestItems.EndUpdate()

    End Sub
#End Region

#Region "Private Methods"

    ''' <summary>
    ''' Turns a row's checkbox into the item's IsActive flag. Returns early while a file loads or
    ''' while code has set m_blockListViewItemCheck.
    ''' </summary>
    Private Sub ListViewDesignTestItems_ItemCheck(ByVal sender As System.Object, _
                                                  ByVal e As System.Windows.Forms.ItemCheckEventArgs) _
                                                  Handles ListViewDesignTestItems.ItemCheck

        If Me.IsLoadingFile Then
            Exit Sub
        End If

        If m_blockListViewItemCheck Then
            Exit Sub
        End If

        ' With several rows selected, the click is cancelled by setting NewValue back to
        ' CurrentValue, so only a single-row selection can toggle activity.
        If Me.ListViewDesignTestItems.SelectedItems.Count > 1 Then
            e.NewValue = e.CurrentValue
            Exit Sub
        End If

        If e.NewValue = CheckState.Checked Then
            TestItems(e.Index).IsActive = True
            Me.ListViewDesignTestItems.Items(e.Index).ForeColor = SystemColors.WindowText
        Else
            TestItems(e.Index).IsActive = False
            Me.ListViewDesignTestItems.Items(e.Index).ForeColor = SystemColors.GrayText
        End If

        ' Order matters: pending editor edits are saved first, then numbers and totals are
        ' recomputed from the new IsActive, and ResetListNumbers writes the numbers into the
        ' existing rows instead of rebuilding the list during this event.
        Me.UpdateCurrentUTestItem()
        Me.ResetQuestionNumbers()
        Me.SetTotalMarks()
        Me.ResetListNumbers()
        ' The reloaded editor's marks leave the rows alone: Mono is still ticking one of them.
        m_blockListViewItemCheck = True
        Me.ShowItem(False)
        m_blockListViewItemCheck = False
        ' ShowItem reloads the editor so it reflects the new active state.
        Me.ToggleRedrawSwitches()


    End Sub

    ''' <summary>
    ''' Opens the editor for the clicked row. The Select methods set m_blockSelectionEvent so
    ''' selecting many rows does not load an editor for each one.
    ''' </summary>
    Private Sub ListViewDesignTestItems_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles ListViewDesignTestItems.SelectedIndexChanged

        If m_blockSelectionEvent Then Exit Sub

        If Me.IsLoadingFile Then
            Exit Sub
        End If

        ' Only a single selection that differs from the current index switches items. Pending
        ' edits are saved against the old index before CurrentDataItemIndex moves.
        If Me.ListViewDesignTestItems.SelectedItems.Count = 1 Then
            If Not Me.ListViewDesignTestItems.SelectedItems(0).Index = Me.CurrentDataItemIndex Then

                Me.UpdateCurrentUTestItem()
                Me.CurrentDataItemIndex = Me.ListViewDesignTestItems.SelectedItems(0).Index

                Call Me.ShowItem(False)


            End If
        End If
    End Sub
    ''' <summary>
    ''' Gives each question its display number. Active non-sample questions are numbered in list
    ''' order, inactive non-sample questions get "X" and samples get "S" whether active or not.
    ''' </summary>
    Public Sub ResetQuestionNumbers()


        Dim questionCounter As Integer
        Dim itemCounterActive As Integer

        For Each testItem As TestItem In Me.TestItems
            If Not testItem Is Nothing Then
                If testItem.IsQuestion Then
                    If testItem.IsActive Then
                        If Not testItem.IsSample Then
                            itemCounterActive += 1
                        End If
                    End If
                End If
            End If
        Next

        'Reset Numbers.

        For Each testItem As TestItem In Me.TestItems
            If Not testItem Is Nothing Then
                If Not testItem.IsQuestion Then

                    If testItem.MyType = "Numbering Restart" Then
                        ' A Numbering Restart item with NumberingRestartNumber N sets the counter
                        ' to N - 1, so the next numbered question gets N. For example, questions A
                        ' and B, then a restart at 10, then C gives 1, 2 and 10.
                        questionCounter = testItem.NumberingRestartNumber - 1
                    End If

                End If

                If testItem.IsQuestion Then
                    If testItem.IsActive Then
                        If Not testItem.IsSample Then
                            questionCounter += 1
                            testItem.QuestionNumber = questionCounter
                        Else
                            testItem.QuestionNumber = "S"
                        End If
                    Else
                        If Not testItem.IsSample Then
                            testItem.QuestionNumber = "X"
                        Else
                            testItem.QuestionNumber = "S"
                        End If
                    End If
                End If


            End If
        Next

    End Sub
    ''' <summary>
    ''' Copies each item's QuestionNumber into column 2 of the row at the same position. It does
    ''' nothing unless TestItems and the list have the same count, since rows are matched purely by
    ''' index.
    ''' </summary>
    Private Sub ResetListNumbers()
        If Me.TestItems.Count > 0 Then
            If Me.TestItems.Count = Me.ListViewDesignTestItems.Items.Count Then

                Dim i As Integer
                Dim lvItem As ListViewItem

                For Each m_testItem As TestItem In Me.TestItems
                    lvItem = Me.ListViewDesignTestItems.Items(i)
                    lvItem.SubItems(2).Text = m_testItem.QuestionNumber
                    i += 1
                Next
            End If
        End If
    End Sub
    ''' <summary>
    ''' Greys every unchecked row and shows checked rows in normal text colour, going by the
    ''' checkbox alone, design rows included.
    ''' </summary>
    Private Sub ResetActiveForeColor()


        For i As Integer = 0 To Me.ListViewDesignTestItems.Items.Count - 1

            Dim lvItem As ListViewItem
            lvItem = Me.ListViewDesignTestItems.Items(i)

            If lvItem.Checked Then
                lvItem.ForeColor = SystemColors.WindowText
            Else
                lvItem.ForeColor = SystemColors.GrayText
            End If
        Next

    End Sub
    ''' <summary>
    ''' Builds the "Type  k/n" labels. It needs two passes because an item's label shows both its
    ''' ordinal among items of its type and the final total for that type, which is known only after
    ''' the first pass.
    ''' </summary>
    Public Sub UpdateItemTypeCounts()

        m_fillInTheBlanksCount = 0
        m_listCount = 0
        m_listWithPromptsCount = 0
        m_longAnswerCount = 0
        m_matchingCount = 0
        m_multipleChoiceCount = 0
        m_orderCount = 0
        m_shortAnswerCount = 0
        m_trueFalseCount = 0
        m_diagramCount = 0
        m_dividerCount = 0
        m_instructionsCount = 0
        m_pictureCount = 0
        m_textBlockCount = 0
        m_sectionTitleCount = 0
        m_pageBreakCount = 0
        m_numberingCount = 0

        'Setup Type Counts.
        For Each testItem As TestItem In Me.TestItems
            If Not testItem Is Nothing Then

                ' Each match bumps that type's counter and stores the running value, so the third
                ' Multiple Choice item gets MyTypeCount 3. An item whose MyType matches no case
                ' keeps its earlier MyTypeCount and label.
                Select Case testItem.MyType

                    Case "Fill-in-the-Blanks"
                        m_fillInTheBlanksCount += 1
                        testItem.MyTypeCount = m_fillInTheBlanksCount
                    Case "List"
                        m_listCount += 1
                        testItem.MyTypeCount = m_listCount
                    Case "List with Prompts"
                        m_listWithPromptsCount += 1
                        testItem.MyTypeCount = m_listWithPromptsCount
                    Case "Long Answer"
                        m_longAnswerCount += 1
                        testItem.MyTypeCount = m_longAnswerCount
                    Case "Matching"
                        m_matchingCount += 1
                        testItem.MyTypeCount = m_matchingCount
                    Case "Multiple Choice"
                        m_multipleChoiceCount += 1
                        testItem.MyTypeCount = m_multipleChoiceCount
                    Case "Order"
                        m_orderCount += 1
                        testItem.MyTypeCount = m_orderCount
                    Case "Short Answer"
                        m_shortAnswerCount += 1
                        testItem.MyTypeCount = m_shortAnswerCount
                    Case "True False"
                        m_trueFalseCount += 1
                        testItem.MyTypeCount = m_trueFalseCount

                    Case "Diagram"
                        m_diagramCount += 1
                        testItem.MyTypeCount = m_diagramCount
                    Case "Divider"
                        m_dividerCount += 1
                        testItem.MyTypeCount = m_dividerCount
                    Case "Instructions"
                        m_instructionsCount += 1
                        testItem.MyTypeCount = m_instructionsCount
                    Case "Text Block"
                        m_textBlockCount += 1
                        testItem.MyTypeCount = m_textBlockCount
                    Case "Picture"
                        m_pictureCount += 1
                        testItem.MyTypeCount = m_pictureCount
                    Case "Section Title"
                        m_sectionTitleCount += 1
                        testItem.MyTypeCount = m_sectionTitleCount
                    Case "Page Break"
                        m_pageBreakCount += 1
                        testItem.MyTypeCount = m_pageBreakCount
                    Case "Numbering Restart"
                        m_numberingCount += 1
                        testItem.MyTypeCount = m_numberingCount


                End Select

            End If
        Next

        'Update the MyTypeAndCount text.
        For Each testItem As TestItem In Me.TestItems
            If Not testItem Is Nothing Then

                ' With three Multiple Choice items, the second becomes "Multiple Choice  2/3",
                ' with two spaces before the count. This is the text RefreshList shows in column 3
                ' for questions.
                Select Case testItem.MyType

                    Case "Fill-in-the-Blanks"
                        testItem.MyTypeAndCount = testItem.MyType & "  " & _
                                                  testItem.MyTypeCount & "/" & _
                                                  m_fillInTheBlanksCount

                    Case "List"
                        testItem.MyTypeAndCount = testItem.MyType & "  " & _
                                                  testItem.MyTypeCount & "/" & _
                                                  m_listCount

                    Case "List with Prompts"
                        testItem.MyTypeAndCount = testItem.MyType & "  " & _
                                                  testItem.MyTypeCount & "/" & _
                                                  m_listWithPromptsCount

                    Case "Long Answer"
                        testItem.MyTypeAndCount = testItem.MyType & "  " & _
                                                  testItem.MyTypeCount & "/" & _
                                                  m_longAnswerCount

                    Case "Matching"
                        testItem.MyTypeAndCount = testItem.MyType & "  " & _
                                                  testItem.MyTypeCount & "/" & _
                                                  m_matchingCount
                    Case "Multiple Choice"
                        testItem.MyTypeAndCount = testItem.MyType & "  " & _
                                                  testItem.MyTypeCount & "/" & _
                                                  m_multipleChoiceCount

                    Case "Order"
                        testItem.MyTypeAndCount = testItem.MyType & "  " & _
                                                  testItem.MyTypeCount & "/" & _
                                                  m_orderCount

                    Case "Short Answer"
                        testItem.MyTypeAndCount = testItem.MyType & "  " & _
                                                  testItem.MyTypeCount & "/" & _
                                                  m_shortAnswerCount
                    Case "True False"
                        testItem.MyTypeAndCount = testItem.MyType & "  " & _
                                                  testItem.MyTypeCount & "/" & _
                                                  m_trueFalseCount

                    Case "Diagram"
                        testItem.MyTypeAndCount = testItem.MyType & "  " & _
                                                  testItem.MyTypeCount & "/" & _
                                                  m_diagramCount
                    Case "Divider"
                        testItem.MyTypeAndCount = testItem.MyType & "  " & _
                                                  testItem.MyTypeCount & "/" & _
                                                  m_dividerCount
                    Case "Instructions"
                        testItem.MyTypeAndCount = testItem.MyType & "  " & _
                                                  testItem.MyTypeCount & "/" & _
                                                  m_instructionsCount

                    Case "Text Block"
                        testItem.MyTypeAndCount = testItem.MyType & "  " & _
                                                  testItem.MyTypeCount & "/" & _
                                                  m_textBlockCount
                    Case "Picture"
                        testItem.MyTypeAndCount = testItem.MyType & "  " & _
                                                  testItem.MyTypeCount & "/" & _
                                                  m_pictureCount
                    Case "Section Title"
                        testItem.MyTypeAndCount = testItem.MyType & "  " & _
                                                  testItem.MyTypeCount & "/" & _
                                                  m_sectionTitleCount
                    Case "Page Break"
                        testItem.MyTypeAndCount = testItem.MyType & "  " & _
                                                  testItem.MyTypeCount & "/" & _
                                                  m_pageBreakCount
                    Case "Numbering Restart"
                        testItem.MyTypeAndCount = testItem.MyType & "  " & _
                                                  testItem.MyTypeCount & "/" & _
                                                  m_numberingCount
                End Select

            End If
        Next

    End Sub

    ''' <summary>
    ''' Selects every row without loading an editor. Focus is set first so the selection is shown
    ''' highlighted; rows that were already selected stay selected.
    ''' </summary>
    Private Sub SelectAll()
        m_blockSelectionEvent = True
        Me.ListViewDesignTestItems.Focus()
        Dim i As Integer

        For i = 0 To Me.ListViewDesignTestItems.Items.Count - 1
            Me.ListViewDesignTestItems.Items(i).Selected = True
        Next
        m_blockSelectionEvent = False

    End Sub

    ''' <summary>
    ''' Selects exactly the checked (active) rows and clears the selection on the rest.
    ''' </summary>
    Private Sub SelectActive()

        m_blockSelectionEvent = True
        Me.ListViewDesignTestItems.Focus()
        Dim i As Integer
        For i = 0 To Me.ListViewDesignTestItems.Items.Count - 1
            If Me.ListViewDesignTestItems.Items(i).Checked Then
                Me.ListViewDesignTestItems.Items(i).Selected = True
            Else
                Me.ListViewDesignTestItems.Items(i).Selected = False
            End If

        Next
        m_blockSelectionEvent = False


    End Sub

    ''' <summary>
    ''' Selects rows whose column 2 (question number) is non-blank, which RefreshList fills only for
    ''' question items.
    ''' </summary>
    Private Sub SelectQuestions()
        m_blockSelectionEvent = True
        Me.ListViewDesignTestItems.Focus()
        Dim i As Integer

        For i = 0 To Me.ListViewDesignTestItems.Items.Count - 1
            If Not Me.ListViewDesignTestItems.Items(i).SubItems(2).Text.Trim = String.Empty Then
                Me.ListViewDesignTestItems.Items(i).Selected = True
            Else
                Me.ListViewDesignTestItems.Items(i).Selected = False
            End If
        Next
        m_blockSelectionEvent = False

    End Sub

    ''' <summary>
    ''' Replaces the editor panel's content with a new editor for the item at CurrentDataItemIndex.
    ''' setInitialFocus decides whether the new editor takes keyboard focus.
    ''' </summary>
    Public Sub ShowItem(ByVal setInitialFocus As Boolean)

        If m_blockShowItem Then Exit Sub

        If Me.TestItems(CurrentDataItemIndex) Is Nothing Then
            Exit Sub
        End If

        Dim testpanelcount As Integer

        ' The old editor is torn down in this order: its handlers are detached so a closing or
        ' disposed editor cannot call back into this view, then commands are unbound, then it is
        ' closed, removed from the panel and disposed.
        If Not Me.CurrentUTestItem Is Nothing Then
            RemoveHandler Me.CurrentUTestItem.UpdateItem, AddressOf UpdateItem
            RemoveHandler Me.CurrentUTestItem.UpdateFilters, AddressOf UpdateFilters
            RemoveHandler Me.CurrentUTestItem.UpdateMarks, AddressOf UpdateMarks
            RemoveHandler Me.CurrentUTestItem.ItemChanged, AddressOf ItemChanged
            RemoveHandler Me.CurrentUTestItem.PictureChanged, AddressOf PictureChanged
            RemoveHandler Me.CurrentUTestItem.AnswerPictureChanged, AddressOf AnswerPictureChanged
            RemoveHandler Me.CurrentUTestItem.RunSpellCheck, AddressOf RunSpellCheck
            RemoveHandler Me.CurrentUTestItem.UpdateNumbering, AddressOf UpdateNumbering

            Me.UnbindItemCommands()
            Me.CurrentUTestItem.Close()

            Me.PanelItems.Controls.Remove(Me.CurrentUTestItem)
            Me.CurrentUTestItem.Dispose()
            Me.CurrentUTestItem = Nothing

            System.GC.Collect()
            testpanelcount = Me.PanelItems.Controls.Count
        End If

        ' The editor class is picked from the item's MyType string, using the same type names as
        ' UpdateItemTypeCounts.
        Select Case Me.TestItems(CurrentDataItemIndex).MyType
            Case "Fill-in-the-Blanks"
                Me.CurrentUTestItem = New UItemFillBlank
            Case "List"
                Me.CurrentUTestItem = New UItemList
            Case "List with Prompts"
                Me.CurrentUTestItem = New UItemListWithPrompts
            Case "Long Answer"
                Me.CurrentUTestItem = New UItemLongAnswer
            Case "Matching"
                Me.CurrentUTestItem = New UItemMatching
            Case "Multiple Choice"
                Me.CurrentUTestItem = New UItemMultipleChoice
            Case "Order"
                Me.CurrentUTestItem = New UItemOrder
            Case "Short Answer"
                Me.CurrentUTestItem = New UItemShortAnswer
            Case "True False"
                Me.CurrentUTestItem = New UItemTrueFalse

            Case "Diagram"
                Me.CurrentUTestItem = New UItemDiagram
            Case "Divider"
                Me.CurrentUTestItem = New UItemDivider
            Case "Instructions"
                Me.CurrentUTestItem = New UItemInstructions

            Case "Text Block"
                Me.CurrentUTestItem = New UItemTextBlock
            Case "Picture"
                Me.CurrentUTestItem = New UItemPicture
            Case "Section Title"
                Me.CurrentUTestItem = New UItemSectionTitle
            Case "Page Break"
                Me.CurrentUTestItem = New UItemPageBreak
            Case "Numbering Restart"
                Me.CurrentUTestItem = New UItemNumbering

        End Select

        ' Handlers are attached before SetValues, so any events the editor raises while loading
        ' already reach this view; this is why ItemCheck sets m_blockListViewItemCheck around its
        ' ShowItem call.
        BindItemCommands()
        AddHandler Me.CurrentUTestItem.UpdateItem, AddressOf UpdateItem
        AddHandler Me.CurrentUTestItem.UpdateFilters, AddressOf UpdateFilters
        AddHandler Me.CurrentUTestItem.UpdateMarks, AddressOf UpdateMarks
        AddHandler Me.CurrentUTestItem.ItemChanged, AddressOf ItemChanged
        AddHandler Me.CurrentUTestItem.PictureChanged, AddressOf PictureChanged
        AddHandler Me.CurrentUTestItem.AnswerPictureChanged, AddressOf AnswerPictureChanged
        AddHandler Me.CurrentUTestItem.RunSpellCheck, AddressOf RunSpellCheck
        AddHandler Me.CurrentUTestItem.UpdateNumbering, AddressOf UpdateNumbering

        ' The editor gets the item's Clone result. Its changes reach TestItems only when an Update
        ' call copies them back: UpdateCurrentUTestItem, UpdateFilters or UpdateMarks.
        Me.CurrentUTestItem.SetValues(CType(Me.TestItems(CurrentDataItemIndex).Clone, TestItem))
        Me.CurrentUTestItem.Dock = DockStyle.Fill

        Me.CurrentUTestItem.Width = Me.PanelItems.Width

        ' The panel is hidden while its controls are cleared and the new editor is added, then
        ' shown again.
        Me.PanelItems.Visible = False

        Me.PanelItems.Controls.Clear()

        Me.PanelItems.Controls.Add(Me.CurrentUTestItem)

        Me.PanelItems.Visible = True

        Me.UpdateNavigationState()
        Me.UpdateSelectionCommandState()
        Me.CurrentUTestItem.PanelVisible()

        If setInitialFocus Then
            Me.CurrentUTestItem.SetFocus()
        End If

    End Sub
    ''' <summary>
    ''' Reacts to any editor change by updating redraw switches, except while a file is loading.
    ''' </summary>
    Private Sub ItemChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not Me.IsLoadingFile Then
            Me.ToggleRedrawSwitches()

        End If
    End Sub
    ''' <summary>
    ''' Marks the editor changed so UpdateCurrentUTestItem saves it, then rebuilds the list so the
    ''' picture indicator column reflects the new picture.
    ''' </summary>
    Private Sub PictureChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.CurrentUTestItem.IsChanged = True
        Me.UpdateCurrentUTestItem()
        Me.RefreshList()
        Me.ToggleRedrawSwitches()
    End Sub

    ''' <summary>
    ''' Same steps as PictureChanged, for the answer picture.
    ''' </summary>
    Private Sub AnswerPictureChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.CurrentUTestItem.IsChanged = True
        Me.UpdateCurrentUTestItem()
        Me.RefreshList()
        Me.ToggleRedrawSwitches()
    End Sub
    ''' <summary>
    ''' General editor update: saves the item and rebuilds every row.
    ''' </summary>
    Private Sub UpdateItem(ByVal sender As Object, ByVal e As System.EventArgs)

        Me.CurrentUTestItem.IsChanged = True
        Me.UpdateCurrentUTestItem()

        Me.RefreshList()
        Me.ToggleRedrawSwitches()

    End Sub

    ''' <summary>
    ''' Saves the editor without checking IsChanged and refreshes only the current row through
    ''' UpdateListValue, not the whole list.
    ''' </summary>
    Private Sub UpdateFilters(ByVal sender As Object, ByVal e As System.EventArgs)
        If Me.TestItems.Count > 0 Then
            Me.TestItems(CurrentDataItemIndex).Update(Me.CurrentUTestItem)
            Me.CurrentUTestItem.IsChanged = False
            Me.UpdateListValue(Me.CurrentDataItemIndex)
        End If
    End Sub
    ''' <summary>
    ''' Renumbers before rebuilding the list so the question number column shows the new numbering.
    ''' </summary>
    Private Sub UpdateNumbering(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.CurrentUTestItem.IsChanged = True
        Me.UpdateCurrentUTestItem()

        Me.ResetQuestionNumbers()

        Me.RefreshList()
        Me.ToggleRedrawSwitches()

    End Sub

    ''' <summary>
    ''' Saves the item, then recomputes numbers and total marks. The list rebuild is skipped while
    ''' m_blockListViewItemCheck is set. The toolbar label then shows the current item's number, for
    ''' example "Number 3", or "Number X" when inactive.
    ''' </summary>
    Private Sub UpdateMarks(ByVal sender As Object, ByVal e As System.EventArgs)
        If Me.TestItems.Count > 0 Then
            Me.TestItems(CurrentDataItemIndex).Update(Me.CurrentUTestItem)
            Me.CurrentUTestItem.IsChanged = False
            Me.ResetQuestionNumbers()
            Me.SetTotalMarks()
            If Not m_blockListViewItemCheck Then Me.RefreshList()
            Me.ToolStripLabelNavigateQuestion.Text = "Number " & Me.TestItems(CurrentDataItemIndex).QuestionNumber
            Me.ToggleRedrawSwitches()
        End If
    End Sub
    ''' <summary>
    ''' Passes the editor's spell-check request on to this view's SpellCheck.
    ''' </summary>
    Private Sub RunSpellCheck(ByVal sender As Object, ByVal e As System.EventArgs)

        Me.SpellCheck()

    End Sub
    ''' <summary>
    ''' Writes editor edits back into TestItems at CurrentDataItemIndex, but only when the editor
    ''' reports IsChanged. It then clears the flag so repeated calls do not save twice, and
    ''' refreshes that row. Callers run it before moving CurrentDataItemIndex so edits land on the
    ''' item they were made to.
    ''' </summary>
    Public Sub UpdateCurrentUTestItem()
        If Not Me.TestItems Is Nothing Then
            If TestItems.Count > 0 Then
                If Not Me.CurrentUTestItem Is Nothing Then
                    If Me.CurrentUTestItem.IsChanged Then
                        Me.TestItems(CurrentDataItemIndex).Update(Me.CurrentUTestItem)
                        Me.CurrentUTestItem.IsChanged = False
                        Me.UpdateListValue(Me.CurrentDataItemIndex)
                    End If
                End If
            End If
        End If

    End Sub
#End Region

End Class
End Namespace
