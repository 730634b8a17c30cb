Imports System.Drawing.Printing
Imports System.IO

Namespace ZallaLor.ValraVo.Tests
    ''' <summary>
    ''' Page setup and printing under Mono, through the Document and Answer Sheet menus.
    ''' </summary>
    <Collection("Workspace")>
    Public Class PrintFaultTests
        ''' <summary>
        ''' Collects the left-margin text from each Page Setup dialog that AcceptPageSetup answers,
        ''' in the order the dialogs opened. xUnit makes a new instance of the class for each fact,
        ''' so the list starts empty in every test.
        ''' </summary>
        Private _shownMargins As New List(Of String)

        ''' <summary>
        ''' Answers Page Setup with OK as it opened, noting the left margin it shows.
        ''' </summary>
        Private Sub AcceptPageSetup(ByVal dialog As Form)
            ' Looks only for the left-margin box and copies its text before OK is pressed, so the
            ' list holds what the dialog displayed on opening. The other boxes stay as they were,
            ' so OK returns the dialog's own conversion of the page settings.
            For Each box As Control In Workspace.AllControls(dialog)
                If box.Name = "textbox_left" Then _shownMargins.Add(box.Text)
            Next
            Workspace.Click(dialog, "OK")
        End Sub

        ''' <summary>
        ''' Answers Page Setup with A5, 15 mm margins and the portrait or landscape page.
        ''' </summary>
        Friend Shared Function ChooseA5(ByVal landscape As Boolean) As Action(Of Form)
            Return Sub(dialog)
                       For Each box As Control In Workspace.AllControls(dialog)
                           ' FindStringExact gives -1 when no entry reads exactly "A5", and a
                           ' SelectedIndex of -1 leaves no paper chosen.
                           If box.Name = "combobox_size" Then CType(box, ComboBox).SelectedIndex = CType(box, ComboBox).FindStringExact("A5")
                           ' Every box whose name starts with "textbox_" gets 15, which covers all
                           ' four margin boxes at once.
                           If box.Name.StartsWith("textbox_") Then box.Text = "15"
                           If box.Name = "radio_landscape" Then CType(box, RadioButton).Checked = landscape
                       Next
                       Workspace.Click(dialog, "OK")
                   End Sub
        End Function

        ''' <summary>
        ''' Saves the current test to a file and opens it again in a new tab.
        ''' </summary>
        Private Shared Function SaveAndReopen(ByVal form As FormWorkspace) As UTestDoc
            Dim file As String = Path.GetTempFileName() & ".tst"
            Using fs As New FileStream(file, FileMode.Create)
                ' SaveData has to report success, or the test stops here before reopening a file
                ' that is incomplete.
                Assert.True(form.CurrentTest.SaveData(fs))
            End Using
            form.OpenTest(file)
            IO.File.Delete(file)
            Return form.CurrentTest
        End Function

        <Fact>
        Public Sub PageSetupTwiceWithOkKeepsTheMargins()
            ' The printer settings are kept here and put back before the asserts, so Page Setup's
            ' changes to CurrentPrinterSettings do not carry into other tests on the shared
            ' workspace.
            Dim printer As PrinterSettings = Nothing
            Dim test As UTestDoc = Nothing
            Workspace.Run(Sub(form)
                              printer = form.CurrentPrinterSettings
                              form.NewTest()
                              test = form.CurrentTest
                          End Sub)
            ' Each round opens both Page Setup dialogs, so two rounds add four entries to
            ' _shownMargins.
            For i As Integer = 1 To 2
                Workspace.RunWithDialog(Sub(form) form.MenuItemDocumentPageSetup.PerformClick(), AddressOf AcceptPageSetup)
                Workspace.RunWithDialog(Sub(form) form.MenuItemAnswerSheetPageSetup.PerformClick(), AddressOf AcceptPageSetup)
            Next
            Workspace.Run(Sub(form) form.CurrentPrinterSettings = printer)
            ' One inch shows as 25 mm each time; Mono's dialog gives whole millimetres back.
            Assert.Equal({"25", "25", "25", "25"}, _shownMargins)
            For Each document As PrintDocument In {test.MyDocumentView.Document.MyPrintDocument, test.MyAnswerSheetView.AnswerSheet.MyPrintDocument}
                ' Margins are in hundredths of an inch. 25 mm is 25 / 25.4 = 0.984 inch, about 98
                ' hundredths, so 98 to 100 accepts either the rounded-down millimetre value or the
                ' original one inch.
                Assert.InRange(document.DefaultPageSettings.Margins.Left, 98, 100)
                Assert.InRange(document.DefaultPageSettings.Margins.Bottom, 98, 100)
            Next
        End Sub

        <Fact>
        Public Sub PaperChosenInPageSetupComesBackOnReopenAndStaysThroughPageSetup()
            Dim printer As PrinterSettings = Nothing
            Workspace.Run(Sub(form)
                              printer = form.CurrentPrinterSettings
                              form.NewTest()
                          End Sub)
            ' The document gets A5 portrait and the answer sheet gets A5 landscape. The loop below
            ' checks that each of them keeps its own orientation.
            Workspace.RunWithDialog(Sub(form) form.MenuItemDocumentPageSetup.PerformClick(), ChooseA5(False))
            Workspace.RunWithDialog(Sub(form) form.MenuItemAnswerSheetPageSetup.PerformClick(), ChooseA5(True))
            Dim test As UTestDoc = Nothing
            For round As Integer = 0 To 2
                ' The reopened test, then twice Page Setup answered OK as it opened, saved and reopened.
                If round > 0 Then
                    Workspace.RunWithDialog(Sub(form) form.MenuItemDocumentPageSetup.PerformClick(), AddressOf AcceptPageSetup)
                    Workspace.RunWithDialog(Sub(form) form.MenuItemAnswerSheetPageSetup.PerformClick(), AddressOf AcceptPageSetup)
                End If
                ' The printer settings are restored before each save, so the reopened test can
                ' take its page only from what was saved in the file.
                Workspace.Run(Sub(form)
                                  form.CurrentPrinterSettings = printer
                                  test = SaveAndReopen(form)
                              End Sub)
                ' The document's bounds are narrower than they are tall, and the answer sheet's
                ' bounds are the same two numbers swapped, matching portrait and landscape.
                Assert.Equal(New Size(584, 826), New Size(test.MyDocumentView.Document.BoundsWidth, test.MyDocumentView.Document.BoundsHeight))
                Assert.Equal(New Size(826, 584), New Size(test.MyAnswerSheetView.AnswerSheet.BoundsWidth, test.MyAnswerSheetView.AnswerSheet.BoundsHeight))
                For Each document As PrintDocument In {test.MyDocumentView.Document.MyPrintDocument, test.MyAnswerSheetView.AnswerSheet.MyPrintDocument}
                    ' The paper height is 826 in both documents. Landscape is held as a separate
                    ' flag, so the stored paper keeps its portrait dimensions.
                    Assert.Equal(826, document.DefaultPageSettings.PaperSize.Height)
                    ' 15 mm is 15 / 25.4 = 0.59 inch, which is 59 hundredths on every side.
                    Assert.Equal(New Margins(59, 59, 59, 59), document.DefaultPageSettings.Margins)
                Next
            Next
        End Sub

        <Fact>
        Public Sub NewTestIsLaidOutOnThePrintersPageAndSavesIt()
            Workspace.Run(Sub(form)
                              ' The paper is read from the printer's default page before NewTest,
                              ' so it is the page the new test is expected to take on.
                              Dim paper As PaperSize = form.CurrentPrinterSettings.DefaultPageSettings.PaperSize
                              form.NewTest()
                              ' The empty test's pages as Document View and Answer Sheet View show them.
                              form.CurrentTest.TabControlViews.SelectedTabIndex = 1
                              form.CurrentTest.TabControlViews.SelectedTabIndex = 2
                              For Each view As UPageView In {form.CurrentTest.MyDocumentView, form.CurrentTest.MyAnswerSheetView}
                                  ' The panel size is the paper size scaled by the zoom
                                  ' percentage. For example, a width of 850 at zoom 75 gives
                                  ' 637.5, and CInt rounds that to 638.
                                  Assert.Equal(New Size(CInt(paper.Width * view.Zoom / 100), CInt(paper.Height * view.Zoom / 100)), view.PanelPage.Size)
                              Next
                              form.CurrentTest.TabControlViews.SelectedTabIndex = 0
                              ' The same size check runs on the live test and on a saved and
                              ' reopened copy, all inside one Run call.
                              For Each test As UTestDoc In {form.CurrentTest, SaveAndReopen(form)}
                                  Assert.Equal(New Size(paper.Width, paper.Height), New Size(test.MyDocumentView.Document.BoundsWidth, test.MyDocumentView.Document.BoundsHeight))
                                  Assert.Equal(New Size(paper.Width, paper.Height), New Size(test.MyAnswerSheetView.AnswerSheet.BoundsWidth, test.MyAnswerSheetView.AnswerSheet.BoundsHeight))
                              Next
                          End Sub)
        End Sub

        ''' <summary>
        ''' Answers Page Setup with 15 mm margins and the landscape page.
        ''' </summary>
        Private Shared Sub SetMarginsAndLandscape(ByVal dialog As Form)
            For Each box As Control In Workspace.AllControls(dialog)
                If box.Name.StartsWith("textbox_") Then box.Text = "15"
                If box.Name = "radio_landscape" Then CType(box, RadioButton).Checked = True
            Next
            Workspace.Click(dialog, "OK")
        End Sub

        <Fact>
        Public Sub PrintingLeavesThePageSetupAsItWas()
            Dim printer As PrinterSettings = Nothing
            Dim test As UTestDoc = Nothing
            Workspace.Run(Sub(form)
                              printer = form.CurrentPrinterSettings
                              form.NewTest()
                              test = form.CurrentTest
                              TrueFalse(test, "Paris is in France.")
                          End Sub)
            ' Both documents print before Page Setup and again after it. The check after reopening
            ' then shows that neither printing pass put back the old margins or orientation.
            For i As Integer = 1 To 2
                Print(test.MyDocumentView.Document.MyPrintDocument, Function(form) form.MenuItemDocumentPrint, AddressOf AnswerNothing)
                Print(test.MyAnswerSheetView.AnswerSheet.MyPrintDocument, Function(form) form.MenuItemAnswerSheetPrint, AddressOf AnswerNothing)
                If i = 1 Then
                    Workspace.RunWithDialog(Sub(form) form.MenuItemDocumentPageSetup.PerformClick(), AddressOf SetMarginsAndLandscape)
                    Workspace.RunWithDialog(Sub(form) form.MenuItemAnswerSheetPageSetup.PerformClick(), AddressOf SetMarginsAndLandscape)
                End If
            Next
            Workspace.Run(Sub(form)
                              ' The printer settings are put back first, so the margins and
                              ' orientation checked after reopening can only come from the saved
                              ' test.
                              form.CurrentPrinterSettings = printer
                              test = SaveAndReopen(form)
                          End Sub)
            For Each document As PrintDocument In {test.MyDocumentView.Document.MyPrintDocument, test.MyAnswerSheetView.AnswerSheet.MyPrintDocument}
                Assert.Equal(New Margins(59, 59, 59, 59), document.DefaultPageSettings.Margins)
                Assert.True(document.DefaultPageSettings.Landscape)
            Next
        End Sub

        <Fact>
        Public Sub EveryPrintedPageStartsFromTheSameScale()
            Dim test As UTestDoc = Nothing
            Workspace.Run(Sub(form)
                              form.NewTest()
                              test = form.CurrentTest
                              ' Forty questions make each document run past one page, which the
                              ' page-count check below relies on.
                              For i As Integer = 1 To 40
                                  TrueFalse(test, "Question " & i & "?")
                              Next
                              ' Selecting tabs 1 and then 2 brings up the Document and Answer
                              ' Sheet views before printing.
                              test.TabControlViews.SelectedTabIndex = 1
                              test.TabControlViews.SelectedTabIndex = 2
                          End Sub)
            ' The scale of each page's drawing, noted once the program has drawn the page.
            Dim scales As New List(Of Single)
            ' Elements(0) is the M11 entry of the graphics transform, which is the horizontal
            ' scale factor.
            Dim noteScale As PrintPageEventHandler = Sub(sender, e) scales.Add(e.Graphics.Transform.Elements(0))
            Dim documents As PrintDocument() = {test.MyDocumentView.Document.MyPrintDocument, test.MyAnswerSheetView.AnswerSheet.MyPrintDocument}
            Dim jobs As New List(Of Integer)
            For Each document As PrintDocument In documents
                ' The same handler is attached to both documents, so scales holds every page of
                ' both jobs in the order they were printed.
                AddHandler document.PrintPage, noteScale
            Next
            jobs.AddRange(Print(documents(0), Function(form) form.MenuItemDocumentPrint, AddressOf AnswerNothing))
            jobs.AddRange(Print(documents(1), Function(form) form.MenuItemAnswerSheetPrint, AddressOf AnswerNothing))
            ' Detaching the handler keeps the lambda, and the list it captures, from staying
            ' subscribed to the documents.
            For Each document As PrintDocument In documents
                RemoveHandler document.PrintPage, noteScale
            Next
            ' Each entry in jobs is one print job's page count. At least two pages are needed for
            ' this to show that a later page starts from the same scale as the first.
            Assert.All(jobs, Sub(pages) Assert.True(pages > 1))
            ' Every page must report the same 0.72 factor, so a scale left over from the previous
            ' page fails here.
            Assert.All(scales, Sub(scale) Assert.Equal(0.72F, scale))
        End Sub

        ''' <summary>
        ''' Leaves every setting in the print dialog as it opened.
        ''' </summary>
        Private Shared Sub AnswerNothing(ByVal dialog As FormPrintDialog)
        End Sub

        ''' <summary>
        ''' Prints no worksheet copies and one key copy, so the job holds only the key.
        ''' </summary>
        Private Shared Sub OneKeyOnly(ByVal dialog As FormPrintDialog)
            dialog.NumericUpDownDocs.Value = 0
            dialog.NumericUpDownKeys.Value = 1
        End Sub

        ''' <summary>
        ''' Stays False unless the print dialog starts to close after NotePrintDialogClosing is
        ''' attached.
        ''' </summary>
        Private _printDialogClosed As Boolean

        Private Sub NotePrintDialogClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs)
            _printDialogClosed = True
        End Sub

        ''' <summary>
        ''' Asks for pages 2 to 1 and answers the message; then asks for pages 1 to 2 and types one
        ''' key copy into its box, leaving it for the Print button.
        ''' </summary>
        Private Sub CorrectTheRangeAndTypeOneKey(ByVal dialog As FormPrintDialog)
            ' The handler is attached before Print is pressed, so any attempt to close the dialog
            ' over the bad range gets noted.
            AddHandler dialog.FormClosing, AddressOf NotePrintDialogClosing
            dialog.RadioButtonRangePages.Checked = True
            dialog.NumericUpDownFromPage.Value = 2
            ' A range from 2 to 1 runs backwards, which makes the dialog show a message rather
            ' than print.
            dialog.NumericUpDownToPage.Value = 1
            Editing.ClickThrough(dialog, Sub() Workspace.Click(dialog, "Print"), Sub(message) Workspace.Click(message, "OK"))
            ' After the message is answered, the dialog must still be open for the range to be
            ' corrected.
            Assert.False(_printDialogClosed)
            dialog.NumericUpDownFromPage.Value = 1
            dialog.NumericUpDownToPage.Value = 2
            dialog.NumericUpDownKeys.Focus()
            ' This writes to the NumericUpDown's inner edit box rather than its Value, so the
            ' count is typed but not yet committed. Moving focus to the OK button leaves the
            ' dialog to read it when Print is pressed.
            For Each box As Control In dialog.NumericUpDownKeys.Controls
                If TypeOf box Is TextBox Then box.Text = "1"
            Next
            dialog.ButtonOk.Focus()
        End Sub

        <Fact>
        Public Sub WrongPageRangeKeepsThePrintDialogOpenAndTypedCopiesCount()
            Dim document As Document = Nothing
            Workspace.Run(Sub(form)
                              form.NewTest()
                              TrueFalse(form.CurrentTest, "One?")
                              ' The page break between the two questions gives the worksheet
                              ' exactly two pages.
                              AddQuestion(form.CurrentTest, New ItemPageBreak)
                              TrueFalse(form.CurrentTest, "Two?")
                              document = form.CurrentTest.MyDocumentView.Document
                          End Sub)
            Dim jobs As List(Of Integer) = Print(document.MyPrintDocument, Function(form) form.MenuItemDocumentPrint, AddressOf CorrectTheRangeAndTypeOneKey)
            ' The worksheet and the typed key, pages 1 and 2 each.
            Assert.Equal({2, 2}, jobs)
        End Sub

        ''' <summary>
        ''' Prints through the print dialog, which answer sets up, and gives the file that the
        ''' CUPS queue PDF writes into the PDF folder of the user's home (tests/run sets HOME to
        ''' another folder, so the home comes from the password file).
        ''' </summary>
        Private Shared Function PrintToPdf(ByVal document As PrintDocument, ByVal menu As Func(Of FormWorkspace, ToolStripMenuItem), ByVal answer As Action(Of FormPrintDialog)) As String
            ' In a passwd line the fields are split by colons, and field 5 is the home directory,
            ' so the folder is that home's "PDF" subfolder.
            Dim folder As String = Path.Combine(RunTool("getent", "passwd " & Environment.UserName).Split(":"c)(5), "PDF")
            ' The files already present are listed so that only a file written by this job is
            ' returned.
            Dim before As New List(Of String)(Directory.GetFiles(folder))
            Print(document, menu, answer)
            ' This polls every 300 ms for up to 100 tries, about 30 seconds. A file is returned
            ' only when it is new and "lpstat -o" lists no pending jobs, so the PDF is complete.
            For i As Integer = 1 To 100
                Threading.Thread.Sleep(300)
                For Each file As String In Directory.GetFiles(folder)
                    If Not before.Contains(file) AndAlso RunTool("lpstat", "-o").Trim() = String.Empty Then Return file
                Next
            Next
            Throw New TimeoutException("The PDF queue wrote no file.")
        End Function

        ''' <summary>
        ''' The first page of a PDF at 30 dots per inch, in grey.
        ''' </summary>
        Private Shared Function FirstPage(ByVal pdf As String) As Bitmap
            Dim file As String = Path.GetTempFileName()
            ' With -singlefile, pdftoppm appends ".png" to the given name, which is why the bitmap
            ' below is opened from file & ".png".
            RunTool("pdftoppm", "-r 30 -gray -png -singlefile -f 1 """ & pdf & """ """ & file & """")
            Using image As New Bitmap(file & ".png")
                ' Copying the image into a new Bitmap lets the one loaded from file be disposed,
                ' together with its hold on that file.
                Return New Bitmap(image)
            End Using
        End Function

        ''' <summary>
        ''' Compares the first printed page with the view's first page exported to PDF, with or
        ''' without the key: gives the share of dark pixels of either page that have no dark pixel
        ''' next to them on the other.
        ''' </summary>
        Private Shared Function PageDifference(ByVal printed As String, ByVal view As UPageView, ByVal key As Boolean) As Double
            Dim exported As String = Path.GetTempFileName()
            Workspace.Run(Sub(form)
                              ' The key view is switched on only for the export and turned off
                              ' afterwards, so the view is left as it was.
                              view.ButtonKeyView.Checked = key
                              view.ExportPdf(exported)
                              view.ButtonKeyView.Checked = False
                          End Sub)
            Dim pages As Bitmap() = {FirstPage(printed), FirstPage(exported)}
            Dim dark As Integer
            Dim unmatched As Integer
            For Each page As Bitmap In pages
                ' The other page is the one at the other index: 1 - 0 = 1 and 1 - 1 = 0. The
                ' comparison runs once in each direction.
                Dim other As Bitmap = pages(1 - Array.IndexOf(pages, page))
                ' The loops cover only the area both pages share, with a one-pixel border left
                ' out, so x ± 1 and y ± 1 stay inside both bitmaps. For example, a width of 248
                ' gives x from 1 to 246.
                For x As Integer = 1 To Math.Min(page.Width, other.Width) - 2
                    For y As Integer = 1 To Math.Min(page.Height, other.Height) - 2
                        ' The images are grey, so R alone gives the brightness, and anything below
                        ' 128 counts as dark.
                        If page.GetPixel(x, y).R < 128 Then
                            dark += 1
                            Dim near As Boolean = False
                            For Each dx As Integer In {-1, 0, 1}
                                For Each dy As Integer In {-1, 0, 1}
                                    If other.GetPixel(x + dx, y + dy).R < 128 Then near = True
                                Next
                            Next
                            If Not near Then unmatched += 1
                        End If
                    Next
                Next
            Next
            ' Both directions add to both counts. For example, 1000 dark pixels with 200 unmatched
            ' give 0.2, under the 0.3 limit.
            Return unmatched / dark
        End Function

        <Fact>
        Public Sub PrintedPagesMatchTheExportedPdf()
            Dim test As UTestDoc = Nothing
            Workspace.Run(Sub(form)
                              form.NewTest()
                              test = form.CurrentTest
                              AddFourQuestions(test)
                              test.TabControlViews.SelectedTabIndex = 1
                              test.TabControlViews.SelectedTabIndex = 2
                          End Sub)
            Dim document As PrintDocument = test.MyDocumentView.Document.MyPrintDocument
            Dim sheet As PrintDocument = test.MyAnswerSheetView.AnswerSheet.MyPrintDocument
            ' Before the mend, 80 % and more of the printed page was out of place.
            Assert.InRange(PageDifference(PrintToPdf(document, Function(form) form.MenuItemDocumentPrint, AddressOf AnswerNothing), test.MyDocumentView, False), 0, 0.3)
            ' With OneKeyOnly the printed job is the key alone, so it is compared with the view
            ' exported with the key shown.
            Assert.InRange(PageDifference(PrintToPdf(document, Function(form) form.MenuItemDocumentPrint, AddressOf OneKeyOnly), test.MyDocumentView, True), 0, 0.3)
            Assert.InRange(PageDifference(PrintToPdf(sheet, Function(form) form.MenuItemAnswerSheetPrint, AddressOf AnswerNothing), test.MyAnswerSheetView, False), 0, 0.3)
        End Sub
    End Class
End Namespace
