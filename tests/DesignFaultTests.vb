Namespace ZallaLor.ValraVo.Tests
    ''' <summary>
    ''' The design view's list and commands, and the Design Edit grid, keep the user's edits.
    ''' </summary>
    <Collection("Workspace")>
    Public Class DesignFaultTests

        <Fact>
        Public Sub TickingActiveKeepsTheOpenItemsEdits()
            Workspace.Run(Sub(form)
                              form.NewTest()
                              Dim view As UDesignView = form.CurrentTest.MyDesignView
                              Editing.AddItem(form, "True False")
                              Dim editor As UItemShortAnswer = CType(Editing.AddItem(form, "Short Answer"), UItemShortAnswer)
                              Editing.TypeText(editor.TextQuestion, "Capital of France?")
                              ' Marks other than 1 reload into the editor's box, which updates the marks.
                              editor.TextMarks.Text = "2"
                              ' Unticking row 0 while the Short Answer is the open item must leave
                              ' that item's typed question in place, both in its stored data and
                              ' in the editor still on screen.
                              view.ListViewDesignTestItems.Items(0).Checked = False
                              Assert.False(view.TestItems(0).IsActive)
                              ' Only the active item's marks count, so with the True False item
                              ' off the total is the Short Answer's 2 marks rather than 2 plus 1.
                              Assert.Equal("2", view.TotalMarks)
                              Assert.Equal("Capital of France?", view.TestItems(1).TextString1)
                              Assert.Equal("Capital of France?", CType(view.CurrentUTestItem, UItemShortAnswer).TextQuestion.Text)
                              ' The answer is typed through the editor fetched again from the
                              ' view, so the assertions below show that the same open editor
                              ' survived the first untick.
                              Editing.TypeText(CType(view.CurrentUTestItem, UItemShortAnswer).TextAnswer, "Paris")
                              ' This time the open item's own row is unticked, so the typed answer
                              ' has to reach TextString2 before the item is switched off, and the
                              ' row must stay unticked afterwards.
                              view.ListViewDesignTestItems.Items(1).Checked = False
                              Assert.False(view.TestItems(1).IsActive)
                              Assert.False(view.ListViewDesignTestItems.Items(1).Checked)
                              Assert.Equal("Paris", view.TestItems(1).TextString2)
                              ' With both items inactive no marks are left, so the total drops
                              ' from "2" to "0".
                              Assert.Equal("0", view.TotalMarks)
                          End Sub)
        End Sub

        <Fact>
        Public Sub TheFirstRowStaysSelectedWhenItsEditorRebuildsTheList()
            Workspace.Run(Sub(form)
                              form.NewTest()
                              Dim test As UTestDoc = form.CurrentTest
                              Helpers.AddItems(test, "Matching")
                              ' The Matching item is the open one when its marks change. Per the
                              ' test's name, its editor rebuilds the list at this point, and the
                              ' row selection must survive that.
                              CType(test.MyDesignView.CurrentUTestItem, UItemMatching).TextMarks.Text = "2"
                              Helpers.AddItems(test, "True False")
                              Helpers.SelectRows(test, 0)
                              ' The first row must still be selected after the second item is
                              ' added, because Move Down acts on the selected rows.
                              Assert.True(test.MyDesignView.ListViewDesignTestItems.Items(0).Selected)
                              form.ButtonItemMoveDown.Command.Execute(form.ButtonItemMoveDown)
                              ' Moving row 0 down one place swaps the two items: [Matching, True
                              ' False] becomes [True False, Matching].
                              Assert.Equal({"True False", "Matching"}, Helpers.Types(test))
                          End Sub)
        End Sub

        <Fact>
        Public Sub CutAndPasteKeepTheItemsOrder()
            Workspace.Run(Sub(form)
                              form.NewTest()
                              Dim test As UTestDoc = form.CurrentTest
                              Helpers.AddItems(test, "Multiple Choice", "True False", "Order")
                              Helpers.SelectRows(test, 0, 1)
                              form.ButtonItemCutItem.Command.Execute(form.ButtonItemCutItem)
                              Helpers.SelectRows(test, 0)
                              form.ButtonItemPasteItem.Command.Execute(form.ButtonItemPasteItem)
                              ' Rows 0 and 1 are cut from [Multiple Choice, True False, Order],
                              ' leaving [Order]. With row 0 selected, the paste puts the two rows
                              ' below it in their old order.
                              Assert.Equal({"Order", "Multiple Choice", "True False"}, Helpers.Types(test))

                              ' The open item's typing goes with it when it is cut, and rows pasted above it
                              ' move it down, so a click on another row writes its typing into it alone.
                              Dim view As UDesignView = test.MyDesignView
                              Helpers.SelectRows(test, 2)
                              Editing.TypeText(CType(view.CurrentUTestItem, UItemTrueFalse).TextQuestion, "Typed")
                              form.ButtonItemCutItem.Command.Execute(form.ButtonItemCutItem)
                              Helpers.SelectRows(test, 1)
                              form.ButtonItemPasteItem.Command.Execute(form.ButtonItemPasteItem)
                              ' The True False item was cut from index 2 while open with "Typed"
                              ' unsaved. Pasting it below row 1 brings it back at index 2 with
                              ' that text.
                              Assert.Equal("Typed", view.TestItems(2).TextString1)
                              Helpers.SelectRows(test, 2)
                              Editing.TypeText(CType(view.CurrentUTestItem, UItemTrueFalse).TextQuestion, " Now")
                              Helpers.SelectRows(test, 2, 0)
                              ' The clipboard still holds the cut True False item with "Typed".
                              ' With rows 2 and 0 selected, the copy lands below row 0 at index 1,
                              ' which pushes the open item from index 2 to index 3.
                              form.ButtonItemPasteItem.Command.Execute(form.ButtonItemPasteItem)
                              ' The open item's index follows the shift to 3, so the " Now" typed
                              ' into it is not written into the pasted copy at index 2's old
                              ' position.
                              Assert.Equal(3, view.CurrentDataItemIndex)
                              Helpers.SelectRows(test, 0)
                              ' Clicking row 0 commits the open editor, so only index 3 ends with
                              ' "Typed Now". The pasted copy keeps "Typed" and the other items
                              ' stay empty.
                              Assert.Equal({"", "Typed", "", "Typed Now"}, {view.TestItems(0).TextString1, view.TestItems(1).TextString1, view.TestItems(2).TextString1, view.TestItems(3).TextString1})
                          End Sub)
        End Sub

        <Fact>
        Public Sub UndoAndRedoAMoveRestoreTheOrder()
            Workspace.Run(Sub(form)
                              form.NewTest()
                              Dim test As UTestDoc = form.CurrentTest
                              Helpers.AddItems(test, "Multiple Choice", "True False", "Order")
                              Helpers.SelectRows(test, 1)
                              form.ButtonItemCopyItem.Command.Execute(form.ButtonItemCopyItem)
                              Helpers.SelectRows(test, 2)
                              form.ButtonItemPasteItem.Command.Execute(form.ButtonItemPasteItem)
                              Helpers.SelectRows(test, 3)
                              form.ButtonItemMoveUp.Command.Execute(form.ButtonItemMoveUp)
                              ' Row 1 is copied and pasted below Order, giving [MC, TF, Order,
                              ' TF]. The new last row is then moved up, so the two True False
                              ' items end up next to each other.
                              Assert.Equal({"Multiple Choice", "True False", "True False", "Order"}, Helpers.Types(test))
                              Helpers.ClickItem(form.ButtonItemUndo)
                              ' The first Undo reverses only the move and leaves the pasted item
                              ' last.
                              Assert.Equal({"Multiple Choice", "True False", "Order", "True False"}, Helpers.Types(test))
                              Helpers.ClickItem(form.ButtonItemUndo)
                              ' The second Undo removes the pasted item, bringing back the
                              ' original three.
                              Assert.Equal({"Multiple Choice", "True False", "Order"}, Helpers.Types(test))
                              Helpers.ClickItem(form.ButtonItemRedo)
                              Helpers.ClickItem(form.ButtonItemRedo)
                              ' Two Redos replay the paste and then the move, in that order.
                              Assert.Equal({"Multiple Choice", "True False", "True False", "Order"}, Helpers.Types(test))
                              Helpers.SelectRows(test, 0, 1)
                              form.ButtonItemMoveDown.Command.Execute(form.ButtonItemMoveDown)
                              ' Rows 0 and 1 move down together as a block past the True False at
                              ' index 2: [MC, TF, TF, Order] becomes [TF, MC, TF, Order].
                              Assert.Equal({"True False", "Multiple Choice", "True False", "Order"}, Helpers.Types(test))
                              Helpers.ClickItem(form.ButtonItemUndo)
                              ' One Undo reverses the whole two-row move as a single step.
                              Assert.Equal({"Multiple Choice", "True False", "True False", "Order"}, Helpers.Types(test))
                          End Sub)
        End Sub

        <Fact>
        Public Sub DesignEditMarksZeroMakeASample()
            Workspace.Run(Sub(form)
                              form.NewTest()
                              Helpers.AddItems(form.CurrentTest, "True False", "True False")
                          End Sub)
            Workspace.RunWithDialog(Sub(form) form.ButtonItemDesignEdit.Command.Execute(form.ButtonItemDesignEdit),
                                    Sub(d)
                                        ' The first row's marks cell in the Design Edit grid is
                                        ' set to zero. Apply must carry this into the test.
                                        CType(d, FormTestDesign).DataGridViewX1.Rows(0).Cells(4).Value = "0"
                                        Workspace.Click(d, "Apply")
                                    End Sub)
            Workspace.Run(Sub(form)
                              Dim view As UDesignView = form.CurrentTest.MyDesignView
                              ' Zero marks turn the item into a sample rather than leaving it as a
                              ' question worth 0.
                              Assert.True(view.TestItems(0).IsSample)
                              ' The list's marks column shows "S" for the sample, while the
                              ' untouched second item still shows its 1 mark.
                              Assert.Equal("S", view.ListViewDesignTestItems.Items(0).SubItems(2).Text)
                              Assert.Equal("1", view.ListViewDesignTestItems.Items(1).SubItems(2).Text)
                          End Sub)
        End Sub
    End Class
End Namespace
