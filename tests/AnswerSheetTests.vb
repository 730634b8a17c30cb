Imports System.IO
Imports System.Xml
Imports System.Xml.XPath
Imports ZallaLor.ValraVo.Enumerations

Namespace ZallaLor.ValraVo.Tests
    ''' <summary>
    ''' Tests in the Workspace collection share one running main window through Workspace, and xUnit
    ''' runs a collection's tests one after another. So each test here puts shared settings such as
    ''' the printer back as it found them.
    ''' </summary>
    <Collection("Workspace")>
    Public Class AnswerSheetTests
        ''' <summary>
        ''' Pixels of the key colour on the current page drawn at full size.
        ''' </summary>
        Private Shared Function KeyPixels(ByVal sheet As AnswerSheet) As Integer
            ' Zoom is fixed at 100 before the bounds are read, so the bitmap is sized for a
            ' full-size drawing. The sheet is left at this zoom afterwards.
            sheet.Zoom = 100
            Using bmp As New Bitmap(sheet.BoundsWidth, sheet.BoundsHeight), g As Graphics = Graphics.FromImage(bmp)
                sheet.Draw(g)
                Dim count As Integer
                ' Only every second column and every second row is sampled, about a quarter of the
                ' pixels, so the result is a relative count; callers only compare it with zero.
                For x As Integer = 0 To bmp.Width - 1 Step 2
                    For y As Integer = 0 To bmp.Height - 1 Step 2
                        Dim c As Color = bmp.GetPixel(x, y)
                        ' A pixel counts as key colour when red is above 200 and green and blue
                        ' are both below 80: (230, 40, 40) counts, while (230, 120, 40) does not.
                        If c.R > 200 AndAlso c.G < 80 AndAlso c.B < 80 Then count += 1
                    Next
                Next
                Return count
            End Using
        End Function

        <Fact>
        Public Sub AnswerSheetIsBuiltFromTheDocumentWithOneEntryPerQuestionAndTheKeyOnlyWhenAsked()
            Workspace.Run(Sub(form)
                              form.NewTest()
                              Dim test As UTestDoc = form.CurrentTest
                              AddFourQuestions(test)
                              ' Tab index 2 is the tab whose view is read next; choosing it is
                              ' what brings the answer sheet up to date, as the switch away and
                              ' back below also shows.
                              test.TabControlViews.SelectedTabIndex = 2
                              Dim sheet As AnswerSheet = test.MyAnswerSheetView.AnswerSheet
                              Dim items As AnswerSheetItem() = sheet.Items.Cast(Of AnswerSheetItem)().ToArray()
                              ' The first two entries carry their answer boxes as ellipses, 3 and
                              ' 2, and the last two carry other elements, 2 and 1, so there is one
                              ' sheet entry for each of the four questions added.
                              Assert.Equal({3, 2}, items.Take(2).Select(Function(i) i.Ellipses.Count))
                              Assert.Equal({2, 1}, items.Skip(2).Select(Function(i) i.Elements.Count))
                              ' With the key hidden nothing is drawn in the key colour; clicking
                              ' the key button must add some.
                              Assert.Equal(0, KeyPixels(sheet))
                              test.MyAnswerSheetView.ButtonKeyView.PerformClick()
                              Assert.True(KeyPixels(sheet) > 0)

                              ' A question added in the design view reaches the sheet when its tab is chosen again.
                              TrueFalse(test, "Rome is in Italy.")
                              test.TabControlViews.SelectedTabIndex = 0
                              test.TabControlViews.SelectedTabIndex = 2
                              ' The sheet object is the same one read above, so switching tabs
                              ' rebuilt its items in place: the four earlier questions plus the
                              ' new true-false one.
                              Assert.Equal(5, sheet.Items.Count)
                          End Sub)
        End Sub

        <Fact>
        Public Sub OptionsWrittenToXmlAndReadBackGiveTheSameLayout()
            Workspace.Run(Sub(form)
                              Dim sheets As New List(Of AnswerSheet)
                              ' Two separate tests are built so that one sheet's options can be
                              ' written out and read into the other.
                              For i As Integer = 1 To 2
                                  form.NewTest()
                                  AddFourQuestions(form.CurrentTest)
                                  form.CurrentTest.TabControlViews.SelectedTabIndex = 2
                                  sheets.Add(form.CurrentTest.MyAnswerSheetView.AnswerSheet)
                              Next
                              ' The options grid belongs to the current test, which is the second
                              ' one built, so the changes below land on sheets(1).
                              Dim options As VisualHint.SmartPropertyGrid.PropertyGrid = form.CurrentTest.MyAnswerSheetView.PropertyGridOptions
                              SetOption(options, FourColumnEnumeration.ThreeColumns, "Layout", "Columns")
                              SetOption(options, 20, "Layout", "Item Spacing")
                              Dim written As AnswerSheet = sheets(1)
                              Assert.Equal(3, written.Pages(0).Columns.Count)

                              Dim xml As New StringWriter
                              ' The properties are written inside a namespaced Test root element,
                              ' which the reading side then selects.
                              Using writer As New XmlTextWriter(xml)
                                  writer.WriteStartElement("Test", "http://www.zallalor.com")
                                  written.WriteProperties(writer, True)
                                  writer.WriteEndElement()
                              End Using
                              Dim root As XPathNodeIterator = New XPathDocument(New StringReader(xml.ToString())).CreateNavigator().Select("/*")
                              root.MoveNext()
                              sheets(0).ReadProperties(root, True)
                              ' BuildView lays the first sheet out again from the options just
                              ' read, so the layout checks below see them.
                              sheets(0).BuildView()
                              Assert.Equal(3, sheets(0).Pages(0).Columns.Count)
                              ' Beyond the column count, the column texts and each item's number
                              ' label position must match, which shows the item spacing came
                              ' across too.
                              Assert.Equal(ColumnText(written.Pages(0).Columns), ColumnText(sheets(0).Pages(0).Columns))
                              Assert.Equal(written.Items.Cast(Of AnswerSheetItem)().Select(Function(i) i.NumberLabel.Top),
                                           sheets(0).Items.Cast(Of AnswerSheetItem)().Select(Function(i) i.NumberLabel.Top))
                          End Sub)
        End Sub

        <Fact>
        Public Sub PdfHasOnePagePerSheetPageAndTheKeyOnlyWhenShown()
            Workspace.Run(Sub(form)
                              form.NewTest()
                              Dim test As UTestDoc = form.CurrentTest
                              AddFourQuestions(test)
                              test.TabControlViews.SelectedTabIndex = 2
                              Dim view As UAnswerSheetView = test.MyAnswerSheetView
                              ' The helper's first value is compared with the sheet's page count
                              ' and its second is searched for words, so it yields the PDF's pages
                              ' and its text.
                              Dim pdf As Tuple(Of Integer, String) = ExportPdf(view)
                              Assert.Equal(view.AnswerSheet.Pages.Count, pdf.Item1)
                              Assert.Contains("Answer Sheet", pdf.Item2)
                              ' Madrid is expected only with the key shown, so it must be absent
                              ' until the key button is clicked.
                              Assert.DoesNotContain("Madrid", pdf.Item2)
                              view.ButtonKeyView.PerformClick()
                              Assert.Contains("Madrid", ExportPdf(view).Item2)
                          End Sub)
        End Sub

        <Fact>
        Public Sub PrintSendsTheSheetsAndTheKeys()
            ' The sheet is captured inside the first Run so its print document can be handed to
            ' Print after that call returns.
            Dim sheet As AnswerSheet = Nothing
            Workspace.Run(Sub(form)
                              form.NewTest()
                              AddFourQuestions(form.CurrentTest)
                              sheet = form.CurrentTest.MyAnswerSheetView.AnswerSheet
                          End Sub)
            ' The dialog handler asks for one key copy, and the test then expects the list Print
            ' returns to be {1, 1}.
            Dim jobs As List(Of Integer) = Print(sheet.MyPrintDocument, Function(form) form.MenuItemAnswerSheetPrint,
                                                 Sub(dialog) dialog.NumericUpDownKeys.Value = 1)
            Assert.Equal({1, 1}, jobs)
        End Sub

        <Fact>
        Public Sub FooterAndTitleGroupDialogsReachTheSheet()
            Dim view As UAnswerSheetView = Nothing
            ' The form's printer settings are kept here so they can be put back at the end, after
            ' the page setup below has chosen A5.
            Dim printer As Printing.PrinterSettings = Nothing
            Workspace.Run(Sub(form)
                              printer = form.CurrentPrinterSettings
                              form.NewTest()
                              AddFourQuestions(form.CurrentTest)
                              view = form.CurrentTest.MyAnswerSheetView
                          End Sub)
            Workspace.RunWithDialog(Sub(form) form.MenuItemAnswerSheetPageSetup.PerformClick(), PrintFaultTests.ChooseA5(False))
            Workspace.RunWithDialog(Sub(form) form.MenuItemAnswerSheetFooter.PerformClick(),
                                    Sub(dialog)
                                        CType(dialog, FormAnswerSheetHeaderFooter).TextBoxRight.Text = "Room Twelve"
                                        Workspace.Click(dialog, "OK")
                                    End Sub)
            Workspace.RunWithDialog(Sub(form) form.MenuItemAnswerSheetTitleGroup.PerformClick(),
                                    Sub(dialog)
                                        SetOption(GridOf(dialog), "Geography Quiz", "Title", "Text")
                                        SetOption(GridOf(dialog), "Use a pen. Mark one box for each item and write a short answer on the line. Do not fold or tear this page. Put your pen down at the bell and then wait for me to come by.", "Instructions", "Text")
                                        Workspace.Click(dialog, "OK")
                                    End Sub)
            Workspace.Run(Sub(form)
                              ' The saved printer settings are put back on the form before
                              ' exporting, so later tests in the collection do not inherit the A5
                              ' choice.
                              form.CurrentPrinterSettings = printer
                              Dim text As String = ExportPdf(view).Item2
                              Assert.Contains("Room Twelve", text)
                              Assert.Contains("Geography Quiz", text)
                              ' On A5 every line of the date and of the instructions stays in its place: the
                              ' year above the field row below it, the last word above item 1.
                              Dim file As String = Path.GetTempFileName()
                              view.ExportPdf(file)
                              ' pdftotext -bbox prints each word with its box. The pattern
                              ' captures yMin, yMax and the word text, and skips xMax.
                              Dim words As System.Text.RegularExpressions.MatchCollection = System.Text.RegularExpressions.Regex.Matches(RunTool("pdftotext", "-bbox """ & file & """ -"), "yMin=""([\d.]+)"" xMax=""[\d.]+"" yMax=""([\d.]+)"">([^<]+)<")
                              IO.File.Delete(file)
                              ' box returns the first word with the given text and throws when
                              ' there is none, so a missing word also fails the test.
                              Dim box As Func(Of String, System.Text.RegularExpressions.Match) = Function(word) words.Cast(Of System.Text.RegularExpressions.Match)().First(Function(m) m.Groups(3).Value = word)
                              ' pdftotext measures y downward from the top of the page. A yMax no
                              ' greater than the other word's yMin therefore means the first word
                              ' ends above the second; here the year must sit above the word
                              ' Total.
                              Assert.InRange(Val(box("2026").Groups(2).Value), 0, Val(box("Total").Groups(1).Value))
                              Assert.InRange(Val(box("by.").Groups(2).Value), 0, Val(box("1.").Groups(1).Value))
                          End Sub)
        End Sub

        <Fact>
        Public Sub PageSetupLandscapeLaysTheSheetOutAcross()
            Dim sheet As AnswerSheet = Nothing
            Workspace.Run(Sub(form)
                              form.NewTest()
                              AddFourQuestions(form.CurrentTest)
                              sheet = form.CurrentTest.MyAnswerSheetView.AnswerSheet
                          End Sub)
            Workspace.RunWithDialog(Sub(form) form.MenuItemAnswerSheetPageSetup.PerformClick(),
                                    Sub(dialog)
                                        ' The mnemonic ampersand is stripped so that the radio
                                        ' button is found by its shown caption.
                                        Workspace.AllControls(dialog).OfType(Of RadioButton)().First(Function(r) r.Text.Replace("&", "") = "Landscape").Checked = True
                                        Workspace.Click(dialog, "OK")
                                    End Sub)
            Workspace.Run(Sub(form)
                              Assert.True(sheet.BoundsWidth > sheet.BoundsHeight)
                              ' The inner width is the page width less the left and right print
                              ' margins: a width of 1100 with margins of 100 each gives 900.
                              Assert.Equal(sheet.BoundsWidth - sheet.MyPrintDocument.DefaultPageSettings.Margins.Left - sheet.MyPrintDocument.DefaultPageSettings.Margins.Right, sheet.InnerPageDimensions.Width)
                              ' The landscape flag is put back on the form's shared printer
                              ' settings so that later tests start in portrait.
                              form.CurrentPrinterSettings.DefaultPageSettings.Landscape = False
                          End Sub)
        End Sub
    End Class
End Namespace
