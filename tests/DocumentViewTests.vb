Imports System.Drawing.Printing
Imports System.IO
Imports ZallaLor.ValraVo.Enumerations

Namespace ZallaLor.ValraVo.Tests
    ''' <summary>
    ''' Builds the questions that the view tests lay out, and reads back what the views show.
    ''' </summary>
    Friend Module PageViewHelpers
        ''' <summary>
        ''' Adds an item with a question to the design view, as the multiple-choice import does:
        ''' the question as RTF, its spans and characters; then numbers the questions.
        ''' </summary>
        Function AddQuestion(Of T As TestItem)(ByVal test As UTestDoc, ByVal item As T, Optional ByVal question As String = Nothing) As T
            ' When question is Nothing, the item's text fields are left untouched; the tests use
            ' this for ItemPageBreak, which is added with no text.
            If question IsNot Nothing Then
                ' TextRtf1 is set first because the spans and characters below are both parsed
                ' from it, so all three stay in step with the same RTF.
                item.TextRtf1 = ToRtf(question)
                item.TextString1 = question
                item.TextSpans1 = New RichTextSpanCollection(item.TextRtf1)
                item.TextCharacters1 = Characters(item.TextRtf1)
            End If
            ' The item is appended, so the design view holds questions in the order the helpers
            ' are called, and the layouts and question numbers the tests check follow that order.
            test.MyDesignView.TestItems.Add(item)
            ' These three calls run after every add, in this order, so whatever they recompute
            ' already covers the new item before a test switches to another view.
            test.MyDesignView.ResetQuestionNumbers()
            test.MyDesignView.SetTotalMarks()
            test.MyDesignView.ToggleRedrawSwitches()
            Return item
        End Function

        ''' <summary>
        ''' The RTF comes from a throwaway RichTextBox rather than being written by hand, so it is
        ''' in the form the control itself produces. When red is given, only its first occurrence is
        ''' coloured, and it must occur in text; with "The capital of Spain is [1]Madrid" and
        ''' "Madrid", characters 27 to 32 are selected.
        ''' </summary>
        Function ToRtf(ByVal text As String, Optional ByVal red As String = Nothing) As String
            Using box As New RichTextBox
                box.Text = text
                If red IsNot Nothing Then
                    box.Select(text.IndexOf(red), red.Length)
                    box.SelectionColor = Color.Red
                End If
                ' Rtf is read inside the Using block, while the box is still alive.
                Return box.Rtf
            End Using
        End Function

        ''' <summary>
        ''' This is the same RTF-to-spans-to-characters path that AddQuestion uses, so choices,
        ''' match items and words end up built the same way as question text.
        ''' </summary>
        Function Characters(ByVal rtf As String) As RichTextCharacterCollection
            Return RichTextUtilities.RichTextSpansToCharacters(New RichTextSpanCollection(rtf))
        End Function

        ''' <summary>
        ''' key marks the correct answer through SelectedKey; left out, it is False, so a question
        ''' has only as many correct answers as the choices passed True.
        ''' </summary>
        Function Choice(ByVal text As String, Optional ByVal key As Boolean = False) As ChoiceItem
            Dim c As New ChoiceItem With {.TextString = text, .TextRtf = ToRtf(text), .SelectedKey = key}
            c.TextCharacters = Characters(c.TextRtf)
            Return c
        End Function

        Function TrueFalse(ByVal test As UTestDoc, ByVal question As String) As ItemTrueFalse
            ' The choices are added after AddQuestion returns, onto the same object the design
            ' view already holds; True is the key and False is not.
            Dim item As ItemTrueFalse = AddQuestion(test, New ItemTrueFalse, question)
            item.Choices.Add(Choice("True", True))
            item.Choices.Add(Choice("False"))
            Return item
        End Function

        ''' <summary>
        ''' A multiple-choice (3 choices), a true/false, a matching (2 pairs) and a
        ''' fill-in-the-blank (1 blank) question.
        ''' </summary>
        Sub AddFourQuestions(ByVal test As UTestDoc)
            ' Three choices with Jupiter as the only key; the document test later looks for the
            ' "[A]" choice label this item produces.
            Dim mc As ItemMultipleChoice = AddQuestion(test, New ItemMultipleChoice, "Which planet is largest?")
            mc.Choices.Add(Choice("Mars"))
            mc.Choices.Add(Choice("Jupiter", True))
            mc.Choices.Add(Choice("Venus"))
            ' The returned true/false item is not needed here, only its place as the second
            ' question.
            TrueFalse(test, "Paris is in France.")
            Dim matching As ItemMatching = AddQuestion(test, New ItemMatching, "Match each country to its capital.")
            ' Each array holds a left text, a right text and a match letter, so the two pairs give
            ' two left items, two right items and two MatchIndex entries, all in the same order.
            For Each pair As String() In {New String() {"France", "Paris", "a"}, New String() {"Italy", "Rome", "b"}}
                Dim left As New LeftMatchItem With {.TextString = pair(0), .TextRtf = ToRtf(pair(0))}
                left.TextCharacters = Characters(left.TextRtf)
                Dim right As New RightMatchItem With {.TextString = pair(1), .TextRtf = ToRtf(pair(1))}
                right.TextCharacters = Characters(right.TextRtf)
                matching.LeftMatchItems.Add(left)
                matching.RightMatchItems.Add(right)
                ' The match letter is stored as given ("a", then "b"), one entry per pair, beside
                ' the left and right items of that pair.
                matching.MatchIndexes.Add(New MatchIndex With {.Index = pair(2)})
            Next
            ' The question text shows the blank as "[1]__________", while TextRtf2 holds the same
            ' sentence with the answer filled in.
            Dim blank As ItemFillBlank = AddQuestion(test, New ItemFillBlank, "The capital of Spain is [1]__________")
            ' Only "Madrid" is coloured red in the answer version, so it is the one span that
            ' differs from the surrounding text.
            blank.TextRtf2 = ToRtf("The capital of Spain is [1]Madrid", "Madrid")
            blank.TextSpans2 = New RichTextSpanCollection(blank.TextRtf2)
            blank.TextCharacters2 = Characters(blank.TextRtf2)
            ' The blank's answer word carries its own characters, built from a separate RTF
            ' holding just that word.
            blank.Words.Add(New WordItem With {.WordText = "Madrid", .WordCharacters = Characters(ToRtf("Madrid"))})
        End Sub

        ''' <summary>
        ''' The labels and text lines laid out in the columns, in order.
        ''' </summary>
        Function ColumnText(ByVal columns As IEnumerable(Of PageColumn)) As String
            ' Particles are read column by column, in the order the columns are given, and only
            ' labels and rich text lines count; pictures and other particles add nothing. Each
            ' line's words are joined as they stand with no separator, and then every part is
            ' joined with one space, so an empty set of columns gives "".
            Dim parts As New List(Of String)
            ' Cast(Of Particle) raises InvalidCastException if a column holds anything that is not
            ' a Particle.
            For Each particle As Particle In columns.SelectMany(Function(c) c.Particles.Cast(Of Particle)())
                If TypeOf particle Is MyLabel Then parts.Add(CType(particle, MyLabel).Text)
                ' A line becomes one part, so a question that wraps over two lines gives two parts
                ' separated by a space.
                If TypeOf particle Is RichTextLine Then parts.Add(String.Join("", CType(particle, RichTextLine).Words.Cast(Of RichTextWord)().Select(Function(w) w.Text)))
            Next
            Return String.Join(" ", parts)
        End Function

        ''' <summary>
        ''' The row of a grid found by its labels from a root category.
        ''' </summary>
        Function GridItemOf(ByVal options As VisualHint.SmartPropertyGrid.PropertyGrid, ByVal ParamArray labels As String()) As GridItem
            ' Refresh runs on every call, before the rows are searched.
            options.Refresh()
            ' The search starts from the selected row of the first inner WinForms PropertyGrid and
            ' climbs parent by parent to the root, so a row must be selected when this runs.
            Dim item As GridItem = options.Controls.OfType(Of PropertyGrid)().First().SelectedGridItem
            Do While item.Parent IsNot Nothing
                item = item.Parent
            Loop
            ' Each label must match a child row's label exactly at the next level down; First
            ' raises InvalidOperationException on the first label with no match. For example
            ' "Question Items", "Fill-in-the-Blanks", "Numbering Style" goes down three levels.
            For Each label As String In labels
                item = item.GridItems.Cast(Of GridItem)().First(Function(g) g.Label = label)
            Next
            Return item
        End Function

        ''' <summary>
        ''' Sets an option row of a grid as the user does, through the row.
        ''' </summary>
        Sub SetOption(ByVal options As VisualHint.SmartPropertyGrid.PropertyGrid, ByVal value As Object, ByVal ParamArray labels As String())
            Dim item As GridItem = GridItemOf(options, labels)
            ' The value goes through the row's PropertyDescriptor onto the parent row's Value, the
            ' object that owns the property, rather than being assigned to the option object
            ' directly.
            item.PropertyDescriptor.SetValue(item.Parent.Value, value)
        End Sub

        Function GridOf(ByVal dialog As Form) As VisualHint.SmartPropertyGrid.PropertyGrid
            ' Takes the first SmartPropertyGrid that Workspace.AllControls gives for the dialog;
            ' First raises an exception if the dialog has none.
            Return Workspace.AllControls(dialog).OfType(Of VisualHint.SmartPropertyGrid.PropertyGrid)().First()
        End Function

        ''' <summary>
        ''' Writes the view's pages to a PDF and gives pdfinfo's page count and pdftotext's text.
        ''' </summary>
        Function ExportPdf(ByVal view As UPageView) As Tuple(Of Integer, String)
            ' GetTempFileName creates an empty file, which the export then writes over; the path
            ' is quoted before it is passed to the tools, so spaces in it do not split the
            ' argument.
            Dim file As String = Path.GetTempFileName()
            view.ExportPdf(file)
            ' The pdfinfo output is split on line feeds, the line that starts with "Pages:" (six
            ' characters) is taken, and the rest is trimmed: "Pages:          2" gives 2. CInt
            ' raises an exception if what is left is not a number.
            Dim pages As Integer = CInt(RunTool("pdfinfo", """" & file & """").Split(ControlChars.Lf).First(Function(l) l.StartsWith("Pages:")).Substring(6).Trim())
            ' With "-" as its output, pdftotext writes the text to standard output, which is where
            ' RunTool reads it.
            Dim text As String = RunTool("pdftotext", """" & file & """ -")
            ' The file is deleted only after both tools have run; if either tool or the parsing
            ' throws, the temporary file is left behind.
            IO.File.Delete(file)
            Return Tuple.Create(pages, text)
        End Function

        ''' <summary>
        ''' Runs a tool and gives what it writes.
        ''' </summary>
        Function RunTool(ByVal tool As String, ByVal arguments As String) As String
            ' UseShellExecute must be False for standard output to be redirected; the tool is
            ' found by name, so it has to be on the PATH.
            Dim info As New ProcessStartInfo(tool, arguments) With {.UseShellExecute = False, .RedirectStandardOutput = True}
            Using p As Process = Process.Start(info)
                ' The output is read to the end before waiting, because waiting first can block
                ' for good once the tool fills the pipe buffer.
                Dim output As String = p.StandardOutput.ReadToEnd()
                p.WaitForExit()
                Return output
            End Using
        End Function

        ''' <summary>
        ''' Prints through the print dialog, which answer sets up, to the PDF queue; gives the
        ''' number of pages drawn in each print job.
        ''' </summary>
        Function Print(ByVal document As PrintDocument, ByVal menu As Func(Of FormWorkspace, ToolStripMenuItem), ByVal answer As Action(Of FormPrintDialog)) As List(Of Integer)
            ' Each BeginPrint appends a 0 and each PrintPage adds one to the last entry, so every
            ' entry is the page count of one job; {1, 1} means two jobs of one page each.
            Dim jobs As New List(Of Integer)
            Dim beginPrint As PrintEventHandler = Sub(sender, e) jobs.Add(0)
            Dim printPage As PrintPageEventHandler = Sub(sender, e) jobs(jobs.Count - 1) += 1
            AddHandler document.BeginPrint, beginPrint
            AddHandler document.PrintPage, printPage
            ' The first lambda clicks the menu item that opens the dialog; the second lets answer
            ' set the dialog up and then clicks its Print button.
            Workspace.RunWithDialog(Sub(form) menu(form).PerformClick(),
                                    Sub(dialog)
                                        answer(CType(dialog, FormPrintDialog))
                                        Workspace.Click(dialog, "Print")
                                    End Sub)
            ' The handlers are removed so that later prints of the same document do not add to
            ' this list.
            RemoveHandler document.BeginPrint, beginPrint
            RemoveHandler document.PrintPage, printPage
            Return jobs
        End Function
    End Module

    ''' <summary>
    ''' xUnit runs tests in the same collection one after another, never in parallel, which these
    ''' tests rely on because they share the one workspace form and its settings.
    ''' </summary>
    <Collection("Workspace")>
    Public Class DocumentViewTests
        <Fact>
        Public Sub DocumentPagesAreBuiltFromTheItemsAndRebuiltWhenAnOptionChanges()
            Workspace.Run(Sub(form)
                              form.NewTest()
                              Dim test As UTestDoc = form.CurrentTest
                              AddFourQuestions(test)
                              ' Tab 1 shows the document view; selecting it is what these tests do
                              ' before they read the laid-out pages.
                              test.TabControlViews.SelectedTabIndex = 1
                              Dim document As Document = test.MyDocumentView.Document
                              Assert.Equal(4, document.Items.Count)
                              ' All four questions fit on one page in the default layout, and
                              ' "[A]" shows the choice labels are letters before any option
                              ' changes.
                              Assert.Equal(1, document.Pages.Count)
                              Dim text As String = ColumnText(document.Pages(0).Columns)
                              Assert.Contains("Which planet is largest?", text)
                              Assert.Contains("[A]", text)
                              ' IsChanged is cleared here so the later assertion shows that the
                              ' option change itself marked the test as changed.
                              test.IsChanged = False

                              ' The tab is not reselected, yet the page has two columns right
                              ' after the option is set, so setting the option is enough to
                              ' rebuild the pages.
                              SetOption(test.MyDocumentView.PropertyGridOptions, DocumentColumnEnumeration.TwoColumns, "Layout", "Columns")
                              Assert.Equal(2, document.Pages(0).Columns.Count)
                              SetOption(test.MyDocumentView.PropertyGridOptions, FillBlanksNumberingStyleEnumeration.Numeric, "Question Items", "Fill-in-the-Blanks", "Numbering Style")
                              ' Switching fill-in-the-blank numbering to numeric brings "[1]" into
                              ' the laid-out text.
                              Assert.Contains("[1]", ColumnText(document.Pages(0).Columns))
                              Assert.True(test.IsChanged)
                              Assert.True(test.MyDocumentView.AnswerSheetMustRedraw)
                          End Sub)
        End Sub

        <Fact>
        Public Sub ZoomKeyViewAndPageNavigationChangeTheShownPage()
            Workspace.Run(Sub(form)
                              form.NewTest()
                              Dim test As UTestDoc = form.CurrentTest
                              TrueFalse(test, "First page question.")
                              AddQuestion(test, New ItemPageBreak)
                              TrueFalse(test, "Second page question.")
                              test.TabControlViews.SelectedTabIndex = 1
                              Dim view As UDocumentView = test.MyDocumentView
                              ' At zoom 100 the page panel is exactly as wide as the document
                              ' bounds, and the choice is written into the shared AppSettings.
                              form.ComboBoxItemZoom.SelectedItem = "100"
                              Assert.Equal(view.Document.BoundsWidth, view.PanelPage.Width)
                              Assert.Equal(100, form.AppSettings.DocumentZoom)

                              ' The document has two pages, so the second Next click stays on the
                              ' last page; PageCurrent counts from 0 and the label counts from 1,
                              ' so index 1 reads "Page 2 of 2".
                              view.ButtonNavigateNext.PerformClick()
                              view.ButtonNavigateNext.PerformClick()
                              Assert.Equal(1, view.Document.PageCurrent)
                              Assert.Equal("Page 2 of 2", view.ToolStripLabelPage.Text)
                              view.ButtonNavigateFirst.PerformClick()
                              Assert.Equal(0, view.Document.PageCurrent)
                              view.ButtonKeyView.PerformClick()
                              Assert.True(view.Document.KeyView)

                              ' A new test's document view opens at the zoom last chosen.
                              form.NewTest()
                              Assert.Equal(100, form.CurrentTest.MyDocumentView.Zoom)
                              ' AppSettings outlives this test, and as the assertion above shows,
                              ' its zoom is what the next new test opens at, so the value is set
                              ' to 70 afterwards.
                              form.AppSettings.DocumentZoom = 70
                          End Sub)
        End Sub

        <Fact>
        Public Sub OptionsPaneWidthAndExpandedRowsAreKeptForTheNextView()
            Workspace.Run(Sub(form)
                              form.NewTest()
                              Dim test As UTestDoc = form.CurrentTest
                              test.TabControlViews.SelectedTabIndex = 1
                              Dim split As SplitContainer = test.MyDocumentView.SplitContainer1
                              ' The splitter is placed 400 pixels from the right edge, but the
                              ' Panel2 width is read back afterwards rather than assumed to be
                              ' 400.
                              split.SplitterDistance = split.Width - 400
                              Dim width As Integer = split.Panel2.Width
                              GridItemOf(test.MyDocumentView.PropertyGridOptions, "Layout").Expanded = True
                              ' The view lays the pages out again after a design change.
                              TrueFalse(test, "Paris is in France.")
                              ' Leaving the document tab and coming back after the design change
                              ' makes the pages lay out again; the assertion checks that the
                              ' expanded Layout row survives this.
                              test.TabControlViews.SelectedTabIndex = 0
                              test.TabControlViews.SelectedTabIndex = 1
                              Assert.True(GridItemOf(test.MyDocumentView.PropertyGridOptions, "Layout").Expanded)

                              form.NewTest()
                              form.CurrentTest.TabControlViews.SelectedTabIndex = 1
                              ' A new test's view takes the options pane width from the previous
                              ' view.
                              Assert.Equal(width, form.CurrentTest.MyDocumentView.SplitContainer1.Panel2.Width)
                              Assert.True(GridItemOf(form.CurrentTest.MyDocumentView.PropertyGridOptions, "Layout").Expanded)
                              ' Only the rows that were expanded carry over; "Question Items" was
                              ' never expanded, so it stays collapsed.
                              Assert.False(GridItemOf(form.CurrentTest.MyDocumentView.PropertyGridOptions, "Question Items").Expanded)
                          End Sub)
        End Sub

        <Fact>
        Public Sub QuestionNumbersLineUpAndItemsFillEachColumnBeforeANewPage()
            Workspace.Run(Sub(form)
                              form.NewTest()
                              Dim test As UTestDoc = form.CurrentTest
                              AddFourQuestions(test)
                              test.TabControlViews.SelectedTabIndex = 1
                              Dim document As Document = test.MyDocumentView.Document
                              ' Every item's "number" label shares one Left value, so the question
                              ' numbers line up in a single column.
                              Assert.Single(document.Items.Cast(Of DocumentItem)().Select(Function(i) i.Labels("number").Left).Distinct())

                              SetOption(test.MyDocumentView.PropertyGridOptions, DocumentColumnEnumeration.TwoColumns, "Layout", "Columns")
                              ' AddFourQuestions gave 4 questions and this loop adds 26, so the
                              ' final question after the break is number 31; the page break itself
                              ' gets no number.
                              For i As Integer = 5 To 30
                                  TrueFalse(test, "Question " & i)
                              Next
                              AddQuestion(test, New ItemPageBreak)
                              TrueFalse(test, "After the break")
                              ' The tab switch makes the view lay out the new items.
                              test.TabControlViews.SelectedTabIndex = 0
                              test.TabControlViews.SelectedTabIndex = 1
                              Dim columns As PageColumn() = document.Pages.Cast(Of DocumentPage)().SelectMany(Function(p) p.Columns.Cast(Of PageColumn)()).ToArray()
                              ' Labels are kept only if they match Like "#*.", that is a digit
                              ' first and a full stop last, such as "12."; the full stop is then
                              ' trimmed, giving 12. Choice labels such as "[A]" start with a
                              ' bracket and are left out.
                              Dim numbers As Func(Of IEnumerable(Of PageColumn), IEnumerable(Of Integer)) = Function(cs) cs.SelectMany(Function(c) c.Particles.OfType(Of MyLabel)()).Where(Function(l) l.Text Like "#*.").Select(Function(l) CInt(l.Text.TrimEnd("."c)))
                              ' Numbers read across every column of every page, in order, come out
                              ' as exactly 1 to 31, so no item is skipped or repeated and columns
                              ' are filled in sequence.
                              Assert.Equal(Enumerable.Range(1, 31), numbers(columns))
                              Assert.True(document.Pages.Count >= 2)
                              ' columns(1) is the second column of the first page, so its having
                              ' numbers shows that the first column overflowed into it before any
                              ' new page began.
                              Assert.NotEmpty(numbers({columns(1)}))
                              ' The page break puts the last question at the top of a page of its own.
                              Assert.Equal({31}, numbers(document.Pages(document.Pages.Count - 1).Columns.Cast(Of PageColumn)()))
                          End Sub)
        End Sub

        <Fact>
        Public Sub PdfHasOnePagePerLaidOutPage()
            Workspace.Run(Sub(form)
                              form.NewTest()
                              Dim test As UTestDoc = form.CurrentTest
                              AddFourQuestions(test)
                              AddQuestion(test, New ItemPageBreak)
                              TrueFalse(test, "The Nile is in Egypt.")
                              test.TabControlViews.SelectedTabIndex = 1
                              ' The PDF is exported from the same laid-out view, so its page count
                              ' is compared with the page count of the document.
                              Dim pdf As Tuple(Of Integer, String) = ExportPdf(test.MyDocumentView)
                              ' The four questions fill one page and the page break forces the
                              ' fifth onto a second page.
                              Assert.Equal(2, test.MyDocumentView.Document.Pages.Count)
                              Assert.Equal(2, pdf.Item1)
                              Assert.Contains("Which planet is largest?", pdf.Item2)
                              Assert.Contains("Nile is in Egypt.", pdf.Item2)
                          End Sub)
        End Sub

        <Fact>
        Public Sub PrintSendsTheWorksheetAndTheKeyOfTheChosenPages()
            ' The document is captured in one Workspace.Run so that Print, which opens its own
            ' dialog through Workspace, can run outside it.
            Dim document As Document = Nothing
            Workspace.Run(Sub(form)
                              form.NewTest()
                              Dim test As UTestDoc = form.CurrentTest
                              For Each question As String In {"One?", "Two?", "Three?"}
                                  ' A page break goes before every question but the first, so
                                  ' three questions give three pages.
                                  If question <> "One?" Then AddQuestion(test, New ItemPageBreak)
                                  TrueFalse(test, question)
                              Next
                              document = test.MyDocumentView.Document
                          End Sub)
            Dim jobs As List(Of Integer) = Print(document.MyPrintDocument, Function(form) form.MenuItemDocumentPrint,
                                                 Sub(dialog)
                                                     ' One key copy and even pages only: page 2 is the
                                                     ' only even page, so the worksheet job and the key
                                                     ' job each draw one page, giving {1, 1}.
                                                     dialog.NumericUpDownKeys.Value = 1
                                                     dialog.RadioButtonEvenPages.Checked = True
                                                 End Sub)
            Assert.Equal(3, document.Pages.Count)
            Assert.Equal({1, 1}, jobs)
        End Sub

        <Fact>
        Public Sub OddPagesOfARangePrintOnlyTheOddPagesInIt()
            Dim document As Document = Nothing
            Workspace.Run(Sub(form)
                              form.NewTest()
                              Dim test As UTestDoc = form.CurrentTest
                              For Each question As String In {"One?", "Two?", "Three?", "Four?"}
                                  If question <> "One?" Then AddQuestion(test, New ItemPageBreak)
                                  TrueFalse(test, question)
                              Next
                              document = test.MyDocumentView.Document
                          End Sub)
            ' Pages 2 to 4: only page 3.
            Dim jobs As List(Of Integer) = Print(document.MyPrintDocument, Function(form) form.MenuItemDocumentPrint,
                                                 Sub(dialog)
                                                     ' Printing from page 2 with odd pages chosen leaves
                                                     ' only page 3, so a single job draws a single page.
                                                     dialog.RadioButtonRangePages.Checked = True
                                                     dialog.NumericUpDownFromPage.Value = 2
                                                     dialog.RadioButtonOddPages.Checked = True
                                                 End Sub)
            Assert.Equal({1}, jobs)
        End Sub

        <Fact>
        Public Sub ChoosingAPrinterInThePrintDialogLaysThePagesOutForItsPaper()
            Dim view As UDocumentView = Nothing
            Workspace.Run(Sub(form)
                              form.NewTest()
                              TrueFalse(form.CurrentTest, "Paris is in France.")
                              view = form.CurrentTest.MyDocumentView
                          End Sub)
            Workspace.RunWithDialog(Sub(form) form.MenuItemDocumentPrint.PerformClick(),
                                    Sub(dialog)
                                        ' The one print queue, listed again, stands for another printer.
                                        Dim printers As ComboBox = CType(dialog, FormPrintDialog).ComboBoxPrinter
                                        ' Items.Add returns the new item's index, so selecting it
                                        ' changes the selection even though the text is the same
                                        ' queue; Cancel follows, yet the assertions below expect
                                        ' the layout to follow the chosen printer's paper.
                                        printers.SelectedIndex = printers.Items.Add(printers.Text)
                                        Workspace.Click(dialog, "Cancel")
                                    End Sub)
            Workspace.Run(Sub(form)
                              Dim paper As PaperSize = view.Document.MyPrintDocument.DefaultPageSettings.PaperSize
                              Assert.Equal(paper.Height, view.Document.BoundsHeight)
                              ' Page height scales with zoom using integer division, for example
                              ' 1100 * 70 \ 100 = 770.
                              Assert.Equal(view.Document.BoundsHeight * view.Zoom \ 100, view.PanelPage.Height)
                          End Sub)
        End Sub

        <Fact>
        Public Sub HeaderDialogReachesThePageOnOkOnly()
            Dim document As Document = Nothing
            Workspace.Run(Sub(form)
                              form.NewTest()
                              TrueFalse(form.CurrentTest, "Paris is in France.")
                              document = form.CurrentTest.MyDocumentView.Document
                          End Sub)
            Workspace.RunWithDialog(Sub(form) form.MenuItemDocumentHeader.PerformClick(),
                                    Sub(dialog)
                                        Dim header As FormDocumentHeaderFooter = CType(dialog, FormDocumentHeaderFooter)
                                        ' The right text box feeds Field3 of the page header, and
                                        ' OK is what applies it.
                                        header.RadioButtonStartPage1.Checked = True
                                        header.TextBoxRight.Text = "Chapter Five Quiz"
                                        Workspace.Click(dialog, "OK")
                                    End Sub)
            Assert.Equal("Chapter Five Quiz", document.Pages(0).Header.Field3)
            Workspace.RunWithDialog(Sub(form) form.MenuItemDocumentHeader.PerformClick(),
                                    Sub(dialog)
                                        ' Text typed and then cancelled does not reach the header,
                                        ' so Field3 keeps the value from the earlier OK.
                                        CType(dialog, FormDocumentHeaderFooter).TextBoxRight.Text = "Cancelled"
                                        Workspace.Click(dialog, "Cancel")
                                    End Sub)
            Assert.Equal("Chapter Five Quiz", document.Pages(0).Header.Field3)
        End Sub

        <Fact>
        Public Sub TitleGroupDialogReachesThePage()
            Dim test As UTestDoc = Nothing
            Workspace.Run(Sub(form)
                              form.NewTest()
                              test = form.CurrentTest
                              TrueFalse(test, "Paris is in France.")
                          End Sub)
            Workspace.RunWithDialog(Sub(form) form.MenuItemDocumentTitleGroup.PerformClick(),
                                    Sub(dialog)
                                        ' The "Top Right" row under "Fields" in the dialog's own
                                        ' grid is set to "Period:", and the exported PDF text is
                                        ' then checked for it.
                                        SetOption(GridOf(dialog), "Period:", "Fields", "Top Right")
                                        Workspace.Click(dialog, "OK")
                                    End Sub)
            Workspace.Run(Sub(form) Assert.Contains("Period:", ExportPdf(test.MyDocumentView).Item2))
        End Sub

        <Fact>
        Public Sub LoadDefaultGivesTheHeaderMadeDefault()
            Dim document As Document = Nothing
            Dim saved As DocumentHeaderProperties = Nothing
            Workspace.Run(Sub(form)
                              ' The shared default header is saved here so that it can be put back
                              ' after the test.
                              saved = form.AppSettings.DefaultDocumentHeaderProperties
                              form.NewTest()
                              document = form.CurrentTest.MyDocumentView.Document
                          End Sub)
            ' "Unit One" is applied and then made default; "Unit Two" is applied but never made
            ' default, so Load Default must bring back "Unit One".
            For Each text As String In {"Unit One", "Unit Two"}
                Workspace.RunWithDialog(Sub(form) form.MenuItemDocumentHeader.PerformClick(),
                                        Sub(dialog)
                                            CType(dialog, FormDocumentHeaderFooter).TextBoxLeft.Text = text
                                            Workspace.Click(dialog, "OK")
                                        End Sub)
                ' Make Default keeps the header as the dialog got it.
                Workspace.RunWithDialog(Sub(form) form.MenuItemDocumentHeader.PerformClick(),
                                        Sub(dialog)
                                            ' The dialog is cancelled after Make Default, so the
                                            ' default is stored without applying the dialog's
                                            ' contents again.
                                            If text = "Unit One" Then Workspace.Click(dialog, "Make Default")
                                            Workspace.Click(dialog, "Cancel")
                                        End Sub)
            Next
            Workspace.RunWithDialog(Sub(form) form.MenuItemDocumentHeader.PerformClick(),
                                    Sub(dialog)
                                        Workspace.Click(dialog, "Load Default")
                                        Workspace.Click(dialog, "OK")
                                    End Sub)
            ' The saved default is put back before the assertion, so a failing assertion still
            ' leaves the shared settings as they were.
            Workspace.Run(Sub(form) form.AppSettings.DefaultDocumentHeaderProperties = saved)
            Assert.Equal("Unit One", document.Properties.HeaderProperties.Fields.Field1)

            ' Make Default keeps what the footer dialogs show, before OK.
            Dim footers As Object() = Nothing
            ' Both footer defaults are saved in one Object array because their types differ; they
            ' are cast back when restored.
            Workspace.Run(Sub(form) footers = {form.AppSettings.DefaultDocumentFooterProperties, form.AppSettings.DefaultAnswerSheetFooterProperties})
            ' For each footer menu, the first dialog types "Room Nine" and clicks Make Default
            ' before OK, and the second clicks Load Default then OK, so both the document footer
            ' and the answer sheet footer must end up "Room Nine".
            For Each menu As Func(Of FormWorkspace, ToolStripMenuItem) In {Function(form As FormWorkspace) form.MenuItemDocumentFooter, Function(form As FormWorkspace) form.MenuItemAnswerSheetFooter}
                For Each button As String In {"Make Default", "Load Default"}
                    Workspace.RunWithDialog(Sub(form) menu(form).PerformClick(),
                                            Sub(dialog)
                                                ' The left text box is found by its control Name
                                                ' among all of the dialog's controls, since the two
                                                ' footer dialogs are reached through one shared
                                                ' loop.
                                                If button = "Make Default" Then Workspace.AllControls(dialog).First(Function(c) c.Name = "TextBoxLeft").Text = "Room Nine"
                                                Workspace.Click(dialog, button)
                                                Workspace.Click(dialog, "OK")
                                            End Sub)
                Next
            Next
            Workspace.Run(Sub(form)
                              form.AppSettings.DefaultDocumentFooterProperties = CType(footers(0), DocumentFooterProperties)
                              form.AppSettings.DefaultAnswerSheetFooterProperties = CType(footers(1), AnswerSheetFooterProperties)
                              Assert.Equal("Room Nine", document.Properties.FooterProperties.Fields.Field1)
                              Assert.Equal("Room Nine", form.CurrentTest.MyAnswerSheetView.AnswerSheet.Properties.FooterProperties.Fields.Field1)
                          End Sub)
        End Sub

        <Fact>
        Public Sub PageSetupLandscapeLaysThePagesOutAcross()
            Dim document As Document = Nothing
            Workspace.Run(Sub(form)
                              form.NewTest()
                              TrueFalse(form.CurrentTest, "Paris is in France.")
                              document = form.CurrentTest.MyDocumentView.Document
                          End Sub)
            Workspace.RunWithDialog(Sub(form) form.MenuItemDocumentPageSetup.PerformClick(),
                                    Sub(dialog)
                                        ' The radio button is found by its text with the "&"
                                        ' mnemonic marker taken out.
                                        Workspace.AllControls(dialog).OfType(Of RadioButton)().First(Function(r) r.Text.Replace("&", "") = "Landscape").Checked = True
                                        Workspace.Click(dialog, "OK")
                                    End Sub)
            Workspace.Run(Sub(form)
                              Assert.True(document.BoundsWidth > document.BoundsHeight)
                              ' The inner width is the bounds width minus the left and right
                              ' margins, for example 1100 - 100 - 100 = 900.
                              Assert.Equal(document.BoundsWidth - document.MyPrintDocument.DefaultPageSettings.Margins.Left - document.MyPrintDocument.DefaultPageSettings.Margins.Right, document.InnerPageDimensions.Width)
                              Assert.True(form.CurrentPrinterSettings.DefaultPageSettings.Landscape)
                              ' The shared printer settings are set back to portrait so later
                              ' tests do not lay out landscape pages.
                              form.CurrentPrinterSettings.DefaultPageSettings.Landscape = False
                          End Sub)
        End Sub

        <Fact>
        Public Sub AnswersBesideTheirPicturesReachTheDocumentAndTheSheet()
            Workspace.Run(Sub(form)
                              form.NewTest()
                              Dim test As UTestDoc = form.CurrentTest
                              ' Two answers with 60 by 40 pictures, one to the right of the text
                              ' and one to the left, so both placements are laid out.
                              Dim shortAnswer As ItemShortAnswer = AddQuestion(test, New ItemShortAnswer, "Capital of France?")
                              shortAnswer.TextRtf2 = ToRtf("Paris")
                              shortAnswer.TextCharacters2 = Characters(shortAnswer.TextRtf2)
                              shortAnswer.AnswerPictureImage = New Bitmap(60, 40)
                              shortAnswer.AnswerPictureAlignment = "Right of Text"
                              Dim longAnswer As ItemLongAnswer = AddQuestion(test, New ItemLongAnswer, "How do plants make food?")
                              longAnswer.TextRtf2 = ToRtf("Photosynthesis")
                              longAnswer.TextCharacters2 = Characters(longAnswer.TextRtf2)
                              longAnswer.AnswerPictureImage = New Bitmap(60, 40)
                              longAnswer.AnswerPictureAlignment = "Left of Text"
                              test.TabControlViews.SelectedTabIndex = 1
                              Dim particles As Particle() = test.MyDocumentView.Document.Pages(0).Columns.Cast(Of PageColumn)().SelectMany(Function(c) c.Particles.Cast(Of Particle)()).ToArray()
                              Dim text As String = ColumnText(test.MyDocumentView.Document.Pages(0).Columns)
                              Assert.Contains("Paris", text)
                              Assert.Contains("Photosynthesis", text)
                              ' Only 60-pixel-wide images are kept, so any other pictures on the
                              ' page are not counted.
                              Dim pictures As Picture() = particles.OfType(Of Picture)().Where(Function(p) p.Image.Width = 60).ToArray()
                              Assert.Equal(2, pictures.Length)
                              ' The answer beside a picture on its left starts after the picture.
                              Dim answerLine As RichTextLine = particles.OfType(Of RichTextLine)().First(Function(l) l.Words.Cast(Of RichTextWord)().Any(Function(w) w.Text.StartsWith("Photosynthesis")))
                              ' pictures(1) is the second 60-wide picture in particle order, the
                              ' long answer's; its answer line must start at or past the picture's
                              ' right edge (Left + 60).
                              Assert.True(answerLine.Left >= pictures(1).Left + 60)

                              ' Tab 2 shows the answer sheet, which must carry the long answer
                              ' too.
                              test.TabControlViews.SelectedTabIndex = 2
                              Assert.Contains("Photosynthesis", ColumnText(test.MyAnswerSheetView.AnswerSheet.Pages(0).Columns))
                          End Sub)
        End Sub

        <Fact>
        Public Sub TrueFalseWithOneChoiceIsLaidOutInTwoColumns()
            Workspace.Run(Sub(form)
                              form.NewTest()
                              Dim test As UTestDoc = form.CurrentTest
                              ' The true/false item gets only one choice and KeepTogether is
                              ' turned off, and the two-column true/false option must still lay
                              ' out its "True" text.
                              Dim item As ItemTrueFalse = AddQuestion(test, New ItemTrueFalse, "Paris is in France.")
                              item.Choices.Add(Choice("True", True))
                              item.KeepTogether = False
                              test.TabControlViews.SelectedTabIndex = 1
                              SetOption(test.MyDocumentView.PropertyGridOptions, DocumentColumnEnumeration.TwoColumns, "Question Items", "True False", "Columns")
                              Assert.Contains("True", ColumnText(test.MyDocumentView.Document.Pages(0).Columns))
                          End Sub)
        End Sub

        <Fact>
        Public Sub RichTextKeepsEachLinesHeightAndTakesSubscriptsOut()
            Workspace.Run(Sub(form)
                              ' A taller word that wraps leaves the line above it at its own words' height.
                              Dim rtf As String
                              Using box As New RichTextBox
                                  ' "ab CD" with "CD" (start 3, length 2) set to 28 points makes
                                  ' the second word much taller than the first.
                                  box.Text = "ab CD"
                                  box.Select(3, 2)
                                  box.SelectionFont = New Font(box.Font.FontFamily, 28)
                                  rtf = box.Rtf
                              End Using
                              Dim text As RichTextCharacterCollection = Characters(rtf)
                              Dim lines As New RichTextLineCollection
                              ' The width limit is the widths of "a", "b" and the space plus one,
                              ' so "CD" does not fit and wraps onto a second line.
                              lines.CreateRichTextLines(text, text(0).Width + text(1).Width + text(2).Width + 1, False, False, 0, 0)
                              ' The first line's height must be at least 1 and below the second
                              ' line's height, so the tall word does not raise the line above it.
                              Assert.InRange(lines(0).Height, 1, lines(1).Height - 1)
                              ' The whole \sub group is removed, while the text after it is kept.
                              Dim filtered As String = RichTextUtilities.RemoveSubscriptSuperscript("{\rtf1 Water{\sub 2}O is ubiquitous.}")
                              Assert.DoesNotContain("\sub", filtered)
                              Assert.Contains("O is ubiquitous.", filtered)
                          End Sub)
        End Sub
    End Class
End Namespace
