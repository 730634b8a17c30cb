' Lays out a test document's items into pages and columns, draws one page on screen, and prints
' worksheets and answer keys. BuildView derives the printable area from the bounds and the print
' margins, measures marks and multiple-choice sizes across DataItems, and turns each active data
' item into a typed DocumentItem in Items. PageLayout then flows those items through the columns
' of Pages, getting new columns from AcquireNewColumn and earlier ones from GetPreviousColumn.
' Page size comes from SetPrinterAndPageSettings, PageSetup or a printer change, each ending in
' SetPageDimensions, so BuildView must run afterwards for the layout to follow. Printing reuses
' the one PrintDocument, whose PrintPage handler draws Pages one at a time from counters set just
' before each job.
Imports System.Drawing.Printing
Imports System.Globalization
Imports ZallaLor.ValraVo.Enumerations
Imports ZallaLor.ValraVo.EventArguments
Imports System.Xml.XPath

Namespace ZallaLor.ValraVo
    ''' <summary>
    ''' Owns the print document, the data, item and page collections, the properties and the inner
    ''' page dimensions, all released together in Dispose.
    ''' </summary>
    Public Class Document
        Implements IDisposable

        ''' <summary>
        ''' DoUpdateGraphics raises this with empty event arguments; OnPrinterChanged calls it after
        ''' rebuilding the layout so listeners can redraw.
        ''' </summary>
        Public Event OnUpdateGraphics As EventHandler(Of MyEventArgs)

        Public Sub DoUpdateGraphics()
            RaiseEvent OnUpdateGraphics(Me, New MyEventArgs)
        End Sub

        ''' <summary>
        ''' Layout, page setup, saving and printing all go through this one instance: BuildView
        ''' reads its margins, and its PrintPage event is handled by MyPrintDocumentPrintPage
        ''' through WithEvents.
        ''' </summary>
        Public WithEvents MyPrintDocument As PrintDocument = New PrintDocument

        ''' <summary>
        ''' When true, the PrintPage handler moves the page index on by two instead of one; Print
        ''' sets it only when there is more than one page and the odd or even option is checked.
        ''' </summary>
        Private m_evenOrOddPages As Boolean
        ''' <summary>
        ''' Zero-based index of the next page the PrintPage handler draws; each print job starts it
        ''' at FromPage - 1, and it goes back to 0 when a job ends.
        ''' </summary>
        Private m_printPageCount As Integer
        ''' <summary>
        ''' Passed to each page's Draw while printing as the key flag: false for worksheet jobs,
        ''' true for answer key jobs.
        ''' </summary>
        Private m_printKey As Boolean

        ''' <summary>
        ''' Percentage read by Draw and multiplied by 0.01, so the default 70 draws at a factor of
        ''' 0.7.
        ''' </summary>
        Public Property Zoom() As Integer = 70
        ''' <summary>
        ''' Layout bounds in the same units as the print margins subtracted from them in BuildView;
        ''' SetPageDimensions overwrites both bounds, swapping them for landscape.
        ''' </summary>
        Public Property BoundsWidth() As Integer = 850
        Public Property BoundsHeight() As Integer = 1100
        Private _pages As New DocumentPageCollection
        Private _items As New DocumentItemCollection
        ''' <summary>
        ''' Source items of the document; BuildView builds document items from Clone results of
        ''' these rather than from the items themselves.
        ''' </summary>
        Friend Property DataItems() As New TestItemCollection
        Private ReadOnly _properties As New DocumentProperties
        ''' <summary>
        ''' Zero-based index of the page Draw shows; the setter accepts any value, and Draw lowers
        ''' it to the last page when it runs past the end.
        ''' </summary>
        Private _pageCurrent As Integer
        Private _keyView As Boolean
        ''' <summary>
        ''' Filled in by BuildView and handed to every DocumentPage that AcquireNewPage creates.
        ''' </summary>
        Private ReadOnly _innerPageDimensions As New PageDimensions

        Public ReadOnly Property Pages() As DocumentPageCollection
            Get
                Return _pages
            End Get
        End Property

        Friend ReadOnly Property Items() As DocumentItemCollection
            Get
                Return _items
            End Get
        End Property

        Public ReadOnly Property Properties() As DocumentProperties
            Get
                Return _properties
            End Get
        End Property

        Public Property PageCurrent() As Integer
            Get
                Return _pageCurrent
            End Get
            Set(ByVal Value As Integer)
                _pageCurrent = Value
            End Set
        End Property

        Public Property KeyView() As Boolean
            Get
                Return _keyView
            End Get
            Set(ByVal Value As Boolean)
                _keyView = Value
            End Set
        End Property

        Public ReadOnly Property InnerPageDimensions() As PageDimensions
            Get
                Return _innerPageDimensions
            End Get
        End Property

        ''' <summary>
        ''' Runs before every layout: it has to follow any change to bounds, margins, layout
        ''' properties or items, because PageLayout at its end clears and rebuilds Pages from
        ''' scratch.
        ''' </summary>
        Public Sub BuildView()
            '//sets the printable area of the document (doc size less printer margins)
            InnerPageDimensions.Width = BoundsWidth - MyPrintDocument.DefaultPageSettings.Margins.Left - MyPrintDocument.DefaultPageSettings.Margins.Right
            ' With bounds 850 wide and left and right margins of 100 each, the inner width is 650
            ' and Left is 100; height and Top follow the same way from the top and bottom margins.
            InnerPageDimensions.Height = BoundsHeight - MyPrintDocument.DefaultPageSettings.Margins.Top - MyPrintDocument.DefaultPageSettings.Margins.Bottom
            InnerPageDimensions.Left = MyPrintDocument.DefaultPageSettings.Margins.Left
            InnerPageDimensions.Top = MyPrintDocument.DefaultPageSettings.Margins.Top
            Dim thisDataItem As TestItem
            Dim item As DocumentItem

            '//get the number of columns for MC and TF questions and the widest answer field
            Dim IsDoubleColumnMultipleChoice As Integer
            ' Kept as 0 or 1 integers because that is the form the multiple-choice and true-false
            ' document item constructors take.
            If Properties.QuestionItems.MultipleChoice.Columns = DocumentColumnEnumeration.TwoColumns Then
                IsDoubleColumnMultipleChoice = 1
            Else
                IsDoubleColumnMultipleChoice = 0
            End If
            Dim IsDoubleColumnTrueFalse As Integer
            If Properties.QuestionItems.TrueFalse.Columns = DocumentColumnEnumeration.TwoColumns Then
                IsDoubleColumnTrueFalse = 1
            Else
                IsDoubleColumnTrueFalse = 0
            End If


            '//determine column width for questions, items
            Dim columnSpacing As Integer
            Dim columnCount As Integer

            item = Nothing
            ' The numbering width is measured on the count of all data items followed by a period,
            ' active or not; 12 items measure "12." and an empty list measures "0.".
            Dim capacity As String = "0"
            If DataItems.Count > 0 Then capacity = CStr(DataItems.Count)
            Dim numberWidth As Integer = StringUtilities.GetNonBufferedStringWidth(capacity & ".", FontUtilities.CurrentNumberingFont)
            Dim buffer As Integer

            '// questions: get the marks, choices and widest choice for MC
            For Each thisDataItem In DataItems
                '//get the marks
                If thisDataItem.IsQuestion Then
                    If thisDataItem.IsActive Then
                        ' Only active question items are measured, and this loop only ever raises
                        ' MaxWidth, so the result starts from whatever value Properties already
                        ' holds.
                        buffer = StringUtilities.GetNonBufferedStringWidth(thisDataItem.MarksValue, FontUtilities.CurrentNumberingFont)

                        If buffer > Properties.DocumentLayout.Marks.MaxWidth Then
                            Properties.DocumentLayout.Marks.MaxWidth = buffer
                        End If
                    End If
                End If
            Next

            ' Spacing is the widest mark plus 6 when marks are left-aligned and plus 10 otherwise;
            ' a MaxWidth of 20 gives 26 or 30. With visible right-aligned marks, AcquireNewColumn
            ' copies this spacing into each column's MarksPadding.
            If Properties.DocumentLayout.Marks.Alignment = AlignmentEnumeration.Left Then
                Properties.DocumentLayout.Marks.Spacing = Properties.DocumentLayout.Marks.MaxWidth + 6
            Else
                Properties.DocumentLayout.Marks.Spacing = Properties.DocumentLayout.Marks.MaxWidth + 10
            End If

            Properties.DocumentLayout.Marks.LineWidth = Properties.DocumentLayout.Marks.MaxWidth

            Dim thisMcItem As ItemMultipleChoice
            Dim choicesCount As Integer
            Dim maxChoicesCount As Integer

            ' The largest choice count among active multiple-choice items is passed to every
            ' multiple-choice item's lettering options, so all of them are lettered against the
            ' same maximum.
            For Each thisDataItem In DataItems
                '//get the multiple choice options
                If thisDataItem.MyType = "Multiple Choice" Then
                    If thisDataItem.IsActive Then
                        thisMcItem = CType(thisDataItem, ItemMultipleChoice)
                        choicesCount = thisMcItem.Choices.Count
                        If maxChoicesCount < choicesCount Then
                            maxChoicesCount = choicesCount
                        End If
                    End If
                End If
            Next

            ' The stored column setting is raised by one before use; GetInnerColumnWidth treats 1
            ' as a single full-width column and any other count as half the width.
            columnCount = Properties.DocumentLayout.Columns + 1
            ' For an inner width of 650, one column gives 650 - 4 = 646 and two give 325 - 14 =
            ' 311; every document item is built with this width.
            columnSpacing = GetInnerColumnWidth(columnCount, InnerPageDimensions.Width)

            '//reset the items collection
            Items.Clear()

            ' The bar is set up only when it is not already visible; its Maximum is the full data
            ' item count because PerformStep below runs once for every data item, skipped ones
            ' included.
            If Not FormWorkspace.ProgressBarDocument.Visible Then
                FormWorkspace.ProgressBarDocument.Maximum = DataItems.Count
                FormWorkspace.ProgressBarDocument.Step = 1
                FormWorkspace.ProgressBarDocument.Visible = True
                FormWorkspace.BarStatus.Refresh()
                PauseForEvents(100)
            End If

            Dim documentItem As TestItem = Nothing
            Dim thisMcItemQuestionIndex As Integer

            For Each thisDataItem In DataItems
                'convert from item to a documentItem type
                documentItem = CType(thisDataItem.Clone(), TestItem)

                ' Numbering restarts and inactive items yield no document item and are never added
                ' to Items.
                If documentItem.MyType <> "Numbering Restart" Then
                    If documentItem.IsActive Then
                        Select Case documentItem.MyType

                            Case "Fill-in-the-Blanks"
                                item = New DocumentFillBlank(documentItem, Properties, columnSpacing, numberWidth)
                            Case "Multiple Choice"
                                ' Counts only active multiple-choice items, so the first gets 1
                                ' (odd) and the second 2 (even); IsEvenNumber of this index feeds
                                ' the alternate lettering option.
                                thisMcItemQuestionIndex += 1
                                Dim MCOptions = New MCLetteringOptions(Properties.QuestionItems.MultipleChoice.Lettering, _
                                    Properties.QuestionItems.MultipleChoice.AnswerNumberingStyle, _
                                    Properties.QuestionItems.MultipleChoice.AlternateNumbering, _
                                    maxChoicesCount, Utilities.IsEvenNumber(thisMcItemQuestionIndex))
                                item = New DocumentMultipleChoice(documentItem, _
                                    Properties, columnSpacing, numberWidth, IsDoubleColumnMultipleChoice, MCOptions)
                            Case "True False"
                                item = New DocumentTrueFalse(documentItem, Properties, columnSpacing, numberWidth, IsDoubleColumnTrueFalse)
                            Case "Instructions"
                                item = New DocumentInstructions(documentItem, Properties, columnSpacing)
                            Case "Text Block"
                                item = New DocumentTextBlock(documentItem, Properties, columnSpacing)
                            Case "Short Answer"
                                item = New DocumentShortAnswer(documentItem, Properties, columnSpacing, numberWidth)
                            Case "Diagram"
                                item = New DocumentDiagram(documentItem, Properties, columnSpacing, numberWidth)
                            Case "Long Answer"
                                item = New DocumentLongAnswer(documentItem, Properties, columnSpacing, numberWidth)
                            Case "List"
                                item = New DocumentList(documentItem, Properties, columnSpacing, numberWidth)
                            Case "List with Prompts"
                                item = New DocumentListWithPrompts(documentItem, Properties, columnSpacing, numberWidth)
                            Case "Order"
                                item = New DocumentOrder(documentItem, Properties, columnSpacing, numberWidth)
                            Case "Matching"
                                item = New DocumentMatching(documentItem, Properties, columnSpacing, numberWidth)
                            Case "Picture"
                                item = New DocumentPicture(documentItem, Properties, columnSpacing)
                            Case "Divider"
                                item = New DocumentDivider(Properties)
                            Case "Section Title"
                                item = New DocumentSectionTitle(documentItem, Properties, columnSpacing)
                            Case "Page Break"
                                ' A page break is built with no item data, properties or widths.
                                item = New DocumentPageBreak
                            Case "Numbering Restart"
                        End Select

                        ' PageLayout reads KeepTogether to decide whether the whole item or only
                        ' its first line must fit in the current column.
                        item.KeepTogether = documentItem.KeepTogether

                        '//add the item to the collection of items
                        Items.Add(item)
                    End If
                End If
                FormWorkspace.ProgressBarDocument.PerformStep()
            Next

            ' When BuildView set Maximum itself it equals the item count, so any count of one or
            ' more hides and resets the bar here; a Maximum of three times the count or more, set
            ' elsewhere, leaves it showing.
            If FormWorkspace.ProgressBarDocument.Maximum < (DataItems.Count * 3) Then
                FormWorkspace.ProgressBarDocument.Visible = False
                FormWorkspace.ProgressBarDocument.Value = 0
                FormWorkspace.BarStatus.Refresh()
            End If

            ' Runs last because it needs the rebuilt Items and the inner page dimensions set
            ' above.
            PageLayout()
        End Sub

        ''' <summary>
        ''' Flows Items into Pages in order. The two delegates let an item's SetLocation ask for a
        ''' fresh column when it overflows, or fetch an existing column by page and column index.
        ''' </summary>
        Private Sub PageLayout()
            Pages.Clear()

            Dim column As PageColumn
            Dim spacing As Integer
            Dim datagetter As New DelegateNewDocumentColumn(AddressOf AcquireNewColumn)
            Dim datagetter2 As New DelegatePreviousDocumentColumn(AddressOf GetPreviousColumn)

            spacing = Properties.DocumentLayout.ItemSpacing
            column = AcquireNewColumn(False)

            For Each item As DocumentItem In Items
                ' Non-text items and keep-together items move to a new column unless their whole
                ' height fits; other items only need their first line to fit and may run on. With
                ' 40 units left, an item 120 high whose first line is 15 starts here unless it is
                ' non-text or kept together.
                If item.IsNonTextItem Then
                    If item.Height > column.SpaceRemaining Then
                        column = AcquireNewColumn(False)
                    End If
                Else
                    If item.KeepTogether Then
                        If item.Height > column.SpaceRemaining Then
                            column = AcquireNewColumn(False)
                        End If
                    Else
                        If item.GetFirstLineHeight > column.SpaceRemaining Then
                            column = AcquireNewColumn(False)
                        End If
                    End If
                End If

                ' SetLocation returns the column the item ended in, which can be a later one; item
                ' spacing is added there after every item, including the last in a column.
                column = item.SetLocation(column, datagetter, datagetter2)
                column.CurrentYPosition += spacing
            Next
        End Sub

        ''' <summary>
        ''' Passing true always starts a new page. Otherwise the next column of the last page is
        ''' used, and when that page hands back Nothing a new page is added and its first free
        ''' column taken; with no pages yet, the first page is created here.
        ''' </summary>
        Public Function AcquireNewColumn(ByVal pageBreak As Boolean) As PageColumn
            Dim currentPage As DocumentPage = Nothing
            Dim newColumn As PageColumn = Nothing

            If Pages.Count = 0 Or pageBreak Then
                currentPage = AcquireNewPage()
            Else
                currentPage = Pages(Pages.Count - 1)
            End If

            newColumn = currentPage.Columns.AcquireNextColumn

            If newColumn Is Nothing Then
                currentPage = AcquireNewPage()
                newColumn = currentPage.Columns.AcquireNextColumn
            End If

            newColumn.PageIndex = currentPage.Index

            ' Only visible, right-aligned marks reserve padding in a column; left-aligned or
            ' hidden marks leave MarksPadding as the column already has it.
            If Properties.DocumentLayout.Marks.Visible _
                And Properties.DocumentLayout.Marks.Alignment = AlignmentEnumeration.Right Then
                newColumn.MarksPadding = Properties.DocumentLayout.Marks.Spacing
            End If

            Return newColumn
        End Function

        ''' <summary>
        ''' Both indexes are clamped into range instead of failing: with three pages a pageIndex of
        ''' -1 becomes 0 and 5 becomes 2, and the column index is clamped the same way against that
        ''' page's column count.
        ''' </summary>
        Public Function GetPreviousColumn(ByVal pageIndex As Integer, ByVal columnIndex As Integer) As PageColumn
            Dim currentPage As DocumentPage = Nothing
            Dim existingColumn As PageColumn = Nothing

            Select Case pageIndex
                Case Is < 0
                    pageIndex = 0
                Case Is >= Pages.Count
                    pageIndex = Pages.Count - 1
            End Select

            currentPage = Pages(pageIndex)

            Select Case columnIndex
                Case Is < 0
                    columnIndex = 0
                Case Is >= currentPage.Columns.Count
                    columnIndex = currentPage.Columns.Count - 1
            End Select

            existingColumn = currentPage.Columns(columnIndex)

            Return existingColumn
        End Function

        Public Function AcquireNewPage() As DocumentPage
            Dim newPage As DocumentPage = Nothing
            ' The constructor gets Pages.Count + 1, so the first page added gets 1, the second 2,
            ' and so on.
            newPage = New DocumentPage(InnerPageDimensions, Properties, Pages.Count + 1)
            Pages.Add(newPage)
            Return newPage
        End Function

        ''' <summary>
        ''' Shared so it can run without a document; any count other than 1 is laid out as two
        ''' halves.
        ''' </summary>
        Public Shared Function GetInnerColumnWidth(ByVal numberOfColumns As Integer, ByVal workAreaWidth As Integer) As Integer
            Dim columnWidth As Integer
            Dim borderWidth As Integer
            Dim innerColumnWidth As Integer
            If numberOfColumns = 1 Then
                columnWidth = workAreaWidth
                borderWidth = 4
            Else
                ' Integer division drops any remainder: a width of 651 gives halves of 325, so 311
                ' after the border.
                columnWidth = workAreaWidth \ 2
                borderWidth = 14
            End If

            innerColumnWidth = columnWidth - borderWidth
            Return innerColumnWidth
        End Function

        ''' <summary>
        ''' Draws only the page at PageCurrent, with the zoom percentage as a factor, KeyView as the
        ''' key flag and a zero offset; the last argument is False here and True when printing.
        ''' </summary>
        Public Sub Draw(ByVal objGraphics As Graphics)
            If Pages IsNot Nothing Then

                If Pages.Count > 0 Then
                    Dim zoomFactor As Single
                    zoomFactor = CSng(Me.Zoom * 0.01)
                    If PageCurrent > Pages.Count - 1 Then PageCurrent = Pages.Count - 1
                    Pages(PageCurrent).Draw(objGraphics, zoomFactor, KeyView, 0, 0, False)
                End If
            End If
        End Sub

        Public Function WriteProperties(ByVal writer As System.Xml.XmlTextWriter, ByVal extended As Boolean) As System.Xml.XmlTextWriter
            ' Copies the print document's current paper, orientation and margins into Properties
            ' first, so the saved properties match the page the layout used.
            PreparePageSettingsForSave()
            writer = Properties.WriteProperties(writer, extended)
            Return writer
        End Function


        Public Function ReadProperties(ByVal iterator As XPathNodeIterator, ByVal extended As Boolean) As Boolean
            Dim iteratorChildren As XPathNodeIterator

            ' Looks for a DocumentOptions child in the namespace given; when none is found
            ' Properties is left unchanged, and the result is True either way.
            iteratorChildren = iterator.Current.SelectChildren("DocumentOptions", "http://www.zallalor.com")

            iteratorChildren.MoveNext()
            If iteratorChildren.Count > 0 Then
                Properties.ReadProperties(iteratorChildren, extended)
            End If

            Return True
        End Function

        ''' <summary>
        ''' Reads the DocumentOptions element exactly as ReadProperties does, and likewise returns
        ''' True whether or not it is found.
        ''' </summary>
        Public Function ReadLegacyProperties(ByVal iterator As XPathNodeIterator, ByVal extended As Boolean) As Boolean
            Dim iteratorChildren As XPathNodeIterator
            '//Read document options properties
            iteratorChildren = iterator.Current.SelectChildren("DocumentOptions", "http://www.zallalor.com")
            iteratorChildren.MoveNext()
            If iteratorChildren.Count > 0 Then
                Properties.ReadProperties(iteratorChildren, extended)
            End If

            Return True
        End Function

        ''' <summary>
        ''' The print document receives a DeepClone of the workspace's current printer settings
        ''' rather than that shared instance.
        ''' </summary>
        Public Sub SetPrinterAndPageSettings()
            '//set the default page settings
            MyPrintDocument.PrinterSettings = CType(Utilities.DeepClone(FormWorkspace.CurrentPrinterSettings), System.Drawing.Printing.PrinterSettings)
            ' Mono's PrintDocument keeps its own page settings when it gets printer settings: it takes
            ' theirs here, so the paper set on them below is the one laid out and saved.
            MyPrintDocument.DefaultPageSettings = MyPrintDocument.PrinterSettings.DefaultPageSettings

            ' Stored paper, orientation and margins are applied only when a paper name was saved.
            ' Otherwise the printer defaults remain.
            If Properties.PageSettings.PaperName.Trim <> String.Empty Then
                '//set the document properties from the settings stored in the xml file
                MyPrintDocument.DefaultPageSettings.PaperSize = GetPaperSize()
                MyPrintDocument.DefaultPageSettings.Landscape = Properties.PageSettings.Landscape
                MyPrintDocument.DefaultPageSettings.Margins.Left = Properties.PageSettings.MarginLeft
                MyPrintDocument.DefaultPageSettings.Margins.Top = Properties.PageSettings.MarginTop
                MyPrintDocument.DefaultPageSettings.Margins.Right = Properties.PageSettings.MarginRight
                MyPrintDocument.DefaultPageSettings.Margins.Bottom = Properties.PageSettings.MarginBottom
            End If

            '//set the printDocument properties to the same as the printer
            Dim paperHeight As Integer
            Dim paperWidth As Integer

            ' Reading the paper size can raise AccessViolationException or
            ' InvalidPrinterException; each dimension then falls back on its own to the width or
            ' height stored in Properties.
            Try
                paperWidth = MyPrintDocument.DefaultPageSettings.PaperSize.Width
            Catch ex As System.AccessViolationException
                paperWidth = Properties.PageSettings.PaperWidth
            Catch ex As System.Drawing.Printing.InvalidPrinterException
                paperWidth = Properties.PageSettings.PaperWidth
            End Try

            Try
                paperHeight = MyPrintDocument.DefaultPageSettings.PaperSize.Height
            Catch ex As System.AccessViolationException
                paperHeight = Properties.PageSettings.PaperHeight
            Catch ex As System.Drawing.Printing.InvalidPrinterException
                paperHeight = Properties.PageSettings.PaperHeight
            End Try

            ' SetPageDimensions swaps the sizes for landscape and replaces any below 200, so a
            ' stored size of zero still yields usable bounds.
            SetPageDimensions(MyPrintDocument.DefaultPageSettings.Landscape, paperWidth, paperHeight)
        End Sub

        ''' <summary>
        ''' With no printer installed this returns a paper named "Letter" with the stored size.
        ''' Otherwise the first printer paper that IsStoredPaper accepts is used; when none matches
        ''' or listing the papers throws, a paper is built from the stored name and size. When a
        ''' match differs in size, it keeps the printer's paper name and takes the stored size.
        ''' </summary>
        Public Function GetPaperSize() As PaperSize
            Dim retPaperSize As New PaperSize
            Dim found As Boolean
            Dim differenceByHeightWidth As Boolean

            If PrintUtilities.PrinterInstalled = False Then
                retPaperSize = New PaperSize("Letter", Properties.PageSettings.PaperWidth, Properties.PageSettings.PaperHeight)
                Return retPaperSize
            End If

            'Try to find the printer
            'Note: can't use through regular error handling because this causes the application to halt with a red X
            'Note: observed on 43 printer where regular error handing on exception call is not called under Vista32
            Try
                '//set the document properties from the settings stored in the xml file
                For Each retPaperSize In MyPrintDocument.PrinterSettings.PaperSizes
                    If PrintUtilities.IsStoredPaper(retPaperSize, Properties.PageSettings) Then
                        found = True
                        If retPaperSize.Width <> Properties.PageSettings.PaperWidth _
                        Or retPaperSize.Height <> Properties.PageSettings.PaperHeight Then
                            differenceByHeightWidth = True
                        End If
                        Exit For
                    End If
                Next
            Catch ex As System.Drawing.Printing.InvalidPrinterException
            Catch ex As System.AccessViolationException
            End Try

            ' Once the loop runs without a match, retPaperSize holds the last printer paper it
            ' visited, so it has to be replaced here.
            If Not found Then
                '//create a paper size to use
                retPaperSize = New PaperSize(Properties.PageSettings.PaperName, Properties.PageSettings.PaperWidth, Properties.PageSettings.PaperHeight)
            End If

            'if the paper size is different (for some reason) use the one from the properties file
            'Note: preferring the printer defined setting is good for printers
            'Note: preferring the properties file version is good for PDF output
            'Note: it keeps the printer paper's name, by which Page Setup shows the paper
            If differenceByHeightWidth Then
                retPaperSize = New PaperSize(retPaperSize.PaperName, Properties.PageSettings.PaperWidth, Properties.PageSettings.PaperHeight)
            End If

            Return retPaperSize
        End Function

        ''' <summary>
        ''' Returns Cancel without a dialog when no printer is installed or the current printer name
        ''' is not valid. The dialog edits MyPrintDocument directly, and OK passes the result on
        ''' through UpdatePageSettings.
        ''' </summary>
        Public Function PageSetup() As DialogResult
            If Not PrintUtilities.PrinterInstalled() Then
                ShowWarningMessage("Printer cannot be located.")
                Return DialogResult.Cancel
            End If

            If Not PrintUtilities.IsValidPrinter(MyPrintDocument.PrinterSettings.PrinterName) Then
                ShowWarningMessage("Printer cannot be accessed.")
                Return DialogResult.Cancel
            End If

            Using pageSetupDialog As New PageSetupDialog
                pageSetupDialog.Document = MyPrintDocument

                '//case: dialog ok
                Try
                    If pageSetupDialog.ShowDialog(FormWorkspace) = DialogResult.OK Then
                        Dim paperRawKind As Integer = pageSetupDialog.PrinterSettings.DefaultPageSettings.PaperSize.RawKind
                        Dim paperKind As String = pageSetupDialog.PrinterSettings.DefaultPageSettings.PaperSize.Kind.ToString
                        UpdatePageSettings()
                        Return DialogResult.OK
                    End If

                    Return DialogResult.Cancel
                Catch ex As System.Drawing.Printing.InvalidPrinterException
                    ShowWarningMessage("Printer is invalid or not installed. At least one valid printer must be installed to access the page setup.")
                    Return DialogResult.Cancel
                End Try
            End Using
        End Function

        ''' <summary>
        ''' Makes the workspace's printer settings a DeepClone of the print document's, copies
        ''' orientation, paper size and paper source over, and resets the bounds. It does not
        ''' rebuild the layout: OnPrinterChanged calls BuildView right after it.
        ''' </summary>
        Private Sub UpdatePageSettings()
            'Set the current printer settings to those shown in the Page Setup Dialog
            FormWorkspace.CurrentPrinterSettings = CType(Utilities.DeepClone(MyPrintDocument.PrinterSettings), PrinterSettings)
            FormWorkspace.CurrentPrinterSettings.DefaultPageSettings.Landscape = MyPrintDocument.DefaultPageSettings.Landscape
            FormWorkspace.CurrentPrinterSettings.DefaultPageSettings.PaperSize = MyPrintDocument.DefaultPageSettings.PaperSize
            FormWorkspace.CurrentPrinterSettings.DefaultPageSettings.PaperSource = MyPrintDocument.DefaultPageSettings.PaperSource

            SetPageDimensions(MyPrintDocument.DefaultPageSettings.Landscape, MyPrintDocument.DefaultPageSettings.PaperSize.Width, MyPrintDocument.DefaultPageSettings.PaperSize.Height)
        End Sub

        ''' <summary>
        ''' Without an installed printer Properties.PageSettings is left as it was read from the
        ''' file. Otherwise the paper name saved is the paper Kind as text, not its PaperName; if
        ''' reading the paper throws, name and size keep their old values while orientation and
        ''' margins are still written.
        ''' </summary>
        Private Sub PreparePageSettingsForSave()

            If Not PrintUtilities.PrinterInstalled Then
                'read the previous default page settings from the file
            Else
                Try
                    'write the already established (from the printer) default page settings to the file
                    Properties.PageSettings.PaperName = MyPrintDocument.DefaultPageSettings.PaperSize.Kind.ToString
                    Properties.PageSettings.PaperWidth = MyPrintDocument.DefaultPageSettings.PaperSize.Width
                    Properties.PageSettings.PaperHeight = MyPrintDocument.DefaultPageSettings.PaperSize.Height

                Catch ex As System.Drawing.Printing.InvalidPrinterException
                Catch ex As System.ComponentModel.Win32Exception
                Catch ex As System.AccessViolationException
                End Try

                'write the page settings
                Properties.PageSettings.Landscape = MyPrintDocument.DefaultPageSettings.Landscape
                Properties.PageSettings.MarginLeft = MyPrintDocument.DefaultPageSettings.Margins.Left
                Properties.PageSettings.MarginTop = MyPrintDocument.DefaultPageSettings.Margins.Top
                Properties.PageSettings.MarginRight = MyPrintDocument.DefaultPageSettings.Margins.Right
                Properties.PageSettings.MarginBottom = MyPrintDocument.DefaultPageSettings.Margins.Bottom
            End If
        End Sub

        ''' <summary>
        ''' Any width or height under 200 is replaced by 850 or 1100. A portrait paper of 850 by
        ''' 1100 gives bounds of 850 by 1100, and in landscape 1100 wide by 850 high; a width of 150
        ''' becomes 850 before any swap.
        ''' </summary>
        Private Sub SetPageDimensions(ByVal landscape As Boolean, ByVal width As Integer, ByVal height As Integer)
            Dim prWidth As Integer
            Dim prHeight As Integer

            'check to make sure that the width and height that is returned has value
            'shouldn't ever happen unless in the case of an uninitialized form which we want to avoid
            If width < 200 Then
                prWidth = 850
            Else
                prWidth = width
            End If

            If height < 200 Then
                prHeight = 1100
            Else
                prHeight = height
            End If

            If landscape Then
                Me.BoundsWidth = prHeight
                Me.BoundsHeight = prWidth
            Else
                Me.BoundsWidth = prWidth
                Me.BoundsHeight = prHeight
            End If
        End Sub

        ''' <summary>
        ''' Attached to the print dialog only while it is open. The stored margins are written onto
        ''' the new printer's page settings before UpdatePageSettings, then the layout is rebuilt
        ''' and listeners are told to redraw.
        ''' </summary>
        Private Sub OnPrinterChanged(ByVal sender As Object, ByVal e As PrinterChangeEventArgs)
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

            Try
                'change the document print settings to the new printer
                MyPrintDocument.PrinterSettings = e.PrinterSettings
                MyPrintDocument.DefaultPageSettings.Margins.Left = Properties.PageSettings.MarginLeft
                MyPrintDocument.DefaultPageSettings.Margins.Top = Properties.PageSettings.MarginTop
                MyPrintDocument.DefaultPageSettings.Margins.Right = Properties.PageSettings.MarginRight
                MyPrintDocument.DefaultPageSettings.Margins.Bottom = Properties.PageSettings.MarginBottom
                UpdatePageSettings()

                BuildView()
                DoUpdateGraphics()
            Finally
                ' The Finally restores the default cursor even when applying the new printer
                ' throws.
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
            End Try
        End Sub

        ''' <summary>
        ''' Returns before any dialog when no printer is installed or the current one cannot be
        ''' accessed; a cancelled dialog ends here too, and the dialog is disposed on both paths.
        ''' </summary>
        Public Sub Print()
            '//check printer status
            If Not PrintUtilities.PrinterInstalled Then
                ShowWarningMessage(My.Resources.MessagePrinterNotAvailable)
                Exit Sub
            ElseIf Not PrintUtilities.IsValidPrinter(MyPrintDocument.PrinterSettings.PrinterName) Then
                ShowWarningMessage(My.Resources.MessagePrinterCannotBeAccessed)
                Exit Sub
            End If

            '//setup the new print dialog
            Dim formPrintDialog As New FormPrintDialog
            formPrintDialog.Text = "Print Test Document"
            formPrintDialog.LabelNumberOfDocs.Text = "Number of documents:"
            formPrintDialog.LabelNumberOfKeys.Text = "Number of document keys:"

            '//make sure that the default PrinterSetting are set to what was selected before
            If MyPrintDocument.PrinterSettings.PrinterName <> FormWorkspace.CurrentPrinterSettings.PrinterName Then
                MyPrintDocument.PrinterSettings.PrinterName = FormWorkspace.CurrentPrinterSettings.PrinterName
            End If

            '//set the options available
            MyPrintDocument.PrinterSettings.MinimumPage = 1
            ' The offered range spans every laid-out page, 1 to Pages.Count, so BuildView must
            ' have run before printing.
            MyPrintDocument.PrinterSettings.MaximumPage = Pages.Count
            MyPrintDocument.PrinterSettings.FromPage = 1
            MyPrintDocument.PrinterSettings.ToPage = Pages.Count
            MyPrintDocument.PrintController = New StandardPrintController

            formPrintDialog.PrepareDialog(MyPrintDocument, Pages.Count)
            ' The printer-change handler is live only while the dialog is shown and is removed as
            ' soon as it closes, before the result is checked.
            AddHandler formPrintDialog.OnPrinterChanged, AddressOf OnPrinterChanged

            '//ask for print settings
            Dim printDialogResult As Windows.Forms.DialogResult = formPrintDialog.ShowDialog()
            RemoveHandler formPrintDialog.OnPrinterChanged, AddressOf OnPrinterChanged
            If printDialogResult <> Windows.Forms.DialogResult.OK Then
                formPrintDialog.Dispose()
                Exit Sub
            End If

            '//update printer on form
            formPrintDialog.Refresh()

            '//set the default printer settings
            MyPrintDocument.PrinterSettings = CType(Utilities.DeepClone(formPrintDialog.MyPrinterSettings), System.Drawing.Printing.PrinterSettings)

            'print only odd or only even pages
            If Me.Pages.Count > 1 AndAlso (formPrintDialog.RadioButtonOddPages.Checked Or formPrintDialog.RadioButtonEvenPages.Checked) Then
                m_evenOrOddPages = True
            Else
                m_evenOrOddPages = False
            End If

            PrintDocument(formPrintDialog.WorksheetCopies, formPrintDialog.AnswerKeyCopies)
            formPrintDialog.Dispose()
        End Sub

        ''' <summary>
        ''' A printer reporting more than one copy gets one job each for worksheets and keys with
        ''' Copies set to the count. Otherwise each copy is its own job: 3 worksheets and 2 keys
        ''' make five jobs, all worksheets first, then all keys.
        ''' </summary>
        Public Sub PrintDocument(ByVal worksheets As Short, ByVal answerKeys As Short)
            If MyPrintDocument.PrinterSettings.MaximumCopies > 1 Then
                'if the printer can do multiples (collating) 
                'control collating by copies then print by collation

                Try
                    PrintWorksheets(worksheets)
                    PrintAnswerKeys(answerKeys)
                Catch ex As System.Drawing.Printing.InvalidPrinterException
                    ShowWarningMessage("Printer is not available.")
                End Try

            Else
                'control collating by looping in this manner
                Try
                    'print each page of a document together with a key
                    For x As Integer = 0 To worksheets - 1
                        PrintWorksheets(1)
                    Next

                    For x As Integer = 0 To answerKeys - 1
                        PrintAnswerKeys(1)
                    Next
                Catch ex As System.Drawing.Printing.InvalidPrinterException
                    ShowWarningMessage("Printer is not available.")
                End Try
            End If
        End Sub

        ''' <summary>
        ''' A count of zero or less prints nothing. The key flag and the page counter must be set
        ''' before Print, since the PrintPage handler reads both; FromPage 1 starts at index 0.
        ''' </summary>
        Private Sub PrintWorksheets(ByVal worksheets As Short)
            If worksheets > 0 Then
                m_printKey = False
                MyPrintDocument.PrinterSettings.Copies = worksheets
                m_printPageCount = MyPrintDocument.PrinterSettings.FromPage - 1

                Try
                    MyPrintDocument.Print()
                Catch ex As System.ComponentModel.Win32Exception
                    ShowErrorMessage(My.Resources.MessagePrintError)
                End Try
            End If
        End Sub

        ''' <summary>
        ''' Mirrors PrintWorksheets with the key flag set to true, so every page of these jobs is
        ''' drawn as an answer key.
        ''' </summary>
        Private Sub PrintAnswerKeys(ByVal answerKeys As Short)
            If answerKeys > 0 Then
                m_printKey = True
                MyPrintDocument.PrinterSettings.Copies = answerKeys
                m_printPageCount = MyPrintDocument.PrinterSettings.FromPage - 1

                Try
                    MyPrintDocument.Print()
                Catch ex As System.ComponentModel.Win32Exception
                    ShowErrorMessage(My.Resources.MessagePrintError)
                End Try
            End If
        End Sub

        Private Sub MyPrintDocumentPrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles MyPrintDocument.PrintPage
            ' Mono's print graphics starts at the paper's corner and places text in points but
            ' shapes in hundredths of an inch: drawn in points scaled to hundredths of an inch,
            ' both land where the layout puts them. It hands each page the graphics of the page
            ' before, transform and all, so each page starts from none.
            e.Graphics.PageUnit = GraphicsUnit.Point
            e.Graphics.ResetTransform()
            ' Scaling by 0.72 turns layout units into points, so a layout distance of 100 is drawn
            ' as 72 points.
            e.Graphics.ScaleTransform(0.72F, 0.72F)

            Try
                ' Pages are drawn at a zoom factor of 1 whatever the screen zoom; an index past
                ' the last page ends the job and resets the counter instead of failing.
                Me.Pages(m_printPageCount).Draw(e.Graphics, 1, m_printKey, 0, 0, True)
            Catch outOfRange As System.ArgumentOutOfRangeException
                e.HasMorePages = False
                m_printPageCount = 0
                Return
            End Try


            If m_evenOrOddPages Then
                m_printPageCount += 2
            Else
                m_printPageCount += 1
            End If

            ' With FromPage 1 and ToPage 3, indexes 0, 1 and 2 print and the job stops at 3;
            ' stepping by two prints indexes 0 and 2, then stops at 4.
            If m_printPageCount < MyPrintDocument.PrinterSettings.ToPage Then
                e.HasMorePages = True
            Else
                e.HasMorePages = False
                m_printPageCount = 0
            End If
        End Sub

#Region " IDisposable Support "
        ''' <summary>
        ''' Set at the end of every Dispose(Boolean) call, so a second call does nothing.
        ''' </summary>
        Private disposedValue As Boolean  ' To detect redundant calls

        Protected Overridable Sub Dispose(ByVal disposing As Boolean)
            If Not Me.disposedValue Then
                If disposing Then
                    If MyPrintDocument IsNot Nothing Then MyPrintDocument.Dispose()
                    ' _dataItems is the backing field Visual Basic creates for the
                    ' auto-implemented DataItems property.
                    If _dataItems IsNot Nothing Then _dataItems.Dispose()
                    If _innerPageDimensions IsNot Nothing Then _innerPageDimensions.Dispose()
                    If _items IsNot Nothing Then _items.Dispose()
                    If _properties IsNot Nothing Then _properties.Dispose()
                    If _pages IsNot Nothing Then _pages.Dispose()
                End If
            End If
            Me.disposedValue = True
        End Sub

        ' This code added by Visual Basic to correctly implement the disposable pattern.
        Public Sub Dispose() Implements IDisposable.Dispose
            ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
            Dispose(True)
            ' Finalization is suppressed after disposing, so Dispose(False) never runs from a
            ' finalizer.
            GC.SuppressFinalize(Me)
        End Sub
#End Region

    End Class
End Namespace
