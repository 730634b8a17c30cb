Imports System.IO

Namespace ZallaLor.ValraVo.Tests
    ''' <summary>
    ''' Faults of the editors and the main window seen when their jobs were tried.
    ''' </summary>
    <Collection("Workspace")>
    Public Class EditorFaultTests

        ''' <summary>
        ''' Types a number into a number box as a user does, then leaves it by Tab.
        ''' </summary>
        Private Shared Sub TypeNumber(ByVal box As NumericUpDown, ByVal text As String)
            ' Focus comes first so that moving on by Tab really leaves the box, as a user's typing
            ' would. Setting Text alone does not change the box's Value. The box parses its text
            ' only when it loses focus, so the SelectNextControl call, which goes forward by tab
            ' stops into nested controls and wraps as Tab does, is what commits the typed number.
            box.Focus()
            box.Text = text
            box.Parent.SelectNextControl(box, True, True, True, True)
        End Sub

        ''' <summary>
        ''' Writes a legacy test with the given document properties and items.
        ''' </summary>
        Private Shared Function LegacyTest(ByVal name As String, ByVal properties As String, ByVal items As String) As String
            ' The file goes into the temp folder under the caller's name, and WriteAllText
            ' overwrites any file left there by an earlier run.
            Dim file As String = Path.Combine(Path.GetTempPath(), name)
            ' The properties and items are pasted in as raw XML without escaping, so callers must
            ' pass well-formed fragments; an empty items string gives an empty TestData element.
            IO.File.WriteAllText(file, "<Test xmlns=""http://www.zallalor.com""><DocumentProperties>" & properties & "</DocumentProperties><TestData>" & items & "</TestData></Test>")
            Return file
        End Function

        ''' <summary>
        ''' The counts are typed rather than assigned to Value, so the test checks that a value
        ''' committed only when the box is left still reaches the item before Save writes the file.
        ''' </summary>
        <Fact>
        Public Sub TypedExtraLinesReachTheSavedFile()
            ' A fixed name in the temp folder, rewritten on each run.
            Dim file As String = Path.Combine(Path.GetTempPath(), "t13b-lines.tst")
            Workspace.Run(Sub(form)
                              form.NewTest()
                              ' AddItem returns the editor now shown, and the cast fails if adding
                              ' "Long Answer" opened any other editor type.
                              Dim longAnswer As UItemLongAnswer = CType(Editing.AddItem(form, "Long Answer"), UItemLongAnswer)
                              TypeNumber(longAnswer.NumericUpDownExtraLines, "5")
                              Dim shortAnswer As UItemShortAnswer = CType(Editing.AddItem(form, "Short Answer"), UItemShortAnswer)
                              TypeNumber(shortAnswer.NumericUpDownExtraLines, "7")
                              ' The assertions below read this path back, so they depend on Save
                              ' writing to the path set here.
                              form.CurrentTest.TestFilePath = file
                              form.MenuItemSave.PerformClick()
                          End Sub)
            ' The file is read only after Workspace.Run has returned.
            Dim saved As String = IO.File.ReadAllText(file)
            Assert.Contains("<ExtraLines>5</ExtraLines>", saved)
            Assert.Contains("<ExtraLines>7</ExtraLines>", saved)
        End Sub

        ''' <summary>
        ''' The blank starts on a word that ends the sentence. The test then adds a second item with
        ''' a one-letter blank, adds and removes a blank before the first, and finally saves and
        ''' reopens the test to check the words, the numbered markers and the colours.
        ''' </summary>
        <Fact>
        Public Sub MakeBlankLeavesTheFinalPeriodOutside()
            Workspace.Run(Sub(form)
                              form.NewTest()
                              Dim editor As UItemFillBlank = CType(Editing.AddItem(form, "Fill-in-the-Blanks"), UItemFillBlank)
                              ' TypeText writes through SelectedText after focusing, the same path
                              ' as typing at the caret.
                              Editing.TypeText(editor.TextAnswer, "Water boils at 100 degrees.")
                              ' The selection covers the seven letters of "degrees" and stops
                              ' before the period.
                              editor.TextAnswer.Select(editor.TextAnswer.Text.IndexOf("degrees"), 7)
                              editor.ButtonMakeBlank.PerformClick()
                              ' The item is read from TestItems only after UpdateCurrentUTestItem
                              ' has copied the editor's state into it.
                              form.CurrentTest.MyDesignView.UpdateCurrentUTestItem()

                              Dim item As ItemFillBlank = CType(form.CurrentTest.MyDesignView.TestItems(0), ItemFillBlank)
                              Assert.Equal("degrees", CType(item.Words(0), WordItem).WordText)
                              ' A blank becomes a bracketed number and ten underscores, and the
                              ' period stays after the marker.
                              Assert.Equal("Water boils at 100 [1]__________.", item.TextString1)

                              ' A one-letter blank keeps its colour through the editor's RTF copies; the first
                              ' item, shown again, then gets a blank before its own.
                              Dim letter As UItemFillBlank = CType(Editing.AddItem(form, "Fill-in-the-Blanks"), UItemFillBlank)
                              ' In "Go to camp B." the letter B sits at index 11 and the period at
                              ' 12.
                              Editing.TypeText(letter.TextAnswer, "Go to camp B.")
                              ' One character is selected, so the blank is a single letter.
                              letter.TextAnswer.Select(11, 1)
                              letter.ButtonMakeBlank.PerformClick()
                              ' No UpdateCurrentUTestItem is called for the second item, so the
                              ' assertion that follows checks that moving to item 0 stores the
                              ' second editor's blank on its own.
                              form.CurrentTest.MyDesignView.MoveTo(0)
                              ' Item 1 is the one-letter item, read after the view has moved away
                              ' from it.
                              Dim oneLetter As ItemFillBlank = CType(form.CurrentTest.MyDesignView.TestItems(1), ItemFillBlank)
                              Assert.Equal({"B", "Go to camp [1]__________."}, {CType(oneLetter.Words(0), WordItem).WordText, oneLetter.TextString1})
                              ' The editor is fetched again after MoveTo rather than reusing the
                              ' earlier reference.
                              editor = CType(form.CurrentTest.MyDesignView.CurrentUTestItem, UItemFillBlank)

                              ' A blank before it renumbers its marker, and so does removing that blank.
                              editor.TextAnswer.Select(editor.TextAnswer.Text.IndexOf("100"), 3)
                              ' "100" comes before the existing "degrees" blank, so the words list
                              ' must now start with "100" and the markers renumber to [1] and [2].
                              editor.ButtonMakeBlank.PerformClick()
                              form.CurrentTest.MyDesignView.UpdateCurrentUTestItem()
                              item = CType(form.CurrentTest.MyDesignView.TestItems(0), ItemFillBlank)
                              Assert.Equal({"100", "degrees"}, {CType(item.Words(0), WordItem).WordText, CType(item.Words(1), WordItem).WordText})
                              ' The space between the two blanks stays, and the period still
                              ' follows the last marker.
                              Assert.Equal("Water boils at [1]__________ [2]__________.", item.TextString1)
                              ' An empty selection at the start of "100" is enough for Remove
                              ' Blank to find that blank.
                              editor.TextAnswer.Select(editor.TextAnswer.Text.IndexOf("100"), 0)
                              ' Removing the first blank must hand [1] back to "degrees", as the
                              ' two assertions below check.
                              editor.ButtonRemoveBlank.PerformClick()
                              form.CurrentTest.MyDesignView.UpdateCurrentUTestItem()
                              item = CType(form.CurrentTest.MyDesignView.TestItems(0), ItemFillBlank)
                              Assert.Equal("degrees", CType(item.Words(0), WordItem).WordText)
                              ' After the removal the text is back to its single-blank form.
                              Assert.Equal("Water boils at 100 [1]__________.", item.TextString1)
                              ' A blank over the first word gets its marker in the text's colour.
                              editor.TextAnswer.Select(0, 5)
                              ' No update call follows this step. The MoveTo(1) below is what
                              ' stores this blank, and its marker's colour is checked only after
                              ' the save and reopen.
                              editor.ButtonMakeBlank.PerformClick()

                              ' Shown again, the one-letter blank is still in the key colour, in the editor
                              ' and in Document View's key.
                              form.CurrentTest.MyDesignView.MoveTo(1)
                              ' The editor shown for item 1 is fetched again after the move.
                              letter = CType(form.CurrentTest.MyDesignView.CurrentUTestItem, UItemFillBlank)
                              ' The B is selected so that SelectionColor reports its colour.
                              letter.TextAnswer.Select(letter.TextAnswer.Text.IndexOf("B"), 1)
                              ' Colours are compared by ToArgb, because Color equality also
                              ' compares names and a red read back from the box would not equal
                              ' the named Color.Red.
                              Assert.Equal(Color.Red.ToArgb(), letter.TextAnswer.SelectionColor.ToArgb())
                              ' Tab index 1 shows Document View.
                              form.CurrentTest.TabControlViews.SelectedTabIndex = 1
                              oneLetter = CType(form.CurrentTest.MyDesignView.TestItems(1), ItemFillBlank)
                              Assert.Equal({"B", "Go to camp [1]__________."}, {CType(oneLetter.Words(0), WordItem).WordText, oneLetter.TextString1})
                              ' The lines are taken from item 1's rich label named "answer" in
                              ' Document View.
                              Dim lines As RichTextLineCollection = form.CurrentTest.MyDocumentView.Document.Items(1).RichLabels("answer").RichTextLines
                              ' The lines, words and characters are flattened into one list. Only
                              ' the B and the period are kept, in text order, so key(0) is the B
                              ' and key(1) is the period.
                              Dim key As RichTextCharacter() = lines.Cast(Of RichTextLine)().SelectMany(Function(l) l.Words.Cast(Of RichTextWord)()).SelectMany(Function(w) w.Characters.Cast(Of RichTextCharacter)()).Where(Function(c) c.Text = "B" OrElse c.Text = ".").ToArray()
                              ' Document View must draw the B in the layout's key colour and the
                              ' period in black.
                              Assert.Equal({form.CurrentTest.MyDocumentView.Document.Properties.DocumentLayout.KeyTextColor.ToArgb(), Color.Black.ToArgb()}, {key(0).Color.ToArgb(), key(1).Color.ToArgb()})
                              ' The view switches back to Design View before the save.
                              form.CurrentTest.TabControlViews.SelectedTabIndex = 0

                              ' Saved and opened again, the blanks are as they were.
                              Dim file As String = Path.Combine(Path.GetTempPath(), "valravo-blanks.tst")
                              ' The test relies on Save writing to this path, since OpenTest reads
                              ' it back below.
                              form.CurrentTest.TestFilePath = file
                              form.MenuItemSave.PerformClick()
                              form.CloseTest()
                              ' The blanks must come back from the file, not from the editors,
                              ' because the test was closed first.
                              form.OpenTest(file)
                              oneLetter = CType(form.CurrentTest.MyDesignView.TestItems(1), ItemFillBlank)
                              Assert.Equal({"B", "Go to camp [1]__________."}, {CType(oneLetter.Words(0), WordItem).WordText, oneLetter.TextString1})
                              ' Item 0's blank covers "Water", so its first TextCharacters2 entry
                              ' is the "[" of marker [1].
                              Dim marker As RichTextCharacter = CType(form.CurrentTest.MyDesignView.TestItems(0).TextCharacters2(0), RichTextCharacter)
                              ' That marker must be drawn in black after the reopen.
                              Assert.Equal({"[", Color.Black.ToArgb()}, {marker.Text, marker.Color.ToArgb()})
                              form.CloseTest()
                          End Sub)
        End Sub

        ''' <summary>
        ''' The test opens a hand-written legacy file and checks the short answer's text, answer,
        ''' marks, inactive flag and green colour. It then reopens the file from Recent, before and
        ''' after Save rewrites it, opens it through Open Legacy Test, and finally deletes it to
        ''' check the Recent entry's warning.
        ''' </summary>
        <Fact>
        Public Sub LegacyShortAnswerKeepsItsTextAnswerMarksAndColourAndOpensFromTheRecentList()
            ' The file has two document properties (an Arial 12 font and a green text colour) and
            ' two items: a True False item and an inactive Short Answer worth 3 marks.
            Dim legacyFile As String = LegacyTest("t13b-short.sht",
                "<Property name=""Font"" type=""System.Drawing.Font"" value=""[Font: Name=Arial, Size=12]"" /><Property name=""TextColor"" type=""System.Drawing.Color"" value=""Color [Green]"" />",
                "<Item type=""True False"" Text=""Paris is in France."" /><Item type=""Short Answer"" Text=""Capital of France?"" Answer=""Paris"" Marks=""3"" IsActive=""False"" />")
            Workspace.Run(Sub(form)
                              form.OpenTest(legacyFile)
                              ' Item 1 is the Short Answer, the second Item element.
                              Dim item As ItemShortAnswer = CType(form.CurrentTest.MyDesignView.TestItems(1), ItemShortAnswer)
                              ' MarksValue is compared with the string "3" taken from the Marks
                              ' attribute.
                              Assert.Equal({"Capital of France?", "Paris", "3"}, {item.TextString1, item.TextString2, item.MarksValue})
                              Assert.False(item.IsActive)
                              ' The colour that Document View draws the questions in: the true/false one open in
                              ' its editor, which Document View writes back, the other not yet shown.
                              form.CurrentTest.TabControlViews.SelectedTabIndex = 1
                              ' The loop covers both items, so the shown True False item and the
                              ' Short Answer not yet shown must both be green.
                              For Each question As TestItem In form.CurrentTest.MyDesignView.TestItems
                                  Assert.Equal(Color.Green.ToArgb(), CType(question.TextCharacters1(0), RichTextCharacter).Color.ToArgb())
                              Next
                              ' Closing the test leaves the file in the Recent list for the loop
                              ' below.
                              form.CloseTest()

                              ' A genuine legacy .sht, then the same file once Save has written the new format over it.
                              For Each saved As Boolean In {False, True}
                                  ' The Recent entry is found by its text, which is the full path.
                                  ' First throws if opening did not add it.
                                  form.MenuItemRecent.DropDownItems.Cast(Of ToolStripItem)().First(Function(recent) recent.Text = legacyFile).PerformClick()
                                  ' Each pass must open the file with the short answer in place.
                                  Assert.Equal("Capital of France?", form.CurrentTest.MyDesignView.TestItems(1).TextString1)
                                  ' The passes run in order. In the first, the file is still
                                  ' legacy and has no ApplicationInfo. SaveTest then rewrites it,
                                  ' so in the second pass the file contains ApplicationInfo.
                                  Assert.Equal(saved, IO.File.ReadAllText(legacyFile).Contains("ApplicationInfo"))
                                  ' This save is what turns the file into the new format for the
                                  ' next pass.
                                  form.SaveTest(False)
                                  form.CloseTest()
                              Next
                          End Sub)
            ' File > Open Legacy Test opens the saved file too; once the file is gone, its Recent
            ' entry gives the open's warning.
            Workspace.RunWithDialog(Sub(form) form.MenuItemOpenLegacy.PerformClick(), Sub(d) Helpers.ChooseFile(d, legacyFile))
            ' The check runs after the dialog has been answered with the legacy file.
            Workspace.Run(Sub(form)
                              Assert.Equal("Capital of France?", form.CurrentTest.MyDesignView.TestItems(1).TextString1)
                              form.CloseTest()
                          End Sub)
            ' Deleting the file makes the Recent entry point nowhere.
            IO.File.Delete(legacyFile)
            ' The tab count is taken inside the same run, just before the click.
            Dim tabs As Integer = 0
            Workspace.RunWithDialog(Sub(form)
                                        tabs = form.TabControlTests.TabCount
                                        form.MenuItemRecent.DropDownItems.Cast(Of ToolStripItem)().First(Function(recent) recent.Text = legacyFile).PerformClick()
                                    End Sub, Sub(box) Workspace.Click(box, "OK"))
            ' A failed open must add no tab.
            Workspace.Run(Sub(form) Assert.Equal(tabs, form.TabControlTests.TabCount))
        End Sub

        ''' <summary>
        ''' A bad file is opened first. It must not leave an empty tab behind, and a good file
        ''' opened after it must open normally with the progress bar hidden.
        ''' </summary>
        <Fact>
        Public Sub OpeningLeavesNoEmptyTabAndNoProgressBar()
            ' The PaperWidth value "ten" cannot be read as an Int32, and the file has no items.
            Dim badFile As String = LegacyTest("t13b-bad.sht", "<Property name=""PaperWidth"" type=""System.Int32"" value=""ten"" />", "")
            Dim goodFile As String = Path.Combine(Path.GetTempPath(), "t13b-good.tst")
            ' The copy overwrites any earlier copy left in the temp folder.
            IO.File.Copy(Workspace.StartFile, goodFile, True)
            Workspace.Run(Sub(form)
                              Dim tabs As Integer = form.TabControlTests.TabPages.Count
                              ' The cast error must reach the caller as an InvalidCastException.
                              Assert.Throws(Of InvalidCastException)(Sub() form.OpenTest(badFile))
                              ' The failed open must leave the page count unchanged.
                              Assert.Equal(tabs, form.TabControlTests.TabPages.Count)
                              form.OpenTest(goodFile)
                              ' The selected tab is named after the opened file.
                              Assert.Equal("t13b-good.tst", form.TabControlTests.SelectedTab.Text)
                              ' The progress bar must be hidden once the open has finished.
                              Assert.False(form.ProgressBarDocument.Visible)
                              form.CloseTest()
                          End Sub)
        End Sub

        ''' <summary>
        ''' Closing the main window asks about each changed test. While the first question is shown,
        ''' a file is opened as a second launch would open it. The next question is cancelled, and
        ''' the test checks that the window stays open with the file's tab and that no exception
        ''' reached Application.ThreadException.
        ''' </summary>
        <Fact>
        Public Sub TestOpenedByASecondLaunchDuringTheExitQuestionGivesNoError()
            Dim file As String = Path.Combine(Path.GetTempPath(), "valravo-second.tst")
            IO.File.Copy(Workspace.StartFile, file, True)
            ' What reaches the program's unexpected error box.
            Dim errors As New List(Of Exception)
            ' Each exception routed to Application.ThreadException is collected instead of being
            ' shown.
            Dim noteError As Threading.ThreadExceptionEventHandler = Sub(sender, e) errors.Add(e.Exception)
            Workspace.Run(Sub(form)
                              ' The handler is added inside Workspace.Run, and the run below
                              ' removes it.
                              AddHandler Application.ThreadException, noteError
                              ' Two new tests, each given a Divider, so closing has two tests to
                              ' ask about.
                              For i As Integer = 1 To 2
                                  form.NewTest()
                                  Helpers.AddItems(form.CurrentTest, "Divider")
                              Next
                          End Sub)
            ' The program is started again with a file while the first question is shown, as
            ' MyApplication_StartupNextInstance hands it on; the next question is answered Cancel.
            Workspace.RunWithDialog(Sub(form) form.Close(),
                                    Sub(question)
                                        ' Opening the file on the main form from inside the first
                                        ' question's answer stands for the second launch.
                                        My.Forms.FormWorkspace.OpenTest(file)
                                        ' "No" answers the first question, and the next question
                                        ' is the one cancelled.
                                        Workspace.Click(question, "No")
                                    End Sub,
                                    Sub(question) Workspace.Click(question, "Cancel"))
            Workspace.Run(Sub(form)
                              ' The handler is removed because Application.ThreadException is a
                              ' shared event that the other tests would otherwise keep feeding.
                              RemoveHandler Application.ThreadException, noteError
                              ' The window stays visible because the exit was cancelled.
                              Assert.True(form.Visible)
                              ' The file opened by the second launch has a tab of its own.
                              Assert.Contains("valravo-second.tst", form.TabControlTests.TabPages.Cast(Of TabPage)().Select(Function(page) page.Text))
                          End Sub)
            ' The errors list is checked after the run, once the handler is gone.
            Assert.Empty(errors)
        End Sub

        ''' <summary>
        ''' The reminder's tick handler is run while the Save As dialog is open. A timer answers any
        ''' window other than the dialog and the main form, and the test asserts that no such window
        ''' appeared.
        ''' </summary>
        <Fact>
        Public Sub SaveReminderWaitsWhileADialogIsOpen()
            ' This flag is set only by the timer's handler below.
            Dim reminded As Boolean = False
            Workspace.Run(Sub(form)
                              form.NewTest()
                              ' The Divider changes the new test, which gives the reminder
                              ' something unsaved.
                              Helpers.AddItems(form.CurrentTest, "Divider")
                          End Sub)
            Workspace.RunWithDialog(Sub(form) form.MenuItemSaveAs.PerformClick(),
                                    Sub(dialog)
                                        ' The reminder's tick comes while the Save As dialog is open; a
                                        ' reminder shown over it is answered No.
                                        Using answer As New Timer
                                            ' The answer timer runs every 200 ms; its Tick runs on
                                            ' the UI thread while a modal loop pumps messages, so
                                            ' it can answer a reminder shown modally by the Invoke
                                            ' below.
                                            answer.Interval = 200
                                            AddHandler answer.Tick, Sub()
                                                                        ' The open forms are copied to an array first,
                                                                        ' because clicking No can close a form while the
                                                                        ' list is being walked.
                                                                        For Each message As Form In Application.OpenForms.Cast(Of Form)().ToArray()
                                                                            ' Any visible form other than the Save As dialog and
                                                                            ' the main window counts as a reminder.
                                                                            If message IsNot dialog AndAlso message IsNot My.Forms.FormWorkspace AndAlso message.Visible Then
                                                                                reminded = True
                                                                                Workspace.Click(message, "No")
                                                                            End If
                                                                        Next
                                                                    End Sub
                                            answer.Start()
                                            ' The private TimerSaveReminder_Tick handler is
                                            ' invoked through reflection with a null sender, so
                                            ' the tick comes now instead of after the real timer's
                                            ' interval.
                                            GetType(FormWorkspace).GetMethod("TimerSaveReminder_Tick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(My.Forms.FormWorkspace, {Nothing, EventArgs.Empty})
                                        End Using
                                        ' Cancel closes the Save As dialog without saving.
                                        Workspace.Click(dialog, "Cancel")
                                    End Sub)
            Workspace.Run(Sub(form)
                              ' IsChanged is cleared so that CloseTest has nothing to ask about.
                              form.CurrentTest.IsChanged = False
                              form.CloseTest()
                          End Sub)
            ' The flag is read after both runs have finished.
            Assert.False(reminded)
        End Sub

        <Fact>
        Public Sub AboutShowsItsVersionAndCopyrightLines()
            Workspace.RunWithDialog(Sub(form) form.MenuItemAbout.PerformClick(),
                                    Sub(dialog)
                                        Dim about As FormAbout = CType(dialog, FormAbout)
                                        ' The version label must end with a space, four numbers
                                        ' joined by dots, and a trailing space.
                                        Assert.Matches(" \d+\.\d+\.\d+\.\d+ $", about.LabelVersion.Text)
                                        ' The measured text must be no taller than the label's
                                        ' client area.
                                        Assert.True(TextRenderer.MeasureText(about.LabelVersion.Text, about.LabelVersion.Font).Height <= about.LabelVersion.ClientSize.Height)
                                        Assert.NotEqual("", about.LabelCopyright.Text)
                                        Workspace.Click(dialog, "OK")
                                    End Sub)
            ' The program itself names its copyright, which the About box shows when it runs.
            Dim copyright As Reflection.AssemblyCopyrightAttribute = CType(Attribute.GetCustomAttribute(GetType(FormAbout).Assembly, GetType(Reflection.AssemblyCopyrightAttribute)), Reflection.AssemblyCopyrightAttribute)
            Assert.StartsWith("Copyright", copyright.Copyright)
        End Sub

        <Fact>
        Public Sub NumberingRestartLabelEndsBeforeItsBox()
            Workspace.Run(Sub(form)
                              form.NewTest()
                              Dim editor As UItemNumbering = CType(Editing.AddItem(form, "Numbering Restart"), UItemNumbering)
                              Dim label As Label = editor.LabelNumber
                              ' The measured right edge of the label's text must not pass the left
                              ' edge of the number box.
                              Assert.True(label.Left + TextRenderer.MeasureText(label.Text, label.Font).Width <= editor.NumericUpDownNumber.Left)
                          End Sub)
        End Sub
    End Class
End Namespace
