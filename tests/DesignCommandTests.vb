Imports System.IO

Namespace ZallaLor.ValraVo.Tests
    ''' <summary>
    ''' The design commands reached from the main window's bars, run on the current test.
    ''' </summary>
    <Collection("Workspace")>
    Public Class DesignCommandTests

        <Fact>
        Public Sub UndoAndRedoADeleteThroughTheButtons()
            Workspace.Run(Sub(form)
                              form.NewTest()
                              Dim test As UTestDoc = form.CurrentTest
                              Helpers.AddItems(test, "Multiple Choice", "True False")
                              ' Adding items leaves Undo unavailable; only the delete below makes
                              ' it available.
                              Assert.False(form.ButtonItemUndo.Enabled)
                              Helpers.SelectRows(test, 0)
                              ' Delete acts on the selected rows, here only row 0, which holds the
                              ' multiple-choice item.
                              form.ButtonItemDeleteItem.Command.Execute(form.ButtonItemDeleteItem)
                              Assert.Equal({"True False"}, Helpers.Types(test))
                              Assert.True(form.ButtonItemUndo.Enabled)
                              Assert.False(form.ButtonItemRedo.Enabled)
                              Helpers.ClickItem(form.ButtonItemUndo)
                              ' Undo puts the deleted item back at its former place, row 0.
                              Assert.Equal({"Multiple Choice", "True False"}, Helpers.Types(test))
                              Assert.False(form.ButtonItemUndo.Enabled)
                              Assert.True(form.ButtonItemRedo.Enabled)
                              Helpers.ClickItem(form.ButtonItemRedo)
                              Assert.Equal({"True False"}, Helpers.Types(test))
                              ' Undo and Redo keep what was typed into the open item.
                              Editing.TypeText(CType(test.MyDesignView.CurrentUTestItem, UItemTrueFalse).TextQuestion, "U1")
                              Helpers.ClickItem(form.ButtonItemUndo)
                              Helpers.SelectRows(test, 1)
                              Editing.TypeText(CType(test.MyDesignView.CurrentUTestItem, UItemTrueFalse).TextQuestion, " R1")
                              Helpers.ClickItem(form.ButtonItemRedo)
                              Assert.Equal("U1 R1", test.MyDesignView.TestItems(0).TextString1)
                          End Sub)
        End Sub

        <Fact>
        Public Sub CutPasteDeleteAndMoveItems()
            Workspace.Run(Sub(form)
                              form.NewTest()
                              Dim test As UTestDoc = form.CurrentTest
                              Helpers.AddItems(test, "Multiple Choice", "True False", "Order")
                              Helpers.SelectRows(test, 0)
                              ' Move Down on row 0 swaps it with row 1, so MC, TF, Order becomes
                              ' TF, MC, Order.
                              form.ButtonItemMoveDown.Command.Execute(form.ButtonItemMoveDown)
                              Assert.Equal({"True False", "Multiple Choice", "Order"}, Helpers.Types(test))
                              Helpers.SelectRows(test, 2)
                              ' Move Up on row 2 swaps it with row 1, giving TF, Order, MC.
                              form.ButtonItemMoveUp.Command.Execute(form.ButtonItemMoveUp)
                              Assert.Equal({"True False", "Order", "Multiple Choice"}, Helpers.Types(test))
                              Helpers.SelectRows(test, 0)
                              ' Cut removes the true-false item and holds it for the paste below.
                              form.ButtonItemCutItem.Command.Execute(form.ButtonItemCutItem)
                              Assert.Equal({"Order", "Multiple Choice"}, Helpers.Types(test))
                              Helpers.SelectRows(test, 1)
                              ' The paste lands after the selected row 1, which here is at the
                              ' end.
                              form.ButtonItemPasteItem.Command.Execute(form.ButtonItemPasteItem)
                              Assert.Equal({"Order", "Multiple Choice", "True False"}, Helpers.Types(test))
                              Helpers.SelectRows(test, 0)
                              form.ButtonItemDeleteItem.Command.Execute(form.ButtonItemDeleteItem)
                              Assert.Equal({"Multiple Choice", "True False"}, Helpers.Types(test))
                              ' The list view must shrink along with the item collection.
                              Assert.Equal(2, test.MyDesignView.ListViewDesignTestItems.Items.Count)
                              ' A paste into the emptied test, and its Redo after an Undo, open the pasted item.
                              Helpers.SelectRows(test, 0, 1)
                              form.ButtonItemDeleteItem.Command.Execute(form.ButtonItemDeleteItem)
                              ' Deleting both rows empties the test, and the paste still has the
                              ' cut true-false item to insert.
                              form.ButtonItemPasteItem.Command.Execute(form.ButtonItemPasteItem)
                              Helpers.ClickItem(form.ButtonItemUndo)
                              Helpers.ClickItem(form.ButtonItemRedo)
                              Assert.Equal({"True False"}, Helpers.Types(test))
                              ' The navigator label and the editor's visibility show that the
                              ' pasted item is the open one after Redo.
                              Assert.Equal("1 of 1", test.MyDesignView.ToolStripLabelNavigatePosition.Text)
                              Assert.True(test.MyDesignView.CurrentUTestItem.Visible)
                          End Sub)
        End Sub

        <Fact>
        Public Sub ImportMultipleChoiceFromATextFile()
            Dim file As String = Path.Combine(Path.GetTempPath(), "valravo-import.txt")
            ' Each line is a question followed by choices split by a bar, and @ marks a key. The
            ' blank line yields no item, so four lines give three questions.
            IO.File.WriteAllText(file, "What is 2+2?|3|@4|5" & vbCrLf & vbCrLf & "Capital of France?|@Paris|Rome" & vbCrLf & "Which is the empty set?|@{}|{0}|{1, 2}" & vbCrLf)
            Dim test As UTestDoc = Nothing
            Workspace.Run(Sub(form)
                              form.NewTest()
                              test = form.CurrentTest
                          End Sub)
            ' The import raises two dialogs in turn: the first is answered with Continue and the
            ' second is handed the file.
            Workspace.RunWithDialog(Sub(form) Helpers.ClickItem(form.ButtonItemImport),
                                    Sub(d) Workspace.Click(d, "Continue"),
                                    Sub(d) Helpers.ChooseFile(d, file))
            Workspace.Run(Sub(form)
                              Dim items As ItemMultipleChoice() = test.MyDesignView.TestItems.Cast(Of ItemMultipleChoice).ToArray()
                              Assert.Equal({"What is 2+2?", "Capital of France?", "Which is the empty set?"}, items.Select(Function(i) i.TextString1))
                              Assert.Equal({"3", "4", "5"}, items(0).Choices.Cast(Of ChoiceItem).Select(Function(c) c.TextString))
                              Assert.Equal({False, True, False}, items(0).Choices.Cast(Of ChoiceItem).Select(Function(c) c.SelectedKey))
                              Assert.True(items(1).Choices(0).SelectedKey)
                              ' Every character of the first question and of its second choice
                              ' must carry the item's default font name, size and colour. The size
                              ' is compared as text.
                              For Each c As RichTextCharacter In items(0).TextCharacters1.Concat(items(0).Choices(1).TextCharacters)
                                  Assert.Equal({items(0).TextFont.Name, items(0).TextFont.Size.ToString(), items(0).TextColor.ToArgb()}, {c.Font.Name, c.Font.Size.ToString(), c.Color.ToArgb()})
                              Next
                              ' Shown in the editor, braces are text.
                              test.MyDesignView.MoveTo(2)
                              Dim editor As UItemMultipleChoice = CType(test.MyDesignView.CurrentUTestItem, UItemMultipleChoice)
                              Assert.Equal({"{}", "{0}", "{1, 2}"}, editor.GetTextBoxChoicesArray().Take(3).Select(Function(b) b.Text))
                          End Sub)
            ' The open item keeps its typing through an import.
            Workspace.RunWithDialog(Sub(form)
                                        ' Text typed into the open third item just before the
                                        ' import must survive it, as the check on item 2
                                        ' afterwards shows.
                                        Editing.TypeText(CType(test.MyDesignView.CurrentUTestItem, UItemMultipleChoice).TextQuestion, " Typed")
                                        Helpers.ClickItem(form.ButtonItemImport)
                                    End Sub,
                                    Sub(d) Workspace.Click(d, "Continue"),
                                    Sub(d) Helpers.ChooseFile(d, file))
            Workspace.Run(Sub(form) Assert.Equal("Which is the empty set? Typed", test.MyDesignView.TestItems(2).TextString1))
        End Sub

        <Fact>
        Public Sub DesignEditFillsMarksDown()
            Workspace.Run(Sub(form)
                              form.NewTest()
                              Helpers.AddItems(form.CurrentTest, "True False", "True False", "Divider", "True False")
                              ' The typing goes to the open item, which the check after Apply
                              ' expects to be item 3.
                              Editing.TypeText(CType(form.CurrentTest.MyDesignView.CurrentUTestItem, UItemTrueFalse).TextQuestion, "ADDED")
                          End Sub)
            Workspace.RunWithDialog(Sub(form) form.ButtonItemDesignEdit.Command.Execute(form.ButtonItemDesignEdit),
                                    Sub(d)
                                        Dim grid As DataGridView = CType(d, FormTestDesign).DataGridViewX1
                                        ' Cell 4 holds the marks. Only row 0 gets a value, and
                                        ' Fill Down copies it into the other selected rows.
                                        grid.Rows(0).Cells(4).Value = "3"
                                        grid.ClearSelection()
                                        For row As Integer = 0 To 3
                                            grid.Rows(row).Cells(4).Selected = True
                                        Next
                                        Helpers.ClickItem(CType(d, FormTestDesign).ButtonItemFillDown)
                                        Workspace.Click(d, "Apply")
                                    End Sub)
            Workspace.Run(Sub(form)
                              ' The divider row stays empty although it was selected, so the total
                              ' is 3 × 3 = 9 from the three true-false items.
                              Assert.Equal({"3", "3", "", "3"}, form.CurrentTest.MyDesignView.TestItems.Cast(Of TestItem).Select(Function(i) i.MarksValue))
                              Assert.Equal("Total Marks: 9", form.LabelItemTotalMarks.Text)
                              ' Apply must keep what was typed into the open item before the
                              ' dialog opened.
                              Assert.Equal("ADDED", form.CurrentTest.MyDesignView.TestItems(3).TextString1)
                          End Sub)
        End Sub

        <Fact>
        Public Sub RandomizeShufflesTheSelectedItems()
            Dim names As String() = {"Multiple Choice", "True False", "Order", "List", "Matching", "Short Answer", "Long Answer", "Divider"}
            Workspace.Run(Sub(form)
                              form.NewTest()
                              Helpers.AddItems(form.CurrentTest, names)
                              Helpers.SelectRows(form.CurrentTest, 0, 1, 2, 3, 4, 5, 6, 7)
                          End Sub)
            Workspace.RunWithDialog(Sub(form) form.ButtonItemRandomize.Command.Execute(form.ButtonItemRandomize),
                                    Sub(d)
                                        CType(d, FRandomize).chkTestItems.Checked = True
                                        Workspace.Click(d, "OK")
                                    End Sub)
            Workspace.Run(Sub(form)
                              Dim shuffled As String() = Helpers.Types(form.CurrentTest)
                              ' The order must change while the same eight type names remain,
                              ' which is checked by comparing both lists sorted.
                              Assert.NotEqual(names, shuffled)
                              Assert.Equal(names.OrderBy(Function(n) n), shuffled.OrderBy(Function(n) n))
                          End Sub)
        End Sub

        <Fact>
        Public Sub SaveReminderAsksToSaveAChangedTest()
            Dim asked As String = Nothing
            Workspace.Run(Sub(form)
                              ' The test expects a setting of 2 to give a 600000 ms interval, that
                              ' is ten minutes, and to start the timer.
                              form.SetSaveReminderInterval(2)
                              Assert.Equal(600000, form.TimerSaveReminder.Interval)
                              Assert.True(form.TimerSaveReminder.Enabled)
                              form.NewTest()
                              Helpers.AddItems(form.CurrentTest, "True False")
                          End Sub)
            ' OnTick is protected on Timer, so reflection fires one tick at once instead of
            ' waiting out the interval. The dialog that tick opens is answered by the next
            ' handler.
            Workspace.RunWithDialog(Sub(form) GetType(Timer).GetMethod("OnTick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form.TimerSaveReminder, {EventArgs.Empty}),
                                    Sub(d)
                                        ' Only the dialog's caption is kept, to prove that a
                                        ' dialog opened; its wording is not checked.
                                        asked = d.Text
                                        Workspace.Click(d, "No")
                                    End Sub)
            Workspace.Run(Sub(form)
                              Assert.NotNull(asked)
                              ' A setting of 0 must stop the timer.
                              form.SetSaveReminderInterval(0)
                              Assert.False(form.TimerSaveReminder.Enabled)
                          End Sub)
        End Sub

        <Fact>
        Public Sub ImportRulesTabDelimiterKeysAndBlankFields()
            Dim file As String = Path.Combine(Path.GetTempPath(), "valravo-import-tab.txt")
            ' Fields here are tab separated. The empty field between @2 and 4 is dropped, the
            ' space after @ stays in " 3", and a bar inside a field is plain text; the lines end
            ' with a bare LF.
            IO.File.WriteAllText(file, "Pick primes" & vbTab & "@2" & vbTab & vbTab & "4" & vbTab & "@ 3" & vbTab & "6|7" & vbLf & "No choices")
            Workspace.Run(Sub(form)
                              form.NewTest()
                              ' ImportMultipleChoice is called directly, without the import
                              ' dialogs; with 1 as the second argument each line is split on tabs,
                              ' as the checks below show.
                              form.CurrentTest.MyDesignView.ImportMultipleChoice(file, 1)
                              Dim items As ItemMultipleChoice() = form.CurrentTest.MyDesignView.TestItems.Cast(Of ItemMultipleChoice).ToArray()
                              Assert.Equal({"2", "4", " 3", "6|7"}, items(0).Choices.Cast(Of ChoiceItem).Select(Function(c) c.TextString))
                              Assert.Equal({True, False, True, False}, items(0).Choices.Cast(Of ChoiceItem).Select(Function(c) c.SelectedKey))
                              ' A line with no delimiter gives a question with no choices.
                              Assert.Equal("No choices", items(1).TextString1)
                              Assert.Empty(items(1).Choices)
                          End Sub)
        End Sub

        <Fact>
        Public Sub ImportKeepsFourChoicesInTheLimitedEdition()
            Dim file As String = Path.Combine(Path.GetTempPath(), "valravo-import-limited.txt")
            ' The empty field between 1 and 2 is dropped, which leaves six choices: 1, 2, 3, @4, 5
            ' and 6.
            IO.File.WriteAllText(file, "Count|1||2|3|@4|5|6")
            Workspace.Run(Sub(form)
                              form.NewTest()
                              form.CurrentTest.MyDesignView.ImportMultipleChoice(file, 0)
                              Dim mc As ItemMultipleChoice = CType(form.CurrentTest.MyDesignView.TestItems(0), ItemMultipleChoice)
                              ' With 0 as the second argument only the first four choices are
                              ' kept, so 5 and 6 are lost.
                              Assert.Equal({"1", "2", "3", "4"}, mc.Choices.Cast(Of ChoiceItem).Select(Function(c) c.TextString))
                          End Sub)
        End Sub

        <Fact>
        Public Sub DesignEditSortsMarksAsNumbers()
            Dim design As FormTestDesign = Nothing
            Workspace.Run(Sub(form)
                              form.NewTest()
                              Helpers.AddItems(form.CurrentTest, "True False", "Order", "List")
                          End Sub)
            Workspace.RunWithDialog(Sub(form) form.ButtonItemDesignEdit.Command.Execute(form.ButtonItemDesignEdit),
                                    Sub(d)
                                        design = CType(d, FormTestDesign)
                                        For row As Integer = 0 To 2
                                            design.DataGridViewX1.Rows(row).Cells(4).Value = {"9", "10", "2"}(row)
                                        Next
                                        ' The click is posted instead of made here, so this
                                        ' handler returns and the sort dialog it opens can be
                                        ' answered by the next handler.
                                        design.BeginInvoke(Sub() Helpers.ClickItem(design.ButtonItemSort))
                                    End Sub,
                                    Sub(d)
                                        ' The results below show that this sort field and this
                                        ' order sort the items by marks, largest first.
                                        CType(d, FormSort).ComboBoxSort.SelectedIndex = 3
                                        CType(d, FormSort).ComboBoxOrder.SelectedIndex = 1
                                        Workspace.Click(d, "OK")
                                        ' Apply is posted on the design form, which is still open
                                        ' once the sort dialog closes.
                                        design.BeginInvoke(Sub() Workspace.Click(design, "Apply"))
                                    End Sub)
            Workspace.Run(Sub(form)
                              Assert.Equal({"Order", "True False", "List"}, Helpers.Types(form.CurrentTest))
                              ' Marks of 9, 10 and 2 sort as numbers to 10, 9, 2; sorted as text,
                              ' largest first, they would give 9, 2, 10.
                              Assert.Equal({"10", "9", "2"}, form.CurrentTest.MyDesignView.TestItems.Cast(Of TestItem).Select(Function(i) i.MarksValue))
                              ' The total is 10 + 9 + 2 = 21.
                              Assert.Equal("Total Marks: 21", form.LabelItemTotalMarks.Text)
                          End Sub)
        End Sub

        <Fact>
        Public Sub UndoKeepsTheLastTenEdits()
            Workspace.Run(Sub(form)
                              form.NewTest()
                              Dim test As UTestDoc = form.CurrentTest
                              Helpers.AddItems(test, Enumerable.Repeat("True False", 12).ToArray())
                              For i As Integer = 1 To 12
                                  Helpers.SelectRows(test, 0)
                                  form.ButtonItemDeleteItem.Command.Execute(form.ButtonItemDeleteItem)
                              Next
                              ' Twelve deletes leave only the ten most recent in the undo stack,
                              ' and the first two are dropped.
                              Assert.Equal(10, test.MyDesignView.UndoRedo.UndoStack.Count)
                              While form.ButtonItemUndo.Enabled
                                  Helpers.ClickItem(form.ButtonItemUndo)
                              End While
                              ' Undoing every kept step brings back ten of the twelve deleted
                              ' items into the emptied test.
                              Assert.Equal(10, test.MyDesignView.TestItems.Count)
                          End Sub)
        End Sub
    End Class
End Namespace
