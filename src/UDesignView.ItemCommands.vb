' Carries out the item-level commands of the test design view on TestItems, the rows of
' ListViewDesignTestItems and the editor CurrentUTestItem: randomizing, moving, cutting, copying,
' pasting and deleting items, spell checking, search, mark totals and font changes. Each
' Create...Command method records the selected row indexes, and copies of items where needed, in a
' command object. It then runs the matching Do... method and hands the command to AddUndo. The
' Undo... method walks the same indexes in the opposite order to restore the list. Each Do and
' Undo method then reruns renumbering, type counts, RefreshList, ToggleRedrawSwitches and
' UpdateNavigationState, so the list view matches the data. Several entry points call
' UpdateCurrentUTestItem before touching the list, so pending editor edits reach TestItems first;
' cut and copy fill FormWorkspace.MyClipboardItems, which the insert command reads.
Option Strict On

Imports ZallaLor.ValraVo.SpellingUtilities

Namespace ZallaLor.ValraVo
Partial Public Class UDesignView
    Inherits System.Windows.Forms.UserControl

#Region "Module level variables"

#End Region

#Region "Test Item Randomization Helper Methods"

    ''' <summary>
    ''' Shuffles the selected rows among their own positions, and/or reorders the elements inside
    ''' selected Multiple Choice, Order and Matching items, as chosen in the dialog. Cancel, or no
    ''' box ticked, leaves without change. ShowItem and ToggleRedrawSwitches run whenever at least
    ''' one box is ticked, even when only elements were randomized.
    ''' </summary>
    Public Sub RandomizeItems()
        'do nothing if no items are selected
        If ListViewDesignTestItems.SelectedItems.Count > 0 Then
            'update listview item
            UpdateCurrentUTestItem()
            ' The dialog is disposed on every path out of this block, including the two Exit Sub
            ' branches.
            Using dialog As FRandomize = New FRandomize
            Dim longCurrentDataItemIndex As Int32
            Dim i, x As Int32
            Dim item As TestItem
            Dim result As DialogResult = dialog.ShowDialog(Me)
            If result = Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If

            If Not dialog.chkTestItems.Checked And Not dialog.chkChoiceElements.Checked And Not dialog.chkOrderElements.Checked _
            And Not dialog.chkMatchElements.Checked Then
                Exit Sub
            End If

            ' longArray holds the data index of each selected row in selection order, and listCopy
            ' holds the matching TestItem in the same slot, so slot x of one pairs with slot x of
            ' the other.
            Dim longArray() As Int32 = Nothing
            Dim listCopy As ListBox = New ListBox
            longCurrentDataItemIndex = ListViewDesignTestItems.SelectedItems(0).Index

            'make a copy of the selected items and store their original index values for re-insertion later
            For x = 0 To ListViewDesignTestItems.SelectedItems.Count - 1
                longCurrentDataItemIndex = ListViewDesignTestItems.SelectedItems(x).Index
                ' ReDim Preserve keeps one slot more than is filled: with 3 selected rows the last
                ' pass sizes it to longArray(3), so UBound is 3 and the trailing slot stays 0. The
                ' reselect loop below stops at UBound - 1 for this reason.
                ReDim Preserve longArray(x + 1)
                longArray(x) = longCurrentDataItemIndex
                item = TestItems(longCurrentDataItemIndex)
                listCopy.Items.Add(item)
            Next

            'randomize choices if necessary
            If dialog.chkChoiceElements.Checked Then
                For x = 0 To listCopy.Items.Count - 1
                    item = CType(listCopy.Items(x), TestItem)
                    If item.MyType = "Multiple Choice" Then
                        item.Randomize()
                    End If
                Next
            End If

            'randomize Order elements if necessary
            If dialog.chkOrderElements.Checked Then
                For x = 0 To listCopy.Items.Count - 1
                    item = CType(listCopy.Items(x), TestItem)
                    If item.MyType = "Order" Then
                        item.Randomize()
                    End If
                Next
            End If

            'randomize Matching elements if necessary
            If dialog.chkMatchElements.Checked Then
                For x = 0 To listCopy.Items.Count - 1
                    item = CType(listCopy.Items(x), TestItem)
                    If item.MyType = "Matching" Then
                        item.Randomize()
                    End If
                Next
            End If

            'randomize items if necessary
            If dialog.chkTestItems.Checked Then
                'shuffle the items first
                listCopy = RandomizeObjects(listCopy)

                'put the shuffled items back into the test item array
                For x = 0 To ListViewDesignTestItems.SelectedItems.Count - 1
                    ' Slot x of the shuffled copy goes to the x-th original row, so only selected
                    ' rows change and every other row stays put. Example: rows 1, 4 and 6 hold A,
                    ' B and C; if the shuffle yields C, A, B then row 1 gets C, row 4 gets A and
                    ' row 6 gets B.
                    longCurrentDataItemIndex = longArray(x)
                    ' Inserting at the index pushes the old item to index + 1, and removing that
                    ' slot leaves the new item in its place, so the list length never changes.
                    item = CType(listCopy.Items(x), TestItem)
                    'insert the randomized element
                    TestItems.Insert(longCurrentDataItemIndex, item)
                    'remove the old element
                    TestItems.Remove(longCurrentDataItemIndex + 1)
                Next

                ' Numbers, totals and type counts are recomputed after the reorder, and
                ' RefreshList rebuilds the rows before the original row positions are reselected.
                ResetQuestionNumbers()
                SetTotalMarks()
                UpdateItemTypeCounts()
                RefreshList()

                For i = 0 To UBound(longArray) - 1
                    ListViewDesignTestItems.Items.Item(longArray(i)).Selected = True
                Next
            End If

            ShowItem(False)
            ToggleRedrawSwitches()
            End Using
        End If
    End Sub

    ''' <summary>
    ''' Runs only when a row is selected and the first selected row is not row 0, so every selected
    ''' row has a slot above it. Indexes are recorded in ascending order, which DoMoveUpCommand
    ''' relies on, and CurrentItemIndex keeps the first selected row. The command runs once here
    ''' before it goes to AddUndo.
    ''' </summary>
    Private Sub CreateMoveItemUpCommand()
        If ListViewDesignTestItems.SelectedItems.Count > 0 AndAlso ListViewDesignTestItems.SelectedItems(0).Index > 0 Then
            Dim command As MoveCommand = New MoveCommand
            command.Name = "MoveUp"
            command.Description = "Move Item Up"
            command.CurrentItemIndex = ListViewDesignTestItems.SelectedItems(0).Index

            Dim longCurrentDataItemIndex As Int32
            Dim x As Int32
            For x = 0 To ListViewDesignTestItems.SelectedItems.Count - 1
                longCurrentDataItemIndex = ListViewDesignTestItems.SelectedItems(x).Index
                command.ItemIndexes.Add(longCurrentDataItemIndex)
            Next
            DoMoveUpCommand(command)
            AddUndo(command)
        End If
    End Sub

    ''' <summary>
    ''' Each recorded row is removed and reinserted one slot higher, walking the indexes upward, so
    ''' a block keeps its inner order. Example: rows 2 and 3 selected in A B C D E; C goes to 1
    ''' giving A C B D E, then D goes to 2 giving A C D B E.
    ''' </summary>
    Public Sub DoMoveUpCommand(ByVal command As MyCommand)
        Dim moveCommand As MoveCommand = CType(command, MoveCommand)

        Dim item As TestItem = Nothing
        Dim previousIndex As Int32
        Dim currentIndex As Int32
        Dim i As Int32

        ' The editor is refreshed and written back before any row moves, so its pending edits stay
        ' with the item they belong to.
        CurrentUTestItem.RefreshItem()

        'update listview item
        UpdateCurrentUTestItem()

        For i = 0 To moveCommand.ItemIndexes.Count - 1
            currentIndex = CType(moveCommand.ItemIndexes(i), Int32)
            item = TestItems(currentIndex)
            'remove the item
            TestItems.Remove(currentIndex)
            'insert above the previous item
            previousIndex = currentIndex - 1
            TestItems.Insert(previousIndex, item)
        Next

        ' The current item follows the first selected row up by one.
        CurrentDataItemIndex = moveCommand.CurrentItemIndex - 1

        ResetQuestionNumbers()
        SetTotalMarks()
        UpdateItemTypeCounts()
        RefreshList()
        ToggleRedrawSwitches()
        UpdateNavigationState()

        ShowItem(False)

        ' Rows are reselected after RefreshList, each at its recorded index minus one.
        For i = 0 To moveCommand.ItemIndexes.Count - 1
            currentIndex = CType(moveCommand.ItemIndexes(i), Int32)
            ListViewDesignTestItems.Items(currentIndex - 1).Selected = True
        Next
    End Sub

    ''' <summary>
    ''' Walks the indexes from last to first, taking the item now one slot above each recorded index
    ''' and putting it back at that index. Continuing the example from A C D B E, index 3 takes D
    ''' from 2 back to 3 (A C B D E), then index 2 takes C from 1 back to 2 (A B C D E). Unlike the
    ''' Do step, it does not write the editor back first.
    ''' </summary>
    Public Sub UndoMoveUpCommand(ByVal command As MyCommand)
        Dim moveCommand As MoveCommand = CType(command, MoveCommand)

        Dim item As TestItem = Nothing
        Dim currentIndex As Int32
        Dim previousIndex As Int32
        Dim i As Int32

        For i = moveCommand.ItemIndexes.Count - 1 To 0 Step -1
            currentIndex = CType(moveCommand.ItemIndexes(i), Int32)
            previousIndex = currentIndex - 1
            item = TestItems(previousIndex)
            'remove the item
            TestItems.Remove(previousIndex)
            TestItems.Insert(currentIndex, item)
        Next

        CurrentDataItemIndex = moveCommand.CurrentItemIndex

        ResetQuestionNumbers()
        SetTotalMarks()
        UpdateItemTypeCounts()
        RefreshList()
        ToggleRedrawSwitches()
        UpdateNavigationState()

        ShowItem(False)

        For i = 0 To moveCommand.ItemIndexes.Count - 1
            currentIndex = CType(moveCommand.ItemIndexes(i), Int32)
            ListViewDesignTestItems.Items(currentIndex).Selected = True
        Next

    End Sub

    ''' <summary>
    ''' Runs only when the last selected row is above the final row. Indexes are recorded from the
    ''' last selected row to the first, so DoMoveDownCommand moves the lowest row first and each row
    ''' then drops past a row that has already moved or is not selected.
    ''' </summary>
    Private Sub CreateMoveItemDownCommand()
        If ListViewDesignTestItems.SelectedItems.Count > 0 AndAlso ListViewDesignTestItems.SelectedItems(ListViewDesignTestItems.SelectedItems.Count - 1).Index < ListViewDesignTestItems.Items.Count - 1 Then
            Dim command As MoveCommand = New MoveCommand
            command.Name = "MoveDown"
            command.Description = "Move Item Down"
            command.CurrentItemIndex = ListViewDesignTestItems.SelectedItems(0).Index

            Dim longCurrentDataItemIndex As Int32
            Dim x As Int32
            For x = ListViewDesignTestItems.SelectedItems.Count - 1 To 0 Step -1
                longCurrentDataItemIndex = ListViewDesignTestItems.SelectedItems(x).Index
                command.ItemIndexes.Add(longCurrentDataItemIndex)
            Next
            DoMoveDownCommand(command)
            AddUndo(command)
        End If
    End Sub

    ''' <summary>
    ''' Removing at an index pulls the next item up into it, and inserting at index + 1 puts the
    ''' moved item just after that item, which swaps it with the row below. Example: rows 2 and 3 of
    ''' A B C D E arrive as 3, 2; D swaps with E giving A B C E D, then C swaps with E giving A B E
    ''' C D.
    ''' </summary>
    Public Sub DoMoveDownCommand(ByVal command As MyCommand)
        Dim moveCommand As MoveCommand = CType(command, MoveCommand)

        Dim item As TestItem = Nothing
        Dim nextIndex As Int32
        Dim currentIndex As Int32
        Dim i As Int32

        CurrentUTestItem.RefreshItem()

        'update listview item
        UpdateCurrentUTestItem()

        For i = 0 To moveCommand.ItemIndexes.Count - 1
            currentIndex = CType(moveCommand.ItemIndexes(i), Int32)
            item = TestItems(currentIndex)
            'remove the item
            TestItems.Remove(currentIndex)
            'insert below the next item
            nextIndex = currentIndex + 1
            TestItems.Insert(nextIndex, item)
        Next

        ' The current item follows the topmost selected row down by one.
        CurrentDataItemIndex = moveCommand.CurrentItemIndex + 1

        ResetQuestionNumbers()
        UpdateItemTypeCounts()
        RefreshList()
        ToggleRedrawSwitches()
        UpdateNavigationState()

        ShowItem(False)

        For i = 0 To moveCommand.ItemIndexes.Count - 1
            currentIndex = CType(moveCommand.ItemIndexes(i), Int32)
            ListViewDesignTestItems.Items(currentIndex + 1).Selected = True
        Next
    End Sub

    ''' <summary>
    ''' Walking the stored list backward visits the rows in ascending order, each time taking the
    ''' item one slot below the recorded index back up to it. From A B E C D, index 2 takes C from 3
    ''' (A B C E D), then index 3 takes D from 4 (A B C D E).
    ''' </summary>
    Public Sub UndoMoveDownCommand(ByVal command As MyCommand)
        Dim moveCommand As MoveCommand = CType(command, MoveCommand)

        Dim item As TestItem = Nothing
        Dim currentIndex As Int32
        Dim nextIndex As Int32
        Dim i As Int32

        For i = moveCommand.ItemIndexes.Count - 1 To 0 Step -1
            currentIndex = CType(moveCommand.ItemIndexes(i), Int32)
            nextIndex = currentIndex + 1
            item = TestItems(nextIndex)
            'remove the item
            TestItems.Remove(nextIndex)
            TestItems.Insert(currentIndex, item)
        Next

        CurrentDataItemIndex = moveCommand.CurrentItemIndex

        ResetQuestionNumbers()
        UpdateItemTypeCounts()
        RefreshList()
        ToggleRedrawSwitches()
        UpdateNavigationState()

        ShowItem(False)

        For i = 0 To moveCommand.ItemIndexes.Count - 1
            currentIndex = CType(moveCommand.ItemIndexes(i), Int32)
            ListViewDesignTestItems.Items(currentIndex).Selected = True
        Next

    End Sub

    ''' <summary>
    ''' Replaces the workspace clipboard with deep copies of the selected rows, in SelectedItems
    ''' order. The test is not changed and no undo command is made; with no selection the clipboard
    ''' is left as it was.
    ''' </summary>
    Private Sub CopyItem()
        Dim longCurrentDataItemIndex As Int32
        Dim clipboardItem As TestItem
        Dim x As Int32
        If ListViewDesignTestItems.SelectedItems.Count > 0 Then

            'update listview item
            UpdateCurrentUTestItem()

            ' Cleared first so a paste gets only this selection. The deep copies mean later edits to
            ' the test do not alter the clipboard, and closing the test disposes no font they hold.
            FormWorkspace.MyClipboardItems.Clear()
            For x = 0 To ListViewDesignTestItems.SelectedItems.Count - 1
                longCurrentDataItemIndex = ListViewDesignTestItems.SelectedItems(x).Index

                'copy item to MyClipboard
                clipboardItem = New TestItem
                clipboardItem = CType(Utilities.DeepClone(TestItems(longCurrentDataItemIndex)), TestItem)

                'add it to clipboard items list
                FormWorkspace.MyClipboardItems.Add(clipboardItem)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Records the selected indexes from last to first, so rows 1 and 3 become [3, 1], with a copy
    ''' of each row in CutItems at the same position. The editor is written back first, so the
    ''' copies carry its pending edits.
    ''' </summary>
    Private Sub CreateCutCommand()
        If ListViewDesignTestItems.SelectedItems.Count > 0 Then
            UpdateCurrentUTestItem()
            Dim command As CutCommand = New CutCommand
            command.Name = "CutItem"
            command.Description = "Cut Item"

            Dim itemIndex As Int32
            Dim x As Int32
            Dim item As TestItem
            For x = ListViewDesignTestItems.SelectedItems.Count - 1 To 0 Step -1
                itemIndex = ListViewDesignTestItems.SelectedItems(x).Index
                command.ItemIndexes.Add(itemIndex)
                item = New TestItem
                item = CType(TestItems(itemIndex).Clone(), TestItem)
                command.CutItems.Add(item)
            Next
            DoCutCommand(command)
            AddUndo(command)
        End If
    End Sub

    ''' <summary>
    ''' Removing in the stored descending order keeps each lower index valid, because removing row 3
    ''' does not shift row 1. Inserting each removed item at the top of the clipboard turns the
    ''' descending walk back into row order, so [3, 1] leaves row 1 before row 3.
    ''' </summary>
    Private Sub DoCutCommand(ByVal command As MyCommand)
        Dim cutCommand As CutCommand = CType(command, CutCommand)

        Dim item As TestItem
        Dim currentIndex As Int32
        Dim i As Int32

        'set MyClipboard
        FormWorkspace.MyClipboardItems.Clear()
        For i = 0 To cutCommand.ItemIndexes.Count - 1
            currentIndex = CType(cutCommand.ItemIndexes(i), Int32)
            'copy item to MyClipboard
            item = New TestItem
            item = CType(TestItems(currentIndex).Clone(), TestItem)

            'add it to the top of the clipboard items list, which keeps the rows' order
            FormWorkspace.MyClipboardItems.Insert(0, item)

            TestItems.Remove(currentIndex)
        Next

        ' The current index is clamped into the shortened list. When the list is now empty it
        ' becomes -1 and then 0, and the editor is hidden instead of showing an item.
        If CurrentDataItemIndex >= TestItems.Count Then
            CurrentDataItemIndex = TestItems.Count - 1
        End If
        If CurrentDataItemIndex < 0 Then
            CurrentDataItemIndex = 0
        End If
        If TestItems.Count > 0 Then
            ShowItem(False)
        Else
            CurrentUTestItem.Visible = False
        End If
        ResetQuestionNumbers()
        SetTotalMarks()
        UpdateItemTypeCounts()
        RefreshList()
        ToggleRedrawSwitches()
        UpdateNavigationState()
    End Sub

    ''' <summary>
    ''' Walks the stored list backward, so rows go back in ascending order: [3, 1] inserts row 1
    ''' first and then row 3, and each insert lands at its recorded position because every lower row
    ''' is already back. Each reinsertion is a fresh clone, leaving the copy in CutItems unchanged.
    ''' The clipboard is not restored.
    ''' </summary>
    Private Sub UndoCutCommand(ByVal command As MyCommand)
        Dim cutCommand As CutCommand = CType(command, CutCommand)

        Dim currentIndex As Int32
        Dim item As TestItem
        Dim i As Int32

        For i = cutCommand.ItemIndexes.Count - 1 To 0 Step -1
            currentIndex = CType(cutCommand.ItemIndexes(i), Int32)
            item = New TestItem
            item = CType(cutCommand.CutItems(i).Clone(), TestItem)
            TestItems.Insert(currentIndex, item)
        Next

        ' Only a negative current index is corrected here; the list has only grown, so an index
        ' that was in range before stays in range.
        If CurrentDataItemIndex < 0 Then
            CurrentDataItemIndex = 0
        End If

        ShowItem(False)

        ResetQuestionNumbers()
        SetTotalMarks()
        UpdateItemTypeCounts()
        RefreshList()
        ToggleRedrawSwitches()
        UpdateNavigationState()

    End Sub

    ''' <summary>
    ''' Builds the paste command with one deep copy and one target index per clipboard item. Indexes
    ''' are consecutive, starting just after the first selected row, or else at the end: first
    ''' selected row 2 and three clipboard items give 3, 4, 5. With no selection both branches give
    ''' the current row count, 0 for an empty list. An empty clipboard gives a command with no items
    ''' that still refreshes the view and goes to AddUndo.
    ''' </summary>
    Private Sub CreateInsertCommand()
        Dim command As InsertCommand = New InsertCommand
        command.Name = "InsertItem"
        command.Description = "Insert Item"

        Dim itemIndex As Int32
        Dim x As Int32
        Dim item As TestItem
        ' The command holds deep copies of the clipboard items: pasting twice gives separate items,
        ' and they share no font with the clipboard, which closing this test would dispose.
        For Each clipboardItem As TestItem In FormWorkspace.MyClipboardItems
            item = New TestItem
            item = CType(Utilities.DeepClone(clipboardItem), TestItem)
            command.Items.Add(item)
        Next

        'if there is a selected item then insert after the selected item
        If ListViewDesignTestItems.SelectedItems.Count > 0 Then
            itemIndex = ListViewDesignTestItems.SelectedItems(0).Index + 1
        Else
            'nothing selected, so add the items at the end of the list
            If ListViewDesignTestItems.Items.Count > 0 Then
                itemIndex = ListViewDesignTestItems.Items.Count
            Else
                itemIndex = 0
            End If
        End If

        For x = 0 To command.Items.Count - 1
            command.ItemIndexes.Add(itemIndex)
            itemIndex += 1
        Next

        DoInsertCommand(command)
        AddUndo(command)
    End Sub

    ''' <summary>
    ''' Inserts in ascending order, so each index already counts the rows inserted before it: 3, 4,
    ''' 5 put the three items in one block after row 2. Each insert uses a clone of the command's
    ''' copy, which stays unchanged.
    ''' </summary>
    Private Sub DoInsertCommand(ByVal command As MyCommand)
        Dim insertCommand As InsertCommand = CType(command, InsertCommand)

        Dim currentIndex As Int32
        Dim item As TestItem
        Dim i As Int32

        For i = 0 To insertCommand.ItemIndexes.Count - 1
            currentIndex = CType(insertCommand.ItemIndexes(i), Int32)

            item = New TestItem
            item = CType(insertCommand.Items(i).Clone(), TestItem)
            TestItems.Insert(currentIndex, item)
            ' The open item moves down with the rows inserted above it.
            If CurrentUTestItem IsNot Nothing AndAlso CurrentUTestItem.Visible AndAlso currentIndex <= CurrentDataItemIndex Then CurrentDataItemIndex += 1
        Next

        If CurrentDataItemIndex < 0 Then
            CurrentDataItemIndex = 0
        End If

        ' An item that is already shown stays shown. ShowItem runs only when the editor holds
        ' none or is hidden, as in a test whose items were all removed.
        If CurrentUTestItem Is Nothing OrElse Not CurrentUTestItem.Visible Then
            ShowItem(False)
        End If
        ResetQuestionNumbers()
        SetTotalMarks()
        UpdateItemTypeCounts()
        RefreshList()
        ToggleRedrawSwitches()
        UpdateNavigationState()
    End Sub

    ''' <summary>
    ''' Removes the recorded indexes from last to first, 5, 4, 3 in the example, so no removal
    ''' shifts a row still to be removed. The current index is then clamped as after a cut, and the
    ''' editor is hidden when no rows remain.
    ''' </summary>
    Private Sub UndoInsertCommand(ByVal command As MyCommand)
        Dim deleteCommand As InsertCommand = CType(command, InsertCommand)

        Dim currentIndex As Int32
        Dim i As Int32

        For i = deleteCommand.ItemIndexes.Count - 1 To 0 Step -1
            currentIndex = CType(deleteCommand.ItemIndexes(i), Int32)

            TestItems.Remove(currentIndex)
        Next

        If CurrentDataItemIndex >= TestItems.Count Then
            CurrentDataItemIndex = TestItems.Count - 1
        End If
        If CurrentDataItemIndex < 0 Then
            CurrentDataItemIndex = 0
        End If
        If TestItems.Count > 0 Then
            ShowItem(False)
        Else
            CurrentUTestItem.Visible = False
        End If
        ResetQuestionNumbers()
        SetTotalMarks()
        UpdateItemTypeCounts()
        RefreshList()
        ToggleRedrawSwitches()
        UpdateNavigationState()

    End Sub

    ''' <summary>
    ''' Records rows the same way as a cut, with descending indexes paired with copies in
    ''' DeletedItems, but the clipboard is not touched. The editor is not written back first, so the
    ''' copies hold the items as stored in TestItems.
    ''' </summary>
    Private Sub CreateDeleteCommand()
        If ListViewDesignTestItems.SelectedItems.Count > 0 Then
            Dim command As DeleteCommand = New DeleteCommand
            command.Name = "DeleteItem"
            command.Description = "Delete Item"

            Dim itemIndex As Int32
            Dim x As Int32
            Dim item As TestItem
            For x = ListViewDesignTestItems.SelectedItems.Count - 1 To 0 Step -1
                itemIndex = ListViewDesignTestItems.SelectedItems(x).Index
                command.ItemIndexes.Add(itemIndex)
                item = New TestItem
                item = CType(TestItems(itemIndex).Clone(), TestItem)
                command.DeletedItems.Add(item)
            Next
            DoDeleteCommand(command)
            AddUndo(command)
        End If
    End Sub

    ''' <summary>
    ''' Removes in the stored descending order so lower indexes stay valid, then clamps the current
    ''' index to the shorter list and hides the editor if nothing is left.
    ''' </summary>
    Private Sub DoDeleteCommand(ByVal command As MyCommand)
        Dim deleteCommand As DeleteCommand = CType(command, DeleteCommand)

        Dim currentIndex As Int32
        Dim i As Int32

        For i = 0 To deleteCommand.ItemIndexes.Count - 1
            currentIndex = CType(deleteCommand.ItemIndexes(i), Int32)

            TestItems.Remove(currentIndex)
        Next

        If CurrentDataItemIndex >= TestItems.Count Then
            CurrentDataItemIndex = TestItems.Count - 1
        End If
        If CurrentDataItemIndex < 0 Then
            CurrentDataItemIndex = 0
        End If
        If TestItems.Count > 0 Then
            ShowItem(False)
        Else
            CurrentUTestItem.Visible = False
        End If
        ResetQuestionNumbers()
        SetTotalMarks()
        UpdateItemTypeCounts()
        RefreshList()
        ToggleRedrawSwitches()
        UpdateNavigationState()
    End Sub

    ''' <summary>
    ''' Rebuilds the rows in ascending order from clones of DeletedItems, as UndoCutCommand does.
    ''' </summary>
    Private Sub UndoDeleteCommand(ByVal command As MyCommand)
        Dim deleteCommand As DeleteCommand = CType(command, DeleteCommand)

        Dim currentIndex As Int32
        Dim item As TestItem
        Dim i As Int32

        For i = deleteCommand.ItemIndexes.Count - 1 To 0 Step -1
            currentIndex = CType(deleteCommand.ItemIndexes(i), Int32)
            item = New TestItem
            item = CType(deleteCommand.DeletedItems(i).Clone(), TestItem)
            TestItems.Insert(currentIndex, item)
        Next

        If CurrentDataItemIndex < 0 Then
            CurrentDataItemIndex = 0
        End If

        ShowItem(False)

        ResetQuestionNumbers()
        SetTotalMarks()
        UpdateItemTypeCounts()
        RefreshList()
        ToggleRedrawSwitches()
        UpdateNavigationState()

    End Sub

#End Region

#Region "Spelling and Search Helper Methods"

    ''' <summary>
    ''' Checks the open item; then, if the user agrees, it walks the items below it and then those
    ''' above it, wrapping round. An interactive check runs only on items whose PreSpellCheck
    ''' returns True. ChangeAllList and IgnoreList are cleared at the start, so choices last only
    ''' within one run. Cancel in any later check ends the run at once, skipping the completion
    ''' message and ToggleRedrawSwitches.
    ''' </summary>
    Public Sub SpellCheck()
        If ListViewDesignTestItems.Items.Count > 0 Then
            ' The starting index is saved because MoveTo changes CurrentDataItemIndex inside the
            ' loops. The first loop's bounds are fixed when it starts, so it still covers every
            ' item after the starting one.
            Dim CurrentItem As Int32 = CurrentDataItemIndex
            ChangeAllList.Clear()
            IgnoreList.Clear()

            Dim result As DialogResult = CurrentUTestItem.SpellCheck()
            ' The open item is marked changed whatever the dialog returned, before it is written
            ' back.
            CurrentUTestItem.IsChanged = True

            'update listview item
            UpdateCurrentUTestItem()

            If result <> Windows.Forms.DialogResult.Cancel Then
                If ShowQuestionMessageYesNo(Me, My.Resources.stringSpellCheckFinishedTestItem) = Windows.Forms.DialogResult.Yes Then
                    'loop through pre-spell-check all of the items after the current one
                    For i As Int32 = CurrentDataItemIndex + 1 To ListViewDesignTestItems.Items.Count - 1
                        ' Example: starting at item 4 of 7, items 5 and 6 are visited here, and
                        ' the second loop then visits items 0 to 3.
                        If TestItems(i).PreSpellCheck() Then
                            'the user has edited this one so set it as current and show it for the parallel spell-check
                            MoveTo(i)
                            result = CurrentUTestItem.SpellCheck()
                            If result = Windows.Forms.DialogResult.Cancel Then
                                Exit Sub
                            End If
                        End If
                    Next

                    'pre-spell-check any prior edited items if necessary
                    If CurrentItem > 0 Then
                        'loop through pre-spell-check all of the items prior to the current one
                        For i As Int32 = 0 To CurrentItem - 1
                            If TestItems(i).PreSpellCheck() Then
                                'the user has edited this one so set it as current and show it for the parallel spell-check
                                MoveTo(i)
                                result = CurrentUTestItem.SpellCheck()
                                If result = Windows.Forms.DialogResult.Cancel Then
                                    Exit Sub
                                End If
                            End If
                        Next
                    End If

                    'tell user the spell checking process is complete
                    ShowInfoMessage(My.Resources.stringSpellCheckComplete)
                End If
            End If
            ToggleRedrawSwitches()
        End If
    End Sub

    ''' <summary>
    ''' Only the open editor reloads its spell checker here; with no editor, nothing happens.
    ''' </summary>
    Public Sub ChangeSpellingDictionary()
        If CurrentUTestItem IsNot Nothing Then
            CurrentUTestItem.LoadSpellchecker()
        End If
    End Sub

    Public Sub SetAutoSpellCheck()
        If CurrentUTestItem IsNot Nothing Then
            CurrentUTestItem.SetAutoSpellCheck()
        End If
    End Sub

    ''' <summary>
    ''' Saves the editor, then opens the search form modeless with the workspace form as owner, so
    ''' work can go on while it is open. Nothing opens when no row is selected.
    ''' </summary>
    Public Sub Search()
        If ListViewDesignTestItems.SelectedItems.Count > 0 Then
            'update listview item
            UpdateCurrentUTestItem()
            Dim searchForm As FormSearch = New FormSearch(Me)
            searchForm.Show(FormWorkspace)
        End If
    End Sub

    ''' <summary>
    ''' The editor is saved before the index changes, so its edits go to the item it was showing and
    ''' not to the new one. itemNumber is a zero-based index into TestItems.
    ''' </summary>
    Public Sub MoveTo(ByVal itemNumber As Int32)
        'update listview item
        UpdateCurrentUTestItem()

        CurrentDataItemIndex = itemNumber

        ShowItem(False)

        RefreshList()
    End Sub

    ''' <summary>
    ''' Sums MarksValue over active question items that are not samples; blanks and text that
    ''' Decimal.TryParse rejects in the current culture add nothing. Example: marks "2", " 1.5 " and
    ''' "abc" give 3.5, stored as text in TotalMarks and sent to the workspace. With no qualifying
    ''' items the total is "0".
    ''' </summary>
    Public Sub SetTotalMarks()
        Dim item As TestItem
        Dim total As Decimal
        Dim subTotal As Decimal
        For Each item In TestItems
            If item IsNot Nothing Then
                If item.IsQuestion AndAlso item.IsActive AndAlso Not item.IsSample Then
                    If item.MarksValue <> String.Empty Then
                        If Decimal.TryParse(item.MarksValue.Trim(), subTotal) Then
                            total += subTotal
                        End If
                    End If
                End If
            End If
        Next
        TotalMarks = CStr(total)
        FormWorkspace.UpdateTotalMarks(TotalMarks)
    End Sub

#End Region

    ''' <summary>
    ''' Renumbers every Fill-in-the-Blanks item, then redisplays the current item so the editor
    ''' shows the new numbering.
    ''' </summary>
    Public Sub UpdateFillBlankStyle()
        PauseForEvents(100)
        Dim item As TestItem
        For Each item In TestItems
            If item.MyType = "Fill-in-the-Blanks" Then
                item.UpdateNumberingStyle()
            End If
        Next

        ShowItem(False)
    End Sub

    ''' <summary>
    ''' Nothing changes unless the dialog returns OK. ApplyCurrentFontChanges sets the Current...
    ''' fonts and colours first, and ApplyFontChanges then reads those values to restyle the items,
    ''' so swapping the two would apply the old fonts. Each call gets its own clone of NewFont, so
    ''' no two receivers share one Font object.
    ''' </summary>
    Private Sub ChangeFont()
        Using formDialog As FormFontFormat = New FormFontFormat
        Dim result As DialogResult = formDialog.ShowDialog
        If result = Windows.Forms.DialogResult.OK Then
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            System.Windows.Forms.Cursor.Show()
            Dim applyChangeTo As FormatChangeInfo = formDialog.ApplyChangeTo

            ApplyCurrentFontChanges(applyChangeTo, CType(formDialog.NewFont.Clone(), Font), formDialog.NewColor)

            ApplyDefaultFontChanges(applyChangeTo, CType(formDialog.NewFont.Clone(), Font), formDialog.NewColor)

            ApplyFontChanges(applyChangeTo)

            UpdateCurrentItem()

            DocumentMustRedraw = True
            AnswerSheetMustRedraw = True

            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        End If
        End Using

    End Sub

    ''' <summary>
    ''' Writes the open editor back into its TestItem first and clears IsChanged, so the restyle
    ''' works on the current edits. Each item with text then gets the current font and colour of its
    ''' category where that category is ticked. Questions take text, numbering and marks separately;
    ''' other items are picked by MyType, and types not named here are left alone.
    ''' </summary>
    Private Sub ApplyFontChanges(ByVal applyChangeTo As FormatChangeInfo)
        If TestItems.Count > 0 Then
            TestItems(CurrentDataItemIndex).Update(CurrentUTestItem)
            CurrentUTestItem.IsChanged = False
        End If

        Dim item As TestItem
        For Each item In TestItems
            If item.HasText Then
                If item.IsQuestion Then
                    If applyChangeTo.Questions Then
                        item.ChangeTextFontAndColor(CType(CurrentQuestionsFont.Clone(), Font), CurrentQuestionsColor)
                        item.ApplyFontChangeToText(applyChangeTo, CType(CurrentQuestionsFont.Clone(), Font), CurrentQuestionsColor)
                    End If
                    If applyChangeTo.Numbering Then
                        item.ChangeNumberingFontAndColor(CType(CurrentNumberingFont.Clone(), Font), CurrentNumberingColor)
                    End If
                    If applyChangeTo.Marks Then
                        item.ChangeMarksFontAndColor(CType(CurrentMarksFont.Clone(), Font), CurrentMarksColor)
                    End If
                Else
                    If item.MyType = "Section Title" Then
                        If applyChangeTo.SectionTitles Then
                            item.ChangeTextFontAndColor(CType(CurrentSectionTitlesFont.Clone(), Font), CurrentSectionTitlesColor)
                            item.ApplyFontChangeToText(applyChangeTo, CType(CurrentSectionTitlesFont.Clone(), Font), CurrentSectionTitlesColor)
                        End If
                    ElseIf item.MyType = "Instructions" Then
                        If applyChangeTo.Instructions Then
                            item.ChangeTextFontAndColor(CType(CurrentInstructionsFont.Clone(), Font), CurrentInstructionsColor)
                            item.ApplyFontChangeToText(applyChangeTo, CType(CurrentInstructionsFont.Clone(), Font), CurrentInstructionsColor)
                        End If
                    ElseIf item.MyType = "Picture" Then
                        If applyChangeTo.PictureCaptions Then
                            item.ChangeTextFontAndColor(CType(CurrentPictureCaptionsFont.Clone(), Font), CurrentPictureCaptionsColor)
                            item.ApplyFontChangeToText(applyChangeTo, CType(CurrentPictureCaptionsFont.Clone(), Font), CurrentPictureCaptionsColor)
                        End If
                    ElseIf item.MyType = "Text Block" Then
                        If applyChangeTo.TextBlocks Then
                            item.ChangeTextFontAndColor(CType(CurrentTextBlocksFont.Clone(), Font), CurrentTextBlocksColor)
                            item.ApplyFontChangeToText(applyChangeTo, CType(CurrentTextBlocksFont.Clone(), Font), CurrentTextBlocksColor)
                        End If
                    End If
                End If
            End If
        Next
    End Sub


    ''' <summary>
    ''' Updates the stored font and colour of each ticked category independently. A font is replaced
    ''' only when GetDefaultFont returns one, and a colour only when ApplyColor is set. Being
    ''' Shared, it reaches the Current... values without an instance of this control, so those
    ''' values are not per-control state.
    ''' </summary>
    Private Shared Sub ApplyCurrentFontChanges(ByVal applyChangeTo As FormatChangeInfo, ByVal newFont As Font, ByVal newColor As Color)
        Dim defaultFont As Font = Nothing

        If applyChangeTo.SectionTitles Then
            defaultFont = GetDefaultFont(applyChangeTo, newFont, CurrentSectionTitlesFont)
            If defaultFont IsNot Nothing Then
                CurrentSectionTitlesFont = defaultFont
            End If
            If applyChangeTo.ApplyColor Then
                CurrentSectionTitlesColor = newColor
            End If
        End If
        If applyChangeTo.Instructions Then
            defaultFont = GetDefaultFont(applyChangeTo, newFont, CurrentInstructionsFont)
            If defaultFont IsNot Nothing Then
                CurrentInstructionsFont = defaultFont
            End If
            If applyChangeTo.ApplyColor Then
                CurrentInstructionsColor = newColor
            End If
        End If
        If applyChangeTo.PictureCaptions Then
            defaultFont = GetDefaultFont(applyChangeTo, newFont, CurrentPictureCaptionsFont)
            If defaultFont IsNot Nothing Then
                CurrentPictureCaptionsFont = defaultFont
            End If
            If applyChangeTo.ApplyColor Then
                CurrentPictureCaptionsColor = newColor
            End If
        End If
        If applyChangeTo.TextBlocks Then
            defaultFont = GetDefaultFont(applyChangeTo, newFont, CurrentTextBlocksFont)
            If defaultFont IsNot Nothing Then
                CurrentTextBlocksFont = defaultFont
            End If
            If applyChangeTo.ApplyColor Then
                CurrentTextBlocksColor = newColor
            End If
        End If
        If applyChangeTo.Questions Then
            defaultFont = GetDefaultFont(applyChangeTo, newFont, CurrentQuestionsFont)
            If defaultFont IsNot Nothing Then
                CurrentQuestionsFont = defaultFont
            End If
            If applyChangeTo.ApplyColor Then
                CurrentQuestionsColor = newColor
            End If
        End If
        If applyChangeTo.Numbering Then
            defaultFont = GetDefaultFont(applyChangeTo, newFont, CurrentNumberingFont)
            If defaultFont IsNot Nothing Then
                CurrentNumberingFont = defaultFont
            End If
            If applyChangeTo.ApplyColor Then
                CurrentNumberingColor = newColor
            End If
        End If
        If applyChangeTo.Marks Then
            defaultFont = GetDefaultFont(applyChangeTo, newFont, CurrentMarksFont)
            If defaultFont IsNot Nothing Then
                CurrentMarksFont = defaultFont
            End If
            If applyChangeTo.ApplyColor Then
                CurrentMarksColor = newColor
            End If
        End If
    End Sub

End Class
End Namespace
