Imports System.IO
Imports System.Reflection
Imports DevComponents.DotNetBar

Namespace ZallaLor.ValraVo.Tests
    ''' <summary>
    ''' The main window's file jobs: start, new, open, save, close, several tests, views.
    ''' </summary>
    <Collection("Workspace")>
    Public Class WorkspaceTests

        ''' <summary>
        ''' Workspace sets StartFile as the file to open before the window is created. The first tab
        ''' therefore holds that test, with its path, its file name as caption and the two items the
        ''' data file holds.
        ''' </summary>
        <Fact>
        Public Sub StartsWithTheFileNamedOnTheCommandLine()
            Workspace.Run(Sub(form)
                              Dim first As UTestDoc = CType(form.TabControlTests.TabPages(0).Tag, UTestDoc)
                              Assert.Equal(Workspace.StartFile, first.TestFilePath)
                              Assert.Equal("start.tst", form.TabControlTests.TabPages(0).Text)
                              Assert.Equal(2, first.MyDesignView.TestItems.Count)
                          End Sub)
        End Sub

        <Fact>
        Public Sub NewMenuOpensAnEmptyTestInANewTab()
            Workspace.Run(Sub(form)
                              ' The tab count is read first because earlier tests leave tabs open.
                              ' The new tab is expected at index tabs and becomes the current
                              ' test.
                              Dim tabs As Integer = form.TabControlTests.TabCount
                              form.MenuItemNew.PerformClick()
                              Assert.Equal(tabs + 1, form.TabControlTests.TabCount)
                              Assert.Same(form.TabControlTests.TabPages(tabs).Tag, form.CurrentTest)
                              Assert.Equal(0, form.CurrentTest.MyDesignView.TestItems.Count)
                              Assert.Equal("Total Marks: 0", form.LabelItemTotalMarks.Text)
                          End Sub)
        End Sub

        ''' <summary>
        ''' Saves a new test with two items and mixed formatting, closes it, then reopens it from
        ''' the same path. It checks the item types, the text across the formatted words, the recent
        ''' documents list, and that the reopened items still move.
        ''' </summary>
        <Fact>
        Public Sub SavedTestOpensAgainWithItsItems()
            Dim file As String = Path.Combine(Path.GetTempPath(), "valravo-save.tst")
            Workspace.Run(Sub(form)
                              form.NewTest()
                              Dim test As UTestDoc = form.CurrentTest
                              Helpers.AddItems(test, "Multiple Choice", "True False")
                              ' A plain space between two formatted words, in an item not shown at the open.
                              Dim question As RichTextBox = CType(test.MyDesignView.CurrentUTestItem, UItemTrueFalse).TextQuestion
                              Editing.TypeText(question, "Read carefully before answering.")
                              ' On "Read carefully before answering.", Select(5, 9) covers
                              ' "carefully" (5–13) and Select(15, 6) covers "before" (15–20). The
                              ' space at 14 is left plain between a bold run and an italic run.
                              question.Select(5, 9)
                              question.SelectionFont = New Font(question.Font, FontStyle.Bold)
                              question.Select(15, 6)
                              question.SelectionFont = New Font(question.Font, FontStyle.Italic)
                              ' Because the path is set beforehand, Save completes inside Run,
                              ' which answers no dialogs. The test then asserts the test is no
                              ' longer changed.
                              test.TestFilePath = file
                              form.MenuItemSave.PerformClick()
                              Assert.False(test.IsChanged)
                              form.MenuItemClose.PerformClick()
                              ' Each tab page's Tag holds its UTestDoc, so comparing the Tags
                              ' shows the closed test is gone.
                              Assert.DoesNotContain(test, form.TabControlTests.TabPages.Cast(Of TabPage).Select(Function(p) p.Tag))
                              form.OpenTest(file)
                              Dim opened As UTestDoc = form.CurrentTest
                              Assert.Equal({"Multiple Choice", "True False"}, Helpers.Types(opened))
                              Dim shown As String = String.Empty
                              ' Item 1 is the True False item. Finding "carefully before" in its
                              ' concatenated characters shows the plain space survived between the
                              ' two formatted runs.
                              For Each c As RichTextCharacter In opened.MyDesignView.TestItems(1).TextCharacters1
                                  shown &= c.Text
                              Next
                              Assert.Contains("carefully before", shown)
                              Assert.Equal(file, form.AppSettings.RecentDocuments(0))
                              ' Moving the first row down and getting the reversed order shows the
                              ' reopened items are live in the design view.
                              Helpers.SelectRows(opened, 0)
                              form.ButtonItemMoveDown.Command.Execute(form.ButtonItemMoveDown)
                              Assert.Equal({"True False", "Multiple Choice"}, Helpers.Types(opened))
                          End Sub)
        End Sub

        <Fact>
        Public Sub SaveAsAddsTheTestToTheRecentDocumentsMenu()
            Dim file As String = Path.Combine(Path.GetTempPath(), "valravo-saveas.tst")
            ' File.Delete does nothing when the file is absent, so each run starts with no file
            ' left from before.
            IO.File.Delete(file)
            Workspace.Run(Sub(form)
                              form.NewTest()
                              Helpers.AddItems(form.CurrentTest, "Order")
                          End Sub)
            ' The Save As dialog is answered by typing the full path and clicking Save.
            Workspace.RunWithDialog(Sub(form) form.MenuItemSaveAs.PerformClick(), Sub(d) Helpers.ChooseFile(d, file))
            Workspace.Run(Sub(form)
                              Assert.Equal("valravo-saveas.tst", form.TabControlTests.SelectedTab.Text)
                              form.MenuItemClose.PerformClick()
                              ' Once the test is closed, the first recent entry shows the full
                              ' path. Clicking it reopens the test with its single Order item.
                              Dim recent As ToolStripItem = form.MenuItemRecent.DropDownItems(0)
                              Assert.Equal(file, recent.Text)
                              recent.PerformClick()
                              Assert.Equal(file, form.CurrentTest.TestFilePath)
                              Assert.Equal({"Order"}, Helpers.Types(form.CurrentTest))
                          End Sub)
        End Sub

        <Fact>
        Public Sub OpensALegacyTest()
            ' File > Open opens a legacy test by what it holds, whatever its name.
            Dim file As String = Path.Combine(Path.GetTempPath(), "valravo-legacy.tst")
            ' The legacy data file is copied under a .tst name, with overwrite on so repeated runs
            ' replace the earlier copy.
            IO.File.Copy(Path.Combine(Path.GetDirectoryName(Workspace.StartFile), "legacy.sht"), file, True)
            Workspace.RunWithDialog(Sub(form) form.MenuItemOpen.PerformClick(), Sub(d) Helpers.ChooseFile(d, file))
            Workspace.Run(Sub(form)
                              Dim view As UDesignView = form.CurrentTest.MyDesignView
                              Assert.Equal("valravo-legacy.tst", form.TabControlTests.SelectedTab.Text)
                              ' Opening a legacy file must not mark the test as changed.
                              Assert.False(form.CurrentTest.IsChanged)
                              Dim mc As ItemMultipleChoice = CType(view.TestItems(0), ItemMultipleChoice)
                              Assert.Equal("What is 2+2?", mc.TextString1)
                              Assert.Equal("2", mc.MarksValue)
                              ' Mono's RichTextBox ends the text it reads back from the editor with a line feed.
                              Assert.Equal({"3", "4"}, mc.Choices.Cast(Of ChoiceItem).Select(Function(c) c.TextString.TrimEnd()))
                              ' Index 1 is the choice "4", which is the key, while "3" is not.
                              Assert.True(mc.Choices(1).SelectedKey)
                              Dim tf As ItemTrueFalse = CType(view.TestItems(1), ItemTrueFalse)
                              Assert.Equal("The sun is a star.", tf.TextString1)
                              Assert.False(tf.IsActive)
                              Assert.True(tf.Choices(0).SelectedKey)
                              ' The legacy file's question font and colour are kept apart from the
                              ' item spans. The font size is a Single, so it is converted to
                              ' Integer before comparing.
                              Assert.Equal(Color.Blue.ToArgb(), view.LegacyDocumentFontsAndColors.QuestionColor.ToArgb())
                              Assert.Equal(12, CInt(view.LegacyDocumentFontsAndColors.QuestionFont.Size))
                              Assert.Equal(Enumerations.NumberingStyleEnumeration.Numeric, form.CurrentTest.MyDocumentView.Document.Properties.QuestionItems.MultipleChoice.AnswerNumberingStyle)
                              ' The status label's total equals the Multiple Choice item's marks
                              ' of 2.
                              Assert.Equal("Total Marks: 2", form.LabelItemTotalMarks.Text)
                              ' The answer sheet header's page number goes to the header.
                              Dim sheet As AnswerSheetProperties = form.CurrentTest.MyAnswerSheetView.AnswerSheet.Properties
                              ' The page-number field "<p>" lands in the header's third field and
                              ' not in the footer's.
                              Assert.Equal("<p>", sheet.HeaderProperties.Fields.Field3)
                              Assert.NotEqual("<p>", sheet.FooterProperties.Fields.Field3)
                          End Sub)
        End Sub

        ''' <summary>
        ''' Opens two changed tests, one with a path set. Cancel on Exit keeps the window, and
        ''' Cancel on Close keeps the tab. No discards the unsaved test, and Yes closes the one with
        ''' a path and writes its file.
        ''' </summary>
        <Fact>
        Public Sub CloseAndQuitAskToSaveAChangedTest()
            Dim file As String = Path.Combine(Path.GetTempPath(), "valravo-close.tst")
            IO.File.Delete(file)
            Dim saved As UTestDoc = Nothing
            Dim test As UTestDoc = Nothing
            ' Compares by reference against each tab's Tag, since a closed test's tab page is
            ' removed.
            Dim isOpen As Func(Of FormWorkspace, UTestDoc, Boolean) = Function(form, t) form.TabControlTests.TabPages.Cast(Of TabPage).Any(Function(p) p.Tag Is t)
            Workspace.Run(Sub(form)
                              form.NewTest()
                              saved = form.CurrentTest
                              Helpers.AddItems(saved, "True False")
                              saved.TestFilePath = file
                              form.NewTest()
                              test = form.CurrentTest
                              Helpers.AddItems(test, "True False")
                          End Sub)
            Workspace.RunWithDialog(Sub(form) form.MenuItemExit.PerformClick(), Sub(box) Workspace.Click(box, "Cancel"))
            Workspace.Run(Sub(form)
                              Assert.True(form.Visible)
                              ' A test's Parent is its TabPage, and selecting that page makes the
                              ' test current for the Close command.
                              form.TabControlTests.SelectedTab = CType(test.Parent, TabPage)
                          End Sub)
            Workspace.RunWithDialog(Sub(form) form.MenuItemClose.PerformClick(), Sub(box) Workspace.Click(box, "Cancel"))
            Workspace.Run(Sub(form) Assert.True(isOpen(form, test)))
            Workspace.RunWithDialog(Sub(form) form.MenuItemClose.PerformClick(), Sub(box) Workspace.Click(box, "No"))
            Workspace.Run(Sub(form)
                              Assert.False(isOpen(form, test))
                              form.TabControlTests.SelectedTab = CType(saved.Parent, TabPage)
                          End Sub)
            Workspace.RunWithDialog(Sub(form) form.MenuItemClose.PerformClick(), Sub(box) Workspace.Click(box, "Yes"))
            Workspace.Run(Sub(form) Assert.False(isOpen(form, saved)))
            ' The file was deleted before the test, so its presence shows that the Yes answer
            ' saved it.
            Assert.True(IO.File.Exists(file))

            ' The last tab, closed while its editor has the focus, gives way to a new test; the
            ' start file goes back in the first tab, and closing the tab left of it shows its page.
            Workspace.Run(Sub(form)
                              ' The pages are copied into an array first because CloseTest removes
                              ' pages during the loop. Clearing IsChanged avoids a save prompt
                              ' that Run cannot answer.
                              For Each page As TabPage In form.TabControlTests.TabPages.Cast(Of TabPage)().ToArray()
                                  CType(page.Tag, UTestDoc).IsChanged = False
                                  form.TabControlTests.SelectedTab = page
                                  form.CloseTest()
                              Next
                              ' With every tab closed, closing once more with focus inside an
                              ' editor's marks box still leaves exactly one tab.
                              CType(Editing.AddItem(form, "Short Answer"), UItemShortAnswer).TextMarks.Focus()
                              form.CurrentTest.IsChanged = False
                              form.CloseTest()
                              Assert.Equal(1, form.TabControlTests.TabCount)
                              form.OpenTest(Workspace.StartFile)
                              form.TabControlTests.SelectedIndex = 0
                              form.CloseTest()
                              Assert.True(form.TabControlTests.SelectedTab.Visible)
                          End Sub)
        End Sub

        ''' <summary>
        ''' Copies two items from one test and pastes them into another. The source must keep its
        ''' items, and closing either test must leave usable fonts in the other and in the clipboard
        ''' items.
        ''' </summary>
        <Fact>
        Public Sub ItemsCopiedInOneTestPasteIntoAnother()
            Workspace.Run(Sub(form)
                              form.NewTest()
                              Dim source As UTestDoc = form.CurrentTest
                              Helpers.AddItems(source, "Multiple Choice", "Order")
                              Helpers.SelectRows(source, 0, 1)
                              form.ButtonItemCopyItem.Command.Execute(form.ButtonItemCopyItem)
                              form.NewTest()
                              ' Paste is enabled in a different test because the copied items are
                              ' held by the main window in MyClipboardItems.
                              Assert.True(form.ButtonItemPasteItem.Enabled)
                              form.ButtonItemPasteItem.Command.Execute(form.ButtonItemPasteItem)
                              Assert.Equal({"Multiple Choice", "Order"}, Helpers.Types(form.CurrentTest))
                              Assert.Equal(2, source.MyDesignView.TestItems.Count)
                              ' Closing either test leaves the fonts of the other and of the clipboard whole.
                              Dim measure As Action(Of TestItem) = Sub(item)
                                                                       ' Each font is used in a measure call, so a font
                                                                       ' released along with a closed test surfaces here as
                                                                       ' an error.
                                                                       Using g As Graphics = form.CreateGraphics()
                                                                           g.MeasureString("1", item.MarksFont)
                                                                           g.MeasureString("1", item.TextCharacters1(0).Font)
                                                                       End Using
                                                                   End Sub
                              form.CurrentTest.IsChanged = False
                              form.CloseTest()
                              measure(source.MyDesignView.TestItems(1))
                              form.NewTest()
                              ' The second paste goes into a fresh test. The source is then
                              ' closed, and the pasted copy and the clipboard item are both
                              ' measured.
                              form.ButtonItemPasteItem.Command.Execute(form.ButtonItemPasteItem)
                              Dim target As UTestDoc = form.CurrentTest
                              form.TabControlTests.SelectedTab = CType(source.Parent, TabPage)
                              source.IsChanged = False
                              form.CloseTest()
                              measure(target.MyDesignView.TestItems(1))
                              measure(form.MyClipboardItems(1))
                          End Sub)
        End Sub

        <Fact>
        Public Sub ViewsSwitchTheCommandBars()
            Workspace.Run(Sub(form)
                              form.NewTest()
                              ' Tab 1 disables the item bar and enables zoom, and tab 2 is the
                              ' Answer Sheet view. Going back to tab 0 reverses both states.
                              form.CurrentTest.TabControlViews.SelectedTabIndex = 1
                              Assert.False(form.BarItems.Enabled)
                              Assert.True(form.ComboBoxItemZoom.Enabled)
                              form.CurrentTest.TabControlViews.SelectedTabIndex = 2
                              Assert.Equal("Answer Sheet View", form.CurrentTest.CurrentView)
                              form.CurrentTest.TabControlViews.SelectedTabIndex = 0
                              Assert.True(form.BarItems.Enabled)
                              Assert.False(form.ComboBoxItemZoom.Enabled)
                          End Sub)
        End Sub
    End Class

    ''' <summary>
    ''' Steps a user takes in the main window, shared by the workspace and design command tests.
    ''' </summary>
    Public Module Helpers
        ''' <summary>
        ''' Adds items as the Repeat Add button does: select the type in the tree, click the button.
        ''' </summary>
        Public Sub AddItems(ByVal test As UTestDoc, ByVal ParamArray names() As String)
            For Each name As String In names
                ' The tree node is matched by its exact text, and First throws when no node
                ' matches the name.
                test.MyDesignView.TreeViewDesignItems.SelectedNode = DesignTree.ItemNodes(test.MyDesignView).First(Function(n) n.Text = name)
                ' My.Forms.FormWorkspace is the same default instance Workspace runs, so the click
                ' reaches the window under test.
                ClickItem(My.Forms.FormWorkspace.ButtonItemRepeatAdd)
            Next
        End Sub

        Public Function Types(ByVal test As UTestDoc) As String()
            ' Returns each item's MyType in list order, so tests can compare both the types and
            ' their order.
            Return test.MyDesignView.TestItems.Cast(Of TestItem).Select(Function(i) i.MyType).ToArray()
        End Function

        Public Sub SelectRows(ByVal test As UTestDoc, ByVal ParamArray rows() As Integer)
            Dim list As ListView = test.MyDesignView.ListViewDesignTestItems
            ' The selection is cleared first, so only the given rows end up selected. A row index
            ' out of range throws.
            list.SelectedItems.Clear()
            For Each row As Integer In rows
                list.Items(row).Selected = True
            Next
        End Sub

        ''' <summary>
        ''' Types a full path into a file dialog's name box and clicks Open or Save.
        ''' </summary>
        Public Sub ChooseFile(ByVal dialog As Form, ByVal file As String)
            ' The name box is the first control whose exact type is ComboBox with the editable
            ' DropDown style, so subclassed combo boxes in the dialog are passed over.
            Workspace.AllControls(dialog).OfType(Of ComboBox)().First(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown).Text = file
            Workspace.AllControls(dialog).OfType(Of Button)().First(Function(b) b.Text = "Save" OrElse b.Text = "Open").PerformClick()
        End Sub

        ''' <summary>
        ''' Clicks a command-bar item as a mouse click on it does.
        ''' </summary>
        Public Sub ClickItem(ByVal item As BaseItem)
            ' Calls BaseItem's non-public OnClick through reflection, so the item runs its click
            ' handling without a real mouse event.
            GetType(BaseItem).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(item, Nothing)
        End Sub
    End Module
End Namespace
