Imports System.Drawing.Printing
Imports ZallaLor.ValraVo.EventArguments
Imports System.Xml

Namespace ZallaLor.ValraVo

Public Class AnswerSheet
Implements IDisposable

    Public WithEvents MyPrintDocument As New PrintDocument
    ''' <summary>
    ''' When True, PrintPage skips every other page.
    ''' </summary>
    Private m_evenOrOddPages As Boolean
    ''' <summary>
    ''' Zero-based index of the next page for PrintPage to draw. It is set from FromPage before each
    ''' job and reset to 0 when the job ends.
    ''' </summary>
    Private m_printPageCount As Integer
    Private m_printKey As Boolean
    'we need to pass the key variable
    'to the draw routine because there
    'are two calls to draw routine
    'once for printing one for rduro.

    Public Event OnUpdateGraphics As EventHandler(Of MyEventArgs)
    Public Sub DoUpdateGraphics()
        RaiseEvent OnUpdateGraphics(Me, New MyEventArgs)
    End Sub

    Private _zoom As Integer = 70
    Public Property Zoom() As Integer
        Get
            Return _zoom
        End Get
        Set(ByVal value As Integer)
            _zoom = value
        End Set
    End Property

    Private _boundsWidth As Integer = 850
    Public Property BoundsWidth() As Integer
        Get
            Return _boundsWidth
        End Get
        Set(ByVal value As Integer)
            _boundsWidth = value
        End Set
    End Property

    Private _boundsHeight As Integer = 1100
    Public Property BoundsHeight() As Integer
        Get
            Return _boundsHeight
        End Get
        Set(ByVal value As Integer)
            _boundsHeight = value
        End Set
    End Property

    Private _pages As New AnswerSheetPageCollection
    Public ReadOnly Property Pages() As AnswerSheetPageCollection
        Get
            Return _pages
        End Get
    End Property

    Private _properties As New AnswerSheetProperties
    Public ReadOnly Property Properties() As AnswerSheetProperties
        Get
            Return _properties
        End Get
    End Property

    Private _items As New AnswerSheetItemCollection
    Public ReadOnly Property Items() As AnswerSheetItemCollection
        Get
            Return _items
        End Get
    End Property

    Private _dataItems As New TestItemCollection
    Friend Property DataItems() As TestItemCollection
        Get
            Return _dataItems
        End Get
        Set(ByVal value As TestItemCollection)
            _dataItems = value
        End Set
    End Property

    Private _pageCurrent As Integer
    Public Property PageCurrent() As Integer
        Get
            Return _pageCurrent
        End Get
        Set(ByVal value As Integer)
            _pageCurrent = value
        End Set
    End Property

    Private _keyView As Boolean
    Public Property KeyView() As Boolean
        Get
            Return _keyView
        End Get
        Set(ByVal value As Boolean)
            _keyView = value
        End Set
    End Property

    Private _innerPageDimensions As New PageDimensions
    Public ReadOnly Property InnerPageDimensions() As PageDimensions
        Get
            Return _innerPageDimensions
        End Get
    End Property

    Sub BuildView()
        'Builds AnswerSheet
        InnerPageDimensions.Width = BoundsWidth - MyPrintDocument.DefaultPageSettings.Margins.Left - MyPrintDocument.DefaultPageSettings.Margins.Right
        InnerPageDimensions.Height = BoundsHeight - MyPrintDocument.DefaultPageSettings.Margins.Top - MyPrintDocument.DefaultPageSettings.Margins.Bottom
        InnerPageDimensions.Left = MyPrintDocument.DefaultPageSettings.Margins.Left
        InnerPageDimensions.Top = MyPrintDocument.DefaultPageSettings.Margins.Top

        Dim numberOfColumns As Integer = Properties.AnswerSheetLayout.Columns
        ' Columns is used as a count only after adding one, and GetInnerColumnWidth gives a width
        ' only for counts 1 to 4. So only stored settings 0 to 3 give a width. Any other value
        ' leaves colWidth at 0 and the result at -10.
        numberOfColumns += 1 'for those slackers that make you reformat because they didn't like a choice
        Dim innerColumnWidth As Integer = GetInnerColumnWidth(numberOfColumns, InnerPageDimensions.Width)
        Dim numberingWidth As Integer
        Dim maxNumberingText As String = "0"
        If DataItems.Count > 0 Then maxNumberingText = DataItems.Count
        ' The total count of test items, active or not, gives the widest number that can be
        ' printed. For example, 125 items measures "125." and adds 2. With no items, "0." is
        ' measured.
        numberingWidth = GetNonBufferedStringWidth(maxNumberingText & ".", FontUtilities.CurrentNumberingFont) + 2
        '2 really is a buffer

        'Before we use mcLetteringOptions we need to find the max number of choices in test
        'AND we need to use numberingWidth in calculating the MC lettering options
        Dim currentChoiceCount As Integer
        Dim maxChoiceCount As Integer = 0
        For Each item As TestItem In DataItems
            If item.MyType = "Multiple Choice" AndAlso _
               item.IsActive = True Then
                Dim itemMultipleChoice As ItemMultipleChoice = item
                currentChoiceCount = itemMultipleChoice.Choices.Count
                If maxChoiceCount < currentChoiceCount Then
                    maxChoiceCount = currentChoiceCount
                End If
            End If
        Next
        '/////////////////////////////////////////////////////////
        'Establish the multiple choice options for alternate numbering etc. 
        Dim evenItem As Integer = 0
        ' The options are built with the largest active multiple-choice count, so every lettering
        ' is sized for the longest choice list. evenItem starts at 0 and is incremented before
        ' each multiple-choice item, so the first one sees 1.
        Dim mcLetteringOptions As New MCLetteringOptions(Properties.QuestionItems.MultipleChoice.Lettering, _
                                                         Properties.QuestionItems.MultipleChoice.ElementNumberingStyle, _
                                                         Properties.QuestionItems.MultipleChoice.AlternateNumbering, _
                                                         maxChoiceCount, _
                                                         IsEvenNumber(evenItem))
        Items.Clear()
        ' If the bar is already visible, its Maximum and visibility are left to whoever showed it.
        If FormWorkspace.ProgressBarDocument.Visible = False Then
            FormWorkspace.ProgressBarDocument.Maximum = DataItems.Count
            FormWorkspace.ProgressBarDocument.Step = 1
            FormWorkspace.ProgressBarDocument.Visible = True
            FormWorkspace.BarStatus.Refresh()
            PauseForEvents(100)
        End If

        Dim item1 As TestItem = Nothing
        For Each DataItem As TestItem In DataItems
            item1 = DataItem.Clone
            If Not item1.MyType = "Instructions" AndAlso _
               Not DataItem.MyType = "Picture" AndAlso _
               Not DataItem.MyType = "Text Block" AndAlso _
               Not DataItem.MyType = "Page Break" AndAlso _
               Not DataItem.MyType = "Numbering Restart" AndAlso _
               item1.IsActive = True Then
                'This is where the Answer Sheet Items are Built
                Dim assItem As AnswerSheetItem = Nothing
                Select Case item1.MyType
                    Case "Fill-in-the-Blanks"
                        assItem = New AnswerSheetFillBlank(item1, Properties, innerColumnWidth, numberingWidth)
                    Case "Multiple Choice"
                        evenItem += 1
                        mcLetteringOptions.EvenItem = IsEvenNumber(evenItem)
                        assItem = New AnswerSheetMultipleChoice(item1, Properties, innerColumnWidth, numberingWidth, mcLetteringOptions)
                    Case "True False"
                        assItem = New AnswerSheetTrueFalse(item1, Properties, innerColumnWidth, numberingWidth)
                    Case "Short Answer"
                        assItem = New AnswerSheetShortAnswer(item1, Properties, innerColumnWidth, numberingWidth)
                    Case "Diagram"
                        assItem = New AnswerSheetDiagram(item1, Properties, innerColumnWidth, numberingWidth)
                    Case "Long Answer"
                        assItem = New AnswerSheetLongAnswer(item1, Properties, innerColumnWidth, numberingWidth)
                    Case "List"
                        assItem = New AnswerSheetList(item1, Properties, innerColumnWidth, numberingWidth)
                    Case "List with Prompts"
                        assItem = New AnswerSheetListWithPrompts(item1, Properties, innerColumnWidth, numberingWidth)
                    Case "Order"
                        assItem = New AnswerSheetOrder(item1, Properties, innerColumnWidth, numberingWidth)
                    Case "Matching"
                        assItem = New AnswerSheetMatching(item1, Properties, innerColumnWidth, numberingWidth)
                    Case "Divider"
                        assItem = New AnswerSheetDivider(Properties, innerColumnWidth)
                    Case "Section Title"
                        assItem = New AnswerSheetSectionTitle(item1, Properties, innerColumnWidth)
                End Select
                assItem.KeepTogether = item1.KeepTogether
                Items.Add(assItem)
            End If
            FormWorkspace.ProgressBarDocument.PerformStep()
        Next
        ' This method sets Maximum to the item count only when the bar was not already showing. A
        ' Maximum of three times the count or more means an outer caller owns the bar, so it is
        ' left visible. For example, with 40 items, this method's own Maximum of 40 is under 120,
        ' so the bar is hidden.
        If FormWorkspace.ProgressBarDocument.Maximum < DataItems.Count * 3 Then
            'hides progress bar only if the next bar is not used.
            'revert to status bar
            FormWorkspace.ProgressBarDocument.Visible = False
            FormWorkspace.ProgressBarDocument.Value = 0
            FormWorkspace.BarStatus.Refresh()
        End If

        PageLayout()
    End Sub

    Private Sub PageLayout()
        'Basically put the items where they go
        Pages.Clear()

        Dim currItemColumn As PageColumn
        Dim newAnswerSheetColumn As New DelegateNewAnswerSheetColumn(AddressOf AcquireNewColumn)
        Dim itemSpacing As Integer = Properties.AnswerSheetLayout.ItemSpacing

        'Get the first column. This sets the stage for the loop 
        ' (the first time through, AcquireNewColumn will get the first column from new pages)
        currItemColumn = AcquireNewColumn()

        For Each item As AnswerSheetItem In Items
            'If first item in column is larger than column Height
            'then add it to the column anyway... because it plain won't fit on any page!!!!

            'keep together means keep them together in a column on a page
            'ie. Title and stem and first one or two lines of answer area
            'the situation is that they are so big the column cannot hold their children (so they "spill" over onto next page)
            If item.Height > currItemColumn.SpaceRemaining AndAlso item.KeepTogether = True Then 'keep together
                currItemColumn = AcquireNewColumn()
            End If
            ' SetLocation may pull further columns through the delegate as the item spills over.
            ' It returns the column where the item ended, which is where the next item goes.
            currItemColumn = item.SetLocation(currItemColumn, newAnswerSheetColumn)
            ' Spacing is added after every item, including the last one on a column.
            currItemColumn.CurrentYPosition += itemSpacing
        Next

    End Sub

    Function AcquireNewColumn() As PageColumn
        Dim currentPage As AnswerSheetPage = Nothing
        Dim assColumn As PageColumn = Nothing
        If Pages.Count = 0 Then
            currentPage = AcquireNewPage()
        Else
            currentPage = Pages(Pages.Count - 1)
        End If
        'got page; get column
        assColumn = currentPage.Columns.AcquireNextColumn
        ' The last page has no free column left, so a new page is started and its first column is
        ' taken.
        If assColumn Is Nothing Then
            currentPage = AcquireNewPage()
            assColumn = currentPage.Columns.AcquireNextColumn
        End If
        assColumn.PageIndex = currentPage.Index
        Return assColumn
    End Function

    Function AcquireNewPage() As AnswerSheetPage
        'Description : Adds Page to the Pages collection
        Dim currentPage As AnswerSheetPage = Nothing
        ' Page indexes are one-based (Pages.Count + 1), while Pages itself is indexed from zero in
        ' Draw and in printing.
        currentPage = New AnswerSheetPage(InnerPageDimensions, Properties, Pages.Count + 1)
        Pages.Add(currentPage)
        Return currentPage
    End Function

    Shared Function GetInnerColumnWidth(ByVal numberOfColumns As Integer, ByVal workAreaWidth As Integer) As Integer
        'Description with numberOfColumns and available width
        'this function returns the space available for content (questionwidth)
        'with the width of gutters subtracted.
        Dim colWidth As Integer
        Dim gutters As Integer = 10
        If numberOfColumns = 1 Then
            colWidth = workAreaWidth
            gutters = 14
        ElseIf numberOfColumns = 2 Then
            colWidth = workAreaWidth \ 2
            gutters = 14
        ElseIf numberOfColumns = 3 Then
            colWidth = workAreaWidth \ 3
            gutters = 14
        ElseIf numberOfColumns = 4 Then
            colWidth = workAreaWidth \ 4
            gutters = 14
        End If
        ' For example, a width of 850 with 100 left and right margins gives 650. Two columns give
        ' 650 \ 2 = 325, and 325 - 14 = 311.
        Dim questionWidth As Integer = colWidth - gutters
        Return questionWidth
    End Function

    Sub Draw(ByVal objGraphics As Graphics)
        If Pages.Count > 0 Then
            Dim scaleFactor As Single = Zoom * 0.01
            ' Pages can shrink after a rebuild, so the current page is pulled back to the last
            ' page. Zoom 70 draws at 0.7.
            If PageCurrent > Pages.Count - 1 Then
                PageCurrent = Pages.Count - 1
            End If
            Pages(PageCurrent).Draw(objGraphics, scaleFactor, KeyView, 0, 0, False)
        End If
    End Sub

    Public Function WriteProperties(ByVal writer As XmlTextWriter, ByVal extended As Boolean) As XmlTextWriter
        ' The stored page settings are refreshed from the print document first, so the written
        ' properties match what is currently set.
        PreparePageSettingsForSave()
        writer = Properties.WriteProperties(writer, extended)
        Return writer
    End Function

    Public Function ReadProperties(ByVal iterator As XPath.XPathNodeIterator, ByVal extended As Boolean) As Boolean
        Dim newIterator As XPath.XPathNodeIterator = iterator.Current.SelectChildren("AnswerSheetOptions", "http://www.zallalor.com")
        ' Count is the number of matching nodes and does not depend on the iterator's position.
        ' With no AnswerSheetOptions child, the current properties are kept. The result is always
        ' True.
        newIterator.MoveNext()
        If newIterator.Count > 0 Then
            Properties.ReadProperties(newIterator, extended)
        End If
        Return True
    End Function

    Public Sub SetPrinterAndPageSettings()
        MyPrintDocument.PrinterSettings = DeepClone(FormWorkspace.CurrentPrinterSettings)
        ' Mono's PrintDocument keeps its own page settings when it gets printer settings: it takes
        ' theirs here, so the paper set on them below is the one laid out and saved.
        MyPrintDocument.DefaultPageSettings = MyPrintDocument.PrinterSettings.DefaultPageSettings

        ' A blank stored paper name means no page settings were saved yet, so the printer's own
        ' paper, orientation and margins are kept.
        If Not Properties.PageSettings.PaperName.Trim = String.Empty Then
            'This step is very important as it verifies that a proper
            'papersize exists on the selected printer and if not, it 
            'synchronizes the printer papersize and selected papersize
            MyPrintDocument.PrinterSettings.DefaultPageSettings.PaperSize = GetPaperSize()
            MyPrintDocument.DefaultPageSettings.Landscape = Properties.PageSettings.Landscape
            MyPrintDocument.DefaultPageSettings.Margins.Left = Properties.PageSettings.MarginLeft
            MyPrintDocument.DefaultPageSettings.Margins.Top = Properties.PageSettings.MarginTop
            MyPrintDocument.DefaultPageSettings.Margins.Right = Properties.PageSettings.MarginRight
            MyPrintDocument.DefaultPageSettings.Margins.Bottom = Properties.PageSettings.MarginBottom
        End If

        Dim pageHeight As Integer
        Dim pageWidth As Integer
        ' Reading PaperSize can throw when the printer cannot be reached. The stored paper size is
        ' then used instead.
        Try
            pageWidth = MyPrintDocument.DefaultPageSettings.PaperSize.Width
        Catch ex As System.AccessViolationException
            pageWidth = Properties.PageSettings.PaperWidth
        Catch ex As System.Drawing.Printing.InvalidPrinterException
            pageWidth = Properties.PageSettings.PaperWidth
        End Try

        Try
            pageHeight = MyPrintDocument.DefaultPageSettings.PaperSize.Height
        Catch ex As System.AccessViolationException
            pageHeight = Properties.PageSettings.PaperHeight
        Catch ex As System.Drawing.Printing.InvalidPrinterException
            pageHeight = Properties.PageSettings.PaperHeight
        End Try
        SetPageDimensions(MyPrintDocument.DefaultPageSettings.Landscape, pageWidth, pageHeight)
    End Sub

    Public Function GetPaperSize() As PaperSize
        Dim defaultPaperSize As New PaperSize
        ' With no printer, a paper named "Letter" with the stored dimensions is used, so layout
        ' still follows the saved size.
        If PrinterInstalled() = False Then
            defaultPaperSize = New PaperSize("Letter", Properties.PageSettings.PaperWidth, Properties.PageSettings.PaperHeight)
            Return defaultPaperSize
        End If
        Dim defaultPaperExists As Boolean
        Dim sizeDiffers As Boolean
        Try
            Dim thisPaperSize As PaperSize
            For Each thisPaperSize In MyPrintDocument.PrinterSettings.PaperSizes
                ' Papers are matched by their PaperKind name, which is the same text
                ' PreparePageSettingsForSave stores.
                If IsStoredPaper(thisPaperSize, Properties.PageSettings) Then
                    defaultPaperSize = thisPaperSize
                    defaultPaperExists = True
                    If thisPaperSize.Width <> Properties.PageSettings.PaperWidth Or _
                                            thisPaperSize.Height <> Properties.PageSettings.PaperHeight Then
                        sizeDiffers = True
                    End If
                    Exit For
                End If
            Next
        Catch ex As System.Drawing.Printing.InvalidPrinterException
        Catch ex As System.AccessViolationException
        End Try
        ' Both a missing paper kind and one with different dimensions fall back to the stored name
        ' and size. A swallowed printer exception also leaves defaultPaperExists False, so it
        ' reaches this branch too.
        If defaultPaperExists = False Then
            'Handle No Default paper existing on the system
            'This means photocopying etc will not work
            'but the class is transparent
            defaultPaperSize = New PaperSize(Properties.PageSettings.PaperName, Properties.PageSettings.PaperWidth, Properties.PageSettings.PaperHeight)
        End If
        If sizeDiffers = True Then
            'Handle different size default paper existing on the system
            'This means photocopying etc will not work correctly
            'but the class is transparent
            'It keeps the printer paper's name, by which Page Setup shows the paper
            defaultPaperSize = New PaperSize(defaultPaperSize.PaperName, Properties.PageSettings.PaperWidth, Properties.PageSettings.PaperHeight)
        End If
        Return defaultPaperSize
    End Function

    Public Function PageSetup() As DialogResult
        If PrinterInstalled() = False Then
            ShowWarningMessage("Printer cannot be located.")
            Return DialogResult.Cancel
        End If

        If IsValidPrinter(MyPrintDocument.PrinterSettings.PrinterName) = False Then
            ShowWarningMessage("Printer cannot be accessed.")
            Return DialogResult.Cancel
        End If

        Using pageSetupDialog1 As New System.Windows.Forms.PageSetupDialog
            pageSetupDialog1.Document = MyPrintDocument
            Try
                If pageSetupDialog1.ShowDialog(FormWorkspace) = DialogResult.OK Then
                    UpdatePageSettings()
                    Return DialogResult.OK
                Else
                    Return DialogResult.Cancel
                End If
            Catch ex As System.Drawing.Printing.InvalidPrinterException
                ShowWarningMessage("Printer is invalid or not installed. At least one valid printer must be installed to access the page setup.")
                Return DialogResult.Cancel
            End Try
        End Using
    End Function

    Private Sub UpdatePageSettings()
        ' Orientation, paper and source are copied into the workspace printer settings, so
        ' SetPrinterAndPageSettings picks them up later.
        FormWorkspace.CurrentPrinterSettings = DeepClone(MyPrintDocument.PrinterSettings)
        FormWorkspace.CurrentPrinterSettings.DefaultPageSettings.Landscape = MyPrintDocument.DefaultPageSettings.Landscape
        FormWorkspace.CurrentPrinterSettings.DefaultPageSettings.PaperSize = MyPrintDocument.DefaultPageSettings.PaperSize
        FormWorkspace.CurrentPrinterSettings.DefaultPageSettings.PaperSource = MyPrintDocument.DefaultPageSettings.PaperSource
        SetPageDimensions(MyPrintDocument.DefaultPageSettings.Landscape, _
                          MyPrintDocument.DefaultPageSettings.PaperSize.Width, _
                          MyPrintDocument.DefaultPageSettings.PaperSize.Height)
    End Sub

    Private Sub PreparePageSettingsForSave()
        'this is internal to the Test, Test holds no page settings
        If PrinterInstalled() = False Then
            ' Without a printer the stored page settings are left as they were last loaded or set.
            Exit Sub
        End If
        'verifies pagesize
        Try
            Properties.PageSettings.PaperName = MyPrintDocument.DefaultPageSettings.PaperSize.Kind.ToString
            Properties.PageSettings.PaperWidth = MyPrintDocument.DefaultPageSettings.PaperSize.Width
            Properties.PageSettings.PaperHeight = MyPrintDocument.DefaultPageSettings.PaperSize.Height
        Catch ex As System.Drawing.Printing.InvalidPrinterException
        Catch ex As System.ComponentModel.Win32Exception
        Catch ex As System.AccessViolationException
        End Try

        Properties.PageSettings.Landscape = MyPrintDocument.DefaultPageSettings.Landscape
        Properties.PageSettings.MarginLeft = MyPrintDocument.DefaultPageSettings.Margins.Left
        Properties.PageSettings.MarginTop = MyPrintDocument.DefaultPageSettings.Margins.Top
        Properties.PageSettings.MarginRight = MyPrintDocument.DefaultPageSettings.Margins.Right
        Properties.PageSettings.MarginBottom = MyPrintDocument.DefaultPageSettings.Margins.Bottom

    End Sub

    Private Sub SetPageDimensions(ByVal landscape As Boolean, ByVal width As Integer, ByVal height As Integer)
        'this should never happen, since user may not choose to print
        If width < 200 Then width = 850
        If height < 200 Then height = 1100
        ' Bounds describe the page as laid out. For example, 850 by 1100 in landscape gives
        ' BoundsWidth 1100 and BoundsHeight 850.
        If landscape = True Then
            BoundsWidth = height
            BoundsHeight = width
        Else
            BoundsWidth = width
            BoundsHeight = height
        End If
    End Sub

    Private Sub OnPrinterChanged(ByVal sender As Object, ByVal e As PrinterChangeEventArgs)
        Cursor.Current = Cursors.WaitCursor
        Try
            MyPrintDocument.PrinterSettings = e.PrinterSettings
            ' After the new printer settings are assigned, the margins are set again from the
            ' stored properties. The sheet is then rebuilt, since the paper size may have changed.
            MyPrintDocument.DefaultPageSettings.Margins.Left = Properties.PageSettings.MarginLeft
            MyPrintDocument.DefaultPageSettings.Margins.Top = Properties.PageSettings.MarginTop
            MyPrintDocument.DefaultPageSettings.Margins.Right = Properties.PageSettings.MarginRight
            MyPrintDocument.DefaultPageSettings.Margins.Bottom = Properties.PageSettings.MarginBottom
            UpdatePageSettings()
            BuildView()
            DoUpdateGraphics()

        Finally
            ' The cursor is restored even if the rebuild throws.
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    Public Sub Print()
        'Description : Will show print dialog to user
        '                This is just to display printer settings
        '              in the actual formprintdialog
        If PrinterInstalled() = False Then
            ShowWarningMessage(My.Resources.MessagePrinterNotAvailable)
            Exit Sub
        End If
        If IsValidPrinter(MyPrintDocument.PrinterSettings.PrinterName) = False Then
            ShowWarningMessage(My.Resources.MessagePrinterCannotBeAccessed)
            Exit Sub
        End If
        Using formAnswerSheetPrintDialog As New FormPrintDialog
            formAnswerSheetPrintDialog.Text = "Print Test Answer Sheet"
            If Not MyPrintDocument.PrinterSettings.PrinterName = FormWorkspace.CurrentPrinterSettings.PrinterName Then
                'Update this
                MyPrintDocument.PrinterSettings.PrinterName = FormWorkspace.CurrentPrinterSettings.PrinterName
            End If
            ' The full page range is offered first. PrintPage later reads FromPage and ToPage back
            ' from these settings.
            MyPrintDocument.PrinterSettings.MinimumPage = 1
            MyPrintDocument.PrinterSettings.MaximumPage = Pages.Count
            MyPrintDocument.PrinterSettings.FromPage = 1
            MyPrintDocument.PrinterSettings.ToPage = Pages.Count

            ' StandardPrintController does not show the status dialog that PrintDocument shows by
            ' default.
            MyPrintDocument.PrintController = New StandardPrintController
            formAnswerSheetPrintDialog.PrepareDialog(MyPrintDocument, Pages.Count)
            AddHandler formAnswerSheetPrintDialog.OnPrinterChanged, AddressOf OnPrinterChanged
            Dim result As DialogResult = formAnswerSheetPrintDialog.ShowDialog()
            If result = DialogResult.OK Then
                formAnswerSheetPrintDialog.Refresh()
                MyPrintDocument.PrinterSettings = DeepClone(formAnswerSheetPrintDialog.MyPrinterSettings)

                m_evenOrOddPages = False
                ' Odd-only or even-only printing applies only when there is more than one page,
                ' and it makes PrintPage step by two.
                If Pages.Count > 1 Then
                    If formAnswerSheetPrintDialog.RadioButtonOddPages.Checked = True Or _
                       formAnswerSheetPrintDialog.RadioButtonEvenPages.Checked = True Then
                        'need to increment the print page count by two
                        m_evenOrOddPages = True
                    End If
                End If
                PrintDocument(formAnswerSheetPrintDialog.WorksheetCopies, formAnswerSheetPrintDialog.AnswerKeyCopies)

            End If
        End Using
    End Sub

    Sub PrintDocument(ByVal worksheets As Short, ByVal answerKeys As Short)
        ' A printer that accepts more than one copy gets one job per kind, with Copies set to the
        ' count. Otherwise each copy is sent as its own single-copy job. Worksheets are always
        ' sent before answer keys.
        If MyPrintDocument.PrinterSettings.MaximumCopies > 1 Then
            Try
                PrintWorksheets(worksheets)
                PrintAnswerKeys(answerKeys)
            Catch ex As System.Drawing.Printing.InvalidPrinterException

                ShowWarningMessage(My.Resources.MessagePrinterNotAvailable)
            End Try
        Else
            Try
                For count As Integer = 0 To worksheets - 1
                    PrintWorksheets(1)
                Next
                For count As Integer = 0 To answerKeys - 1
                    PrintAnswerKeys(1)
                Next
            Catch ex As System.Drawing.Printing.InvalidPrinterException

                ShowWarningMessage(My.Resources.MessagePrinterNotAvailable)
            End Try
        End If

    End Sub

    Private Sub PrintWorksheets(ByVal worksheets As Short)
        'Description : Will actually print the item based on setting in PrintDialog
        If worksheets > 0 Then
            ' The flag tells PrintPage to draw student sheets rather than the answer key.
            m_printKey = False
            MyPrintDocument.PrinterSettings.Copies = worksheets
            ' Converts the one-based FromPage into the zero-based index used with Pages in the
            ' PrintPage handler.
            m_printPageCount = MyPrintDocument.PrinterSettings.FromPage - 1
            Try
                MyPrintDocument.Print()
            Catch ex As System.ComponentModel.Win32Exception

                ShowErrorMessage(My.Resources.MessagePrintError)
            End Try
        End If
    End Sub

    Private Sub PrintAnswerKeys(ByVal answerKeys As Short)
        'Description : Will actually print the item based on setting in PrintDialog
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

    Private Sub MyPrintDocumentPrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs) Handles MyPrintDocument.PrintPage
        ' Mono's print graphics starts at the paper's corner and places text in points but shapes
        ' in hundredths of an inch: drawn in points scaled to hundredths of an inch, both land
        ' where the layout puts them. It hands each page the graphics of the page before, transform
        ' and all, so each page starts from none.
        e.Graphics.PageUnit = GraphicsUnit.Point
        e.Graphics.ResetTransform()
        e.Graphics.ScaleTransform(0.72F, 0.72F)
        Try
            Pages(m_printPageCount).Draw(e.Graphics, 1, m_printKey, 0, 0, True)
        Catch ex As System.ArgumentOutOfRangeException
            ' An index past the last page ends the job instead of throwing out of the print loop.
            ' The counter is reset to 0 for the same reason as below.
            e.HasMorePages = False
            m_printPageCount = 0
            Exit Sub
        End Try
        If m_evenOrOddPages Then
            'increment by 2
            m_printPageCount = m_printPageCount + 2
        Else
            'increment by 1
            m_printPageCount += 1
        End If
        ' The loop stops once the zero-based index reaches ToPage. For example, FromPage 2 and
        ' ToPage 5 with the two-page step prints indexes 1 and 3, which are pages 2 and 4. The
        ' counter is reset to 0 so the next job starts clean.
        If m_printPageCount < MyPrintDocument.PrinterSettings.ToPage Then
            e.HasMorePages = True
        Else
            e.HasMorePages = False
            m_printPageCount = 0
        End If
    End Sub

    'isDisposed is private. Do not use 'isdisposed', instead use: disposedValue
    Private disposedValue As Boolean = False     ' To detect redundant calls
    ''' <summary>
    ''' Everything disposed here is owned by this sheet, including whatever collection was last
    ''' assigned through DataItems. disposedValue makes a second call do nothing.
    ''' </summary>
    Protected Overridable Overloads Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
                If Not MyPrintDocument Is Nothing Then
                    MyPrintDocument.Dispose()
                End If
                If Not (_dataItems Is Nothing) Then
                    _dataItems.Dispose()
                End If
                If Not _innerPageDimensions Is Nothing Then
                    _innerPageDimensions.Dispose()
                End If
                If Not _items Is Nothing Then _items.Dispose()
                If Not _properties Is Nothing Then _properties.Dispose()
                If Not _pages Is Nothing Then _pages.Dispose()
            End If
        End If
        Me.disposedValue = True
    End Sub


#Region " IDisposable Support "
    ' Do not change or add Overridable to these methods.
    ' Put cleanup code in Dispose(ByVal disposing As Boolean).
    Public Overloads Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region
End Class

End Namespace
