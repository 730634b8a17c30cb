Imports System.ComponentModel
Imports System.Drawing.Design

Namespace ZallaLor.ValraVo.Tests
    ''' <summary>
    ''' The dialogs the design view and the options grids open, reached the way the program
    ''' reaches them, and what their results do to the test.
    ''' </summary>
    <Collection("Workspace")>
    Public Class DialogTests

        ''' <summary>
        ''' The spans of an item's first text, each as its text, font and colour.
        ''' </summary>
        Private Shared Function Spans(ByVal form As FormWorkspace, Optional ByVal index As Integer = 0) As String()
            Dim view As UDesignView = form.CurrentTest.MyDesignView
            ' The open editor's text is committed to its item first, so the spans read below
            ' include what was just typed or formatted.
            view.UpdateCurrentUTestItem()
            ' Whitespace-only spans are dropped and the rest trimmed. Each span becomes "text|font
            ' size style|ARGB", for example "Hello big world|DejaVu Serif 20 Bold|FF000000".
            Return view.TestItems(index).TextSpans1.Cast(Of RichTextSpan)().Where(Function(s) s.Text.Trim() <> "") _
                .Select(Function(s) String.Format("{0}|{1} {2} {3}|{4}", s.Text.Trim(), s.Font.Name, s.Font.Size, s.Font.Style, s.Color.ToArgb().ToString("X8"))).ToArray()
        End Function

        Private Shared Function AddQuestion(ByVal form As FormWorkspace, ByVal text As String) As UItemShortAnswer
            ' Adds a Short Answer item, which becomes the open editor, and types the question into
            ' it. The editor is returned so callers can select, format or type more.
            Dim editor As UItemShortAnswer = CType(Editing.AddItem(form, "Short Answer"), UItemShortAnswer)
            Editing.TypeText(editor.TextQuestion, text)
            Return editor
        End Function

        ''' <summary>
        ''' The row of an options grid with the given label.
        ''' </summary>
        Private Shared Function GridRow(ByVal grid As Control, ByVal label As String) As GridItem
            ' Uses the first PropertyGrid found inside the control. It climbs from the grid's
            ' selected row to the root, so every row can be searched whatever is selected.
            Dim root As GridItem = Workspace.AllControls(grid).OfType(Of PropertyGrid)().First().SelectedGridItem
            Do While root.Parent IsNot Nothing
                root = root.Parent
            Loop
            ' The lambda is declared as Nothing first so that it can call itself for the rows
            ' below each child.
            Dim rows As Func(Of GridItem, IEnumerable(Of GridItem)) = Nothing
            ' Each child comes before its own descendants, so category rows and the property rows
            ' under them are all searched in a depth-first order.
            rows = Function(item) item.GridItems.Cast(Of GridItem)().SelectMany(Function(child) {child}.Concat(rows(child)))
            ' First throws if no row has the label, so a renamed option fails the test here.
            Return rows(root).First(Function(item) item.Label = label)
        End Function

        ''' <summary>
        ''' Clicks the row's ellipsis button: its editor runs, and the grid takes the value.
        ''' </summary>
        Private Shared Sub EditRow(ByVal row As GridItem)
            ' The editor is the UITypeEditor the grid would run from the row's ellipsis button.
            Dim editor As UITypeEditor = CType(row.PropertyDescriptor.GetEditor(GetType(UITypeEditor)), UITypeEditor)
            ' The row itself serves as the editor's context, with no service provider. The value
            ' the editor returns is written back through the row's descriptor.
            row.PropertyDescriptor.SetValue(Nothing, editor.EditValue(CType(row, ITypeDescriptorContext), Nothing, row.Value))
        End Sub

        <Fact>
        Public Sub FontDialogChangesTheSelectedText()
            ' The editor is declared outside the lambdas so the later Run and RunWithDialog calls
            ' can reach the box created in the first.
            Dim editor As UItemShortAnswer = Nothing
            Workspace.Run(Sub(form)
                              form.NewTest()
                              editor = AddQuestion(form, "Hello big world")
                              editor.TextQuestion.SelectAll()
                          End Sub)
            ' Clicking the editor's Font menu item opens the font dialog. The second lambda
            ' chooses face, size and bold, then confirms with OK.
            Workspace.RunWithDialog(Sub(form) editor.FontToolStripMenuItem.PerformClick(),
                                    Sub(dialog)
                                        Dim fontDialog As FormFontDialog = CType(dialog, FormFontDialog)
                                        fontDialog.ListBoxFont.SelectedItem = "DejaVu Serif"
                                        fontDialog.ComboBoxSize.Text = "20"
                                        fontDialog.CheckBoxBold.Checked = True
                                        Workspace.Click(dialog, "OK")
                                    End Sub)
            ' The whole selection was changed at once, so a single span is expected, with the
            ' colour still black.
            Workspace.Run(Sub(form) Assert.Equal({"Hello big world|DejaVu Serif 20 Bold|FF000000"}, Spans(form)))
        End Sub

        <Fact>
        Public Sub FormatCommandsChangeTheSelectedWord()
            Workspace.Run(Sub(form)
                              form.NewTest()
                              Dim editor As UItemShortAnswer = AddQuestion(form, "one two three")
                              ' Selects "two", characters 4 to 6, so the formatting below must
                              ' touch only that word.
                              editor.TextQuestion.Select(4, 3)
                              For Each button As DevComponents.DotNetBar.ButtonItem In {form.ButtonItemBold, form.ButtonItemItalic, form.ButtonItemUnderline}
                                  button.Command.Execute(button)
                              Next
                              form.ColorPickerDropDownColor.SelectedColor = Color.Red
                              form.ColorPickerDropDownColor.Command.Execute(form.ColorPickerDropDownColor)
                              ' The expected font is read from the box, so the test holds whatever
                              ' default face and size the question box uses.
                              Dim font As String = editor.TextQuestion.Font.Name & " " & editor.TextQuestion.Font.Size
                              ' Only "two" takes bold, italic, underline and red (FFFF0000). The
                              ' words on each side keep the plain black format and stay as
                              ' separate spans.
                              Assert.Equal({"one|" & font & " Regular|FF000000", "two|" & font & " Bold, Italic, Underline|FFFF0000", "three|" & font & " Regular|FF000000"}, Spans(form))

                              editor.TextQuestion.Select(4, 3)
                              ' Clear on the same selection removes the formatting, so the three
                              ' spans merge into one plain black span.
                              form.ButtonItemClear.Command.Execute(form.ButtonItemClear)
                              Assert.Equal({"one two three|" & font & " Regular|FF000000"}, Spans(form))
                          End Sub)
        End Sub

        <Fact>
        Public Sub CopiedTextPastesIntoAnotherBox()
            Workspace.Run(Sub(form)
                              form.NewTest()
                              Dim editor As UItemShortAnswer = AddQuestion(form, "one two three")
                              ' Mono raises SelectionChanged for Select before the length is set, so the
                              ' commands are brought in line with the selection as a mouse selection does.
                              editor.TextQuestion.Select(4, 3)
                              editor.UpdateTextSelectionCommandState()
                              ' Copies "two". Typing into the answer box then moves the caret
                              ' there, so the paste goes after "Answer: ".
                              form.ButtonItemCopyText.Command.Execute(form.ButtonItemCopyText)
                              Editing.TypeText(editor.TextAnswer, "Answer: ")
                              form.ButtonItemPasteText.Command.Execute(form.ButtonItemPasteText)
                              editor.TextQuestion.Focus()
                              ' Selects "one " (four characters) in the question for cutting,
                              ' after the focus is moved back to it.
                              editor.TextQuestion.Select(0, 4)
                              editor.UpdateTextSelectionCommandState()
                              form.ButtonItemCutText.Command.Execute(form.ButtonItemCutText)
                              ' Commits the editor so both boxes' text is read from the item's
                              ' stored data.
                              form.CurrentTest.MyDesignView.UpdateCurrentUTestItem()
                              Dim item As TestItem = form.CurrentTest.MyDesignView.TestItems(0)
                              ' The cut removed "one " from the question, and the answer holds the
                              ' copied word.
                              Assert.Equal({"two three", "Answer: two"}, {item.TextString1, item.TextString2})
                          End Sub)
        End Sub

        <Fact>
        Public Sub TestFontsChangeTheQuestionsOnly()
            ' The app settings' default font and colour are saved here so the Finally block can
            ' put them back for the later tests in this collection.
            Dim defaultFont As Font = Nothing
            Dim defaultColor As Color
            Workspace.Run(Sub(form)
                              defaultFont = form.AppSettings.DefaultFont
                              defaultColor = form.AppSettings.DefaultTestItemsColor
                              form.NewTest()
                              AddQuestion(form, "A question")
                              ' A Text Block item is added second. The dialog is set to change
                              ' questions only, so this item must keep its font.
                              Editing.TypeText(CType(Editing.AddItem(form, "Text Block"), UItemTextBlock).TextBlock, "A text block")
                          End Sub)
            Try
                Workspace.RunWithDialog(Sub(form) form.ButtonItemFontGlobal.Command.Execute(form.ButtonItemFontGlobal),
                                        Sub(dialog)
                                            Dim format As FormFontFormat = CType(dialog, FormFontFormat)
                                            format.ComboBoxExFont.Text = "DejaVu Serif"
                                            format.ComboBoxExSizes.Text = "16"
                                            ' Select-all is turned off and only Questions ticked.
                                            ' Font and size are both applied, but not made the
                                            ' default.
                                            format.CheckBoxSelectAll2.Checked = False
                                            format.CheckBoxQuestions.Checked = True
                                            format.CheckBoxApplyFont.Checked = True
                                            format.CheckBoxApplySize.Checked = True
                                            format.CheckBoxMakeDefault.Checked = False
                                            Workspace.Click(dialog, "OK")
                                        End Sub)
                Workspace.Run(Sub(form)
                                  ' StartsWith is used because the style and colour after the size
                                  ' are not part of what this test checks.
                                  Assert.StartsWith("A question|DejaVu Serif 16 ", Spans(form, 0)(0))
                                  ' The text block at index 1 keeps its own font.
                                  Assert.DoesNotContain("DejaVu Serif", Spans(form, 1)(0))
                              End Sub)
            Finally
                Workspace.Run(Sub(form)
                                  form.AppSettings.DefaultFont = defaultFont
                                  form.AppSettings.DefaultTestItemsColor = defaultColor
                                  ' After the saved defaults are restored they are applied to the
                                  ' current test, even when an assertion has failed.
                                  FontUtilities.SetCurrentTestFontsAndColors()
                              End Sub)
            End Try
        End Sub

        <Fact>
        Public Sub ColourEditorSetsADocumentOption()
            Dim view As UDocumentView = Nothing
            Workspace.Run(Sub(form)
                              form.NewTest()
                              ' Tab 1 is the tab whose document view holds the options grid used
                              ' below.
                              form.CurrentTest.TabControlViews.SelectedTabIndex = 1
                              view = form.CurrentTest.MyDocumentView
                          End Sub)
            ' Running the "Key Text Color" row's editor opens the colour dialog, which the second
            ' lambda drives.
            Workspace.RunWithDialog(Sub(form) EditRow(GridRow(view.PropertyGridOptions, "Key Text Color")),
                                    Sub(dialog)
                                        ' Each swatch button's Tag holds its Color. First finds
                                        ' the green one and throws if there is none.
                                        CType(dialog, FormColorDialog).FlowLayoutPanelColors.Controls.OfType(Of Button)().First(Function(b) CType(b.Tag, Color) = Color.Green).PerformClick()
                                        Workspace.Click(dialog, "OK")
                                    End Sub)
            ' OK in the dialog must write the picked colour into the document layout through the
            ' grid row.
            Workspace.Run(Sub(form) Assert.Equal(Color.Green, view.Document.Properties.DocumentLayout.KeyTextColor))
        End Sub

        <Fact>
        Public Sub PictureEditorSetsTheTitleGroupPicture()
            ' The clipart is prepared before the test starts, because the image editor below picks
            ' an entry from it.
            Editing.PrepareClipart()
            Workspace.Run(Sub(form) form.NewTest())
            Workspace.RunWithDialog(Sub(form) form.MenuItemDocumentTitleGroup.PerformClick(),
                                    Sub(dialog)
                                        Dim titleGroup As FormTitleGroupDialog = CType(dialog, FormTitleGroupDialog)
                                        ' The Image row's editor opens a nested dialog from inside
                                        ' the title group dialog. PickClipart drives that dialog
                                        ' before the outer dialog's OK.
                                        Editing.ClickThrough(dialog, Sub() EditRow(GridRow(titleGroup.MyPropertyGrid, "Image")), Editing.PickClipart("c small"))
                                        Workspace.Click(dialog, "OK")
                                    End Sub)
            ' The picked clipart's 100 by 200 size must end up on the title group's picture.
            Workspace.Run(Sub(form) Assert.Equal(New Size(100, 200), form.CurrentTest.MyDocumentView.Document.Properties.TitleGroupProperties.Picture.Image.Size))
        End Sub

        <Fact>
        Public Sub FindAndReplaceChangesTwoItems()
            Dim search As FormSearch = Nothing
            Workspace.Run(Sub(form)
                              form.NewTest()
                              ' The first "cat" is large after plain text; "A " is red and " and cats and a " large.
                              Dim editor As UItemShortAnswer = AddQuestion(form, "The cat, is")
                              ' Makes "cat" (characters 4 to 6) size 20, so the question reads
                              ' plain, large, plain.
                              editor.TextQuestion.Select(4, 3)
                              editor.ChangeFontSize(20)
                              ' A Divider sits between the two questions, so the second Short
                              ' Answer is item 2.
                              Editing.AddItem(form, "Divider")
                              editor = AddQuestion(form, "A cat.")
                              Editing.TypeText(editor.TextAnswer, "A cat and cats and a Cat")
                              editor.TextAnswer.Select(0, 2)
                              editor.TextAnswer.SelectionColor = Color.Red
                              ' The answer is "A cat and cats and a Cat". Characters 0 to 1 are "A
                              ' ", set red, and characters 5 to 20 are " and cats and a ", set
                              ' large. So the first "cat" follows red text and the final "Cat"
                              ' follows large text.
                              editor.TextAnswer.Select(5, 16)
                              editor.ChangeFontSize(20)
                              form.ButtonItemFind.Command.Execute(form.ButtonItemFind)
                              ' The find window stays open after the command, so it is located
                              ' among the open forms, and Single fails if there is none or more
                              ' than one.
                              search = Application.OpenForms.OfType(Of FormSearch)().Single()
                              search.TextBoxFind.Text = "cat"
                              search.TextBoxReplace.Text = "bird"
                              ' With whole words only, "cats" is skipped, while "Cat" still
                              ' matches, which shows the match ignores case.
                              search.CheckBoxMatchWord.Checked = True
                          End Sub)
            ' Replace All ends with a message box, closed with OK.
            Workspace.RunWithDialog(Sub(form) search.ButtonReplaceAll.PerformClick(), Sub(message) Workspace.Click(message, "OK"))
            Workspace.Run(Sub(form)
                              search.CheckBoxMatchWord.Checked = False
                              search.Close()
                              Dim items As TestItemCollection = form.CurrentTest.MyDesignView.TestItems
                              ' Item 1 is the Divider, so the checks read items 0 and 2.
                              Assert.Equal({"The bird, is", "A bird.", "A bird and cats and a bird"}, {items(0).TextString1, items(2).TextString1, items(2).TextString2})
                              ' Each "bird" has the format of the "cat" it replaced, not of the text before it,
                              ' and the text after it keeps its own.
                              Dim answer As RichTextBox = CType(form.CurrentTest.MyDesignView.CurrentUTestItem, UItemShortAnswer).TextAnswer
                              ' Characters 2 to 5 are the first "bird", which follows the red "A
                              ' ". It must have the box's own colour, as the "cat" it replaced
                              ' did.
                              answer.Select(2, 4)
                              Assert.Equal(answer.ForeColor.ToArgb(), answer.SelectionColor.ToArgb())
                              ' Characters 22 to 25 are the final "bird". The replaced "Cat" was
                              ' the box's own size, so this "bird" does not take the 20 of the
                              ' text before it.
                              answer.Select(22, 4)
                              Assert.Equal(answer.Font.Size, answer.SelectionFont.Size)
                              form.CurrentTest.MyDesignView.MoveTo(0)
                              Dim question As RichTextBox = CType(form.CurrentTest.MyDesignView.CurrentUTestItem, UItemShortAnswer).TextQuestion
                              ' In "The bird, is", characters 4 to 7 are "bird", which keeps the
                              ' size 20 of the replaced "cat".
                              question.Select(4, 4)
                              Assert.Equal(20.0F, question.SelectionFont.Size)
                              ' Characters 8 to 10 are ", i", which keep the box's own size.
                              question.Select(8, 3)
                              Assert.Equal(question.Font.Size, question.SelectionFont.Size)
                          End Sub)
        End Sub

        <Fact>
        Public Sub FilterActivatesTheQuestionsOfTheChosenLevel()
            Workspace.Run(Sub(form)
                              form.NewTest()
                              ' Each pair is a level and a category. The third question has no
                              ' level.
                              For Each question In {("Easy", "Maths"), ("Hard", "Maths"), ("", "Art"), ("Easy", "Art")}
                                  Dim editor As UItemShortAnswer = AddQuestion(form, "Q")
                                  editor.TextLevel.Text = question.Item1
                                  editor.TextCategory.Text = question.Item2
                              Next
                          End Sub)
            Workspace.RunWithDialog(Sub(form) form.ButtonItemDesignEdit.Command.Execute(form.ButtonItemDesignEdit),
                                    Sub(dialog)
                                        Editing.ClickThrough(dialog, Sub() Helpers.ClickItem(CType(dialog, FormTestDesign).ButtonItemFilter),
                                                             Sub(filter)
                                                                 Dim editor As FormSelectionFilterEditor = CType(filter, FormSelectionFilterEditor)
                                                                 editor.CheckedListBoxLevels.SetItemChecked(editor.CheckedListBoxLevels.Items.IndexOf("Hard"), False)
                                                                 ' Unticking the "Hard" level and the "Art" category
                                                                 ' leaves only (Easy, Maths) passing. The Hard
                                                                 ' question fails on level, and the last two fail on
                                                                 ' category, whatever their level.
                                                                 editor.CheckedListBoxCategories.SetItemChecked(editor.CheckedListBoxCategories.Items.IndexOf("Art"), False)
                                                                 Workspace.Click(filter, "OK")
                                                             End Sub)
                                        Workspace.Click(dialog, "Apply")
                                    End Sub)
            Workspace.Run(Sub(form)
                              Dim view As UDesignView = form.CurrentTest.MyDesignView
                              ' Only the first question stays active, and the total of 1 is its
                              ' marks alone.
                              Assert.Equal({True, False, False, False}, view.TestItems.Cast(Of TestItem)().Select(Function(i) i.IsActive))
                              Assert.Equal("1", view.TotalMarks)
                          End Sub)
        End Sub

#Region " Rules "

        <Fact>
        Public Sub ColourDialogCancelKeepsTheOption()
            Dim view As UDocumentView = Nothing
            Dim before As Color
            Workspace.Run(Sub(form)
                              form.NewTest()
                              form.CurrentTest.TabControlViews.SelectedTabIndex = 1
                              view = form.CurrentTest.MyDocumentView
                              ' The colour is saved before the dialog opens so the check can prove
                              ' that Cancel changed nothing.
                              before = view.Document.Properties.DocumentLayout.KeyBubbleColor
                          End Sub)
            Workspace.RunWithDialog(Sub(form) EditRow(GridRow(view.PropertyGridOptions, "Key Bubble Color")),
                                    Sub(dialog)
                                        ' Purple is clicked in the dialog but then cancelled, so
                                        ' the row must not take it.
                                        CType(dialog, FormColorDialog).FlowLayoutPanelColors.Controls.OfType(Of Button)().First(Function(b) CType(b.Tag, Color) = Color.Purple).PerformClick()
                                        Workspace.Click(dialog, "Cancel")
                                    End Sub)
            Workspace.Run(Sub(form) Assert.Equal(before, view.Document.Properties.DocumentLayout.KeyBubbleColor))
        End Sub

        ''' <summary>
        ''' In the Limited edition a diagram's question holds 100 characters, and Replace All makes
        ''' no replacement that would pass that.
        ''' </summary>
        <Fact>
        Public Sub ReplaceAllKeepsTheLimitedQuestionLength()
            Dim search As FormSearch = Nothing
            Workspace.Run(Sub(form)
                              form.NewTest()
                              ' The diagram's question is "cat" plus 96 characters, 99 in all.
                              ' Replacing "cat" with "tiger" would make it 101, past the 100
                              ' allowed.
                              Editing.TypeText(CType(Editing.AddItem(form, "Diagram"), UItemDiagram).TextQuestion, "cat" & New String("x"c, 96))
                              AddQuestion(form, "A cat.")
                              form.ButtonItemFind.Command.Execute(form.ButtonItemFind)
                              search = Application.OpenForms.OfType(Of FormSearch)().Single()
                              search.TextBoxFind.Text = "cat"
                              search.TextBoxReplace.Text = "tiger"
                          End Sub)
            Workspace.RunWithDialog(Sub(form) search.ButtonReplaceAll.PerformClick(),
                                    Sub(box) Workspace.Click(box, "OK"))
            Workspace.Run(Sub(form)
                              search.Close()
                              Dim items As TestItemCollection = form.CurrentTest.MyDesignView.TestItems
                              ' The diagram question is left as it was, while the Short Answer,
                              ' which has no such limit, still gets its replacement.
                              Assert.Equal({"cat" & New String("x"c, 96), "A tiger."}, {items(0).TextString1, items(1).TextString1})
                          End Sub)
        End Sub

        ''' <summary>
        ''' With levels and no categories the level filter alone decides which questions pass, and
        ''' a share of 100 percent activates all of them.
        ''' </summary>
        <Fact>
        Public Sub LevelFilterAloneDecidesTheShareOfQuestions()
            Workspace.Run(Sub(form)
                              form.NewTest()
                              For Each level In {"Easy", "Easy", "Hard", "Easy"}
                                  ' Levels only, with no categories. The one Hard question is the
                                  ' third.
                                  AddQuestion(form, "Q").TextLevel.Text = level
                              Next
                          End Sub)
            Workspace.RunWithDialog(Sub(form) form.ButtonItemDesignEdit.Command.Execute(form.ButtonItemDesignEdit),
                                    Sub(dialog)
                                        Editing.ClickThrough(dialog, Sub() Helpers.ClickItem(CType(dialog, FormTestDesign).ButtonItemFilter),
                                                             Sub(filter)
                                                                 Dim editor As FormSelectionFilterEditor = CType(filter, FormSelectionFilterEditor)
                                                                 editor.CheckedListBoxLevels.SetItemChecked(editor.CheckedListBoxLevels.Items.IndexOf("Hard"), False)
                                                                 ' Choosing a percentage of 100 asks for every
                                                                 ' question that passes the filter.
                                                                 editor.RadioButtonSelectPercent.Checked = True
                                                                 editor.NumericUpDownSelectPercent.Value = 100
                                                                 Workspace.Click(filter, "OK")
                                                             End Sub)
                                        Workspace.Click(dialog, "Apply")
                                    End Sub)
            Workspace.Run(Sub(form)
                              ' The three Easy questions are active and the Hard one is not. Their
                              ' marks add up to the total of 3.
                              Assert.Equal({True, True, False, True}, form.CurrentTest.MyDesignView.TestItems.Cast(Of TestItem)().Select(Function(i) i.IsActive))
                              Assert.Equal("3", form.CurrentTest.MyDesignView.TotalMarks)
                          End Sub)
        End Sub

#End Region
    End Class
End Namespace
