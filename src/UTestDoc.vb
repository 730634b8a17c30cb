' Hosts one test as three linked views (design, document and answer sheet) and moves it to and
' from disk as XML. Save and SaveAs open a stream and hand it to SaveData. SaveData writes the
' filter, document and answer-sheet property blocks, then one element per test item. Open reads
' those blocks back in the same order and rebuilds the items by element name through
' ReadTestItems. OpenLegacy reads an attribute-based layout, and ReadLegacyDocumentProperties must
' run first because it fills the fonts and colors that ReadV2LegacyTestItems clones into each
' item. The views share IsChanged through their change events, and a tab switch rebuilds the
' document or answer sheet only when a redraw flag asks for it.
Imports System.IO
Imports System.Text
Imports System.Xml
Imports C1.C1Pdf
Imports ZallaLor.ValraVo.Utilities
Imports ZallaLor.ValraVo.Enumerations
Imports System.Xml.XPath
Imports ZallaLor.ValraVo.EventArguments
Namespace ZallaLor.ValraVo
''' <summary>
''' The constructor creates the views, but only FormSetup wires them to TestChanged and puts them on
''' the tab panels, so FormSetup has to be called before change tracking or view switching works.
''' </summary>
Public Class UTestDoc


#Region "Properties"
    ''' <summary>
    ''' Raised from SelectedTabChanged with the new selected tab index, after the tab control has
    ''' been made visible again.
    ''' </summary>
    Public Event ViewChanged As EventHandler(Of ViewChangedEventArgs)
    Public Property ID As Long
    ''' <summary>
    ''' Holds the caption of the last selected tab, set in TabControlViews_SelectedTabChanging, so
    ''' it takes values such as "Document View" or "Answer Sheet View".
    ''' </summary>
    Public Property CurrentView As String = "Design View"
    ''' <summary>
    ''' Empty means the test has not yet been saved to or opened from a file, which makes Save fall
    ''' through to SaveAs; it is set only after a successful SaveAs, Open or OpenLegacy.
    ''' </summary>
    Public Property TestFilePath As String = String.Empty

    ''' <summary>
    ''' Owns the TestItems list that SaveData writes, the open methods fill, and both other views
    ''' are rebuilt from.
    ''' </summary>
    Public Property MyDesignView As UDesignView

    Public Property MyDocumentView As UDocumentView

    ''' <summary>
    ''' Before each rebuild, its answer sheet receives question-item settings copied from the
    ''' document view.
    ''' </summary>
    Public Property MyAnswerSheetView As UAnswerSheetView
    Public Property Index As Integer
    Property Key As String = String.Empty
    ''' <summary>
    ''' Title is used in the save prompt and as the file name SaveAs proposes; after SaveAs it
    ''' becomes the file name with its extension.
    ''' </summary>
    Property Title As String = String.Empty

    ''' <summary>
    ''' Set by any view's change event through TestChanged and cleared only by a successful
    ''' SaveData, Open or OpenLegacy; IsOkToClose prompts only while it is True.
    ''' </summary>
    Public Property IsChanged As Boolean

#End Region


    ''' <summary>
    ''' The title seeds the SaveAs file name; a new document starts with an empty file path and an
    ''' empty item list.
    ''' </summary>
    Public Sub New(ByVal title As String)

        ' Initialize Windows Form Designer generated code.
        InitializeComponent()
        ' Shows the wait cursor while the form and its three views are built.
        Cursor.Current = Cursors.WaitCursor
        Cursor.Show()
        Me.Font = FontUtilities.GetSafeFont("Segoe UI", 9.0!, FontStyle.Regular)

        TabControlViews.TabFont = FontUtilities.GetSafeFont("Segoe UI", 9.75!, FontStyle.Regular)
        TabControlViews.SelectedTabFont = FontUtilities.GetSafeFont("Segoe UI", 9.75!, FontStyle.Bold)
        ' Stored before the views exist, so SaveAs and the save prompt already have a name for a
        ' test that was never saved.
        Me.Title = title

        'create empty test object once document is created
        MyDesignView = New UDesignView
        ' These views are not on any tab panel yet and raise no change handling until FormSetup
        ' runs.
        MyDocumentView = New UDocumentView()
        MyAnswerSheetView = New UAnswerSheetView()
    End Sub

    ''' <summary>
    ''' Meant to run once per document, because each call adds the change handlers again and
    ''' TestChanged would then run several times for one change.
    ''' </summary>
    Sub FormSetup()
        ' All three change events feed the same handler, so an edit in any view marks the whole
        ' test as changed.
        AddHandler MyDesignView.OnDesignChanged, AddressOf TestChanged
        AddHandler MyDocumentView.OnDocumentChanged, AddressOf TestChanged
        AddHandler MyAnswerSheetView.OnAnswerSheetChanged, AddressOf TestChanged
        ' Gives the document view a way to call back into this class, which forwards the
        ' fill-in-the-blank style update to the design view.
        MyDocumentView.DelegateUpdateFillBlankStyle = New DelegateUpdateFillBlankStyle(AddressOf UpdateFillBlankStyle)
        TabPanelDesignView.Controls.Add(MyDesignView)
        TabPanelDocumentView.Controls.Add(MyDocumentView)
        TabPanelAnswerSheetView.Controls.Add(MyAnswerSheetView)
        ' Totals the marks before the tab toggling below, since switching to the document or
        ' answer sheet tab copies MyDesignView.TotalMarks into their title groups.
        MyDesignView.SetTotalMarks()
        'toggle views to set graphic drawing objec
        'and calculate positions
        TabControlViews.SelectNextTab()
        ' Each SelectNextTab raises SelectedTabChanging, which builds the document or answer sheet
        ' view when its redraw flag is set; setting index 0 afterwards returns to the first tab.
        TabControlViews.SelectNextTab()
        TabControlViews.SelectedTabIndex = 0
        'Load spell check dictionary once into memory
        LoadSpellCheckDictionary()
    End Sub

    Private Sub TestDocument_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' Shared handler for the three views' change events; it only raises the flag and never clears
    ''' it.
    ''' </summary>
    Private Sub TestChanged(ByVal sender As System.Object, ByVal e As MyEventArgs)
        IsChanged = True
    End Sub


    ''' <summary>
    ''' Returns True only when the data was written; it returns False if SaveAs was cancelled or the
    ''' write failed, and in that case IsChanged keeps its value.
    ''' </summary>
    Public Function Save() As Boolean
        'if the filePath is empty, use the SaveAs menu
        If TestFilePath = String.Empty Then
            If SaveAs() Then
                Return (True)
            Else
                Return (False)
            End If
        Else
            ' fs stays Nothing when the open fails or SaveAs is used instead, so the Finally block
            ' closes only a stream this method actually opened.
            Dim fs As FileStream = Nothing
            Try
                'open the file stream
                fs = OpenFileStreamWrite(TestFilePath, String.Empty)

                'if no stream is returned, the file cannot be opened, 
                '   in this case use the SaveAs menu
                If fs Is Nothing Then
                    ' SaveAs opens its own stream for the path the user picks, so this fallback
                    ' does not reuse fs.
                    If SaveAs() Then
                        Return (True)
                    Else
                        Return (False)
                    End If
                End If

                'save the data
                If SaveData(fs) Then
                    Return (True)
                Else
                    Return (False)
                End If
            Finally
                'close the FileStream
                If fs IsNot Nothing Then
                    ' The XmlTextWriter in SaveData closes the stream it writes to, and calling
                    ' Close and Dispose again on an already closed FileStream does not throw.
                    fs.Close()
                    fs.Dispose()
                End If
            End Try
        End If
    End Function

    ''' <summary>
    ''' Returns False when the dialog is cancelled or the file cannot be opened or written; on
    ''' success the document takes the new path and title and is added to the recent documents.
    ''' </summary>
    Public Function SaveAs() As Boolean
        'create the SaveFileDialog object
        '   and set properties
        Dim sfd As New SaveFileDialog
        sfd.ValidateNames = True
        sfd.DefaultExt = ".tst"
        sfd.AddExtension = True
        sfd.OverwritePrompt = True
        ' Starts in the folder from AcquireTestsFolder and proposes the current title, so for an
        ' already saved test the dialog offers its existing file name.
        sfd.InitialDirectory = AcquireTestsFolder()
        sfd.FileName = Me.Title
        sfd.Filter = "Test Document (*.tst)|*.tst"
        'display the dialog
        Dim filePath As String
        ' Any result other than OK disposes the dialog and returns False without touching the file
        ' path, title or IsChanged.
        If sfd.ShowDialog() = DialogResult.OK Then
            filePath = sfd.FileName
            If filePath Is Nothing Then Return (False)
        Else
            sfd.Dispose()
            Return (False)
        End If
        filePath = sfd.FileName
        'update the default test folder if it differs 
        '   from the current setting
        If Path.GetDirectoryName(filePath) <> FormWorkspace.AppSettings.TestsFolder Then
            ' Saving into a different folder makes that folder the tests folder that later dialogs
            ' open in.
            FormWorkspace.AppSettings.TestsFolder = Path.GetDirectoryName(filePath)
        End If
        'dispose of the SaveFileDialog object
        sfd.Dispose()
        ' The folder setting above has already changed even if opening or writing the file below
        ' fails.
        Dim fs As FileStream = Nothing
        Try
            'open the file stream
            fs = OpenFileStreamWrite(filePath, "File cannot be saved.")
            'no file stream - file error
            If fs Is Nothing Then Return (False)
            'save data
            If SaveData(fs) Then
                'save the file 
                TestFilePath = filePath
                ' Title becomes the file name with its extension; for example, a path ending in
                ' Quiz.tst gives the title Quiz.tst.
                Me.Title = Path.GetFileName(filePath)
                'add file to the recent documents collection
                AddToRecentDocuments(filePath)
                Return (True)
            Else
                ' On a write failure TestFilePath and Title keep their earlier values, so a later
                ' Save still targets the old file or asks again.
                Return (False)
            End If
        Finally
            'close the FileStream
            If fs IsNot Nothing Then
                fs.Close()
                fs.Dispose()
            End If
        End Try
    End Function

    'saves the test data
    Public Function SaveData(ByVal fs As System.IO.Stream) As Boolean
        'update the current TestItem
        MyDesignView.UpdateCurrentUTestItem()

        'open XmlTextWriter object
        Dim xmlWriter As XmlTextWriter
        ' SaveData first pushes the item being edited back into the list so its latest edits are
        ' written, then writes the whole test as indented UTF-16 XML to the given stream. Only a
        ' failure to create the writer or an IOException while writing gives False; other
        ' exceptions propagate after the writer is closed.
        Try
            xmlWriter = New XmlTextWriter(fs, Encoding.Unicode)
        Catch ex As ArgumentNullException
            ShowWarningMessage("Data cannot be saved. Reason: " & ex.Message)
            Return (False)
        Catch ex As ArgumentException
            ShowWarningMessage("Data cannot be saved. Reason: " & ex.Message)
            Return (False)
        End Try

        Try
            'set the formatting style
            xmlWriter.Formatting = Formatting.Indented
            ' Four spaces per nesting level; this changes only the layout of the text, not the
            ' elements that Open selects.
            xmlWriter.Indentation = 4

            'Write the Xml declaration.
            xmlWriter.WriteStartDocument()

            'Write the comment.
            xmlWriter.WriteComment(My.Resources.TextCompanyWebsite)
            ' These XML comments sit before the root element, and the element-based XPath reads in
            ' Open pass over them.
            xmlWriter.WriteComment(My.Resources.TextCompanyEmail)
            xmlWriter.WriteComment(My.Resources.MessageXMLWarning)

            'Write the Test start element and namespace.
            xmlWriter.WriteStartElement("Test", "http://www.zallalor.com")

            'save version info
            xmlWriter = WriteApplicationInfo(xmlWriter)

            'save test properties
            xmlWriter = MyDesignView.FilterCategories.WriteProperties(xmlWriter)
            ' Together with the line above and the two below, writes the blocks in the order Open
            ' reads them: filter categories, filter levels, document, answer sheet. Each
            ' WriteProperties returns the writer, which is reassigned so the chain continues.
            xmlWriter = MyDesignView.FilterLevels.WriteProperties(xmlWriter)
            ' The True argument given to the document and answer sheet writers matches the True
            ' passed to their ReadProperties in Open.
            xmlWriter = MyDocumentView.Document.WriteProperties(xmlWriter, True)
            xmlWriter = MyAnswerSheetView.AnswerSheet.WriteProperties(xmlWriter, True)

            'save the test data

            'writ the TestData start element
            xmlWriter.WriteStartElement("TestData")

            ' Each item writes its own element inside TestData, and ReadTestItems picks the item
            ' class from that element's name.
            For Each item As TestItem In MyDesignView.TestItems
                item.WriteProperties(xmlWriter)
            Next

            'write the TestData end element
            xmlWriter.WriteEndElement()

            'write the test end element
            xmlWriter.WriteEndDocument()

            'write the XML to the stream
            xmlWriter.Flush()
        Catch ex As IOException
            ' Returning here skips the IsChanged reset below, so the document still counts as
            ' changed.
            ShowWarningMessage("Data cannot be saved. Reason: " & ex.Message)
            Return (False)
        Finally
            'close the XmlTextWriter
            If xmlWriter IsNot Nothing Then
                ' The two exceptions caught here are ignored so that a failure while closing does
                ' not replace the method's result.
                Try
                    xmlWriter.Close()
                Catch ex As System.IO.IOException
                    'closing crossProc exception because can't find file name
                Catch ex As System.InvalidOperationException
                    'closing crossProc exception because no file stream
                End Try
                xmlWriter = Nothing
            End If
        End Try
        'mark the test doc as not changed
        IsChanged = False
        ' Reached only when the writer was created and no IOException occurred while writing.
        Return (True)
    End Function

    'opens a test document
    Public Function Open(ByVal filePath As String) As Boolean
        'open file stream
        Dim fs As FileStream = Nothing
        ' Open reads a file written by SaveData: it replaces the property blocks, appends the
        ' items to MyDesignView.TestItems, then renumbers, repaints and records the path. It
        ' returns False when the file cannot be opened or is not well-formed XML, and the Finally
        ' block restores the default cursor on every path.
        Dim navigator As XPath.XPathNavigator = Nothing
        Dim xmlDoc As XmlDocument = Nothing
        Dim iteratorProperties As XPath.XPathNodeIterator = Nothing
        Cursor.Current = Cursors.WaitCursor
        Cursor.Show()
        Try

            ' A Nothing result means the file could not be opened, and Open ends with False.
            fs = OpenFileStreamReadOnly(filePath, False)
            If fs Is Nothing Then Return (False)

            'create a new Xml document
            xmlDoc = New XmlDocument
            ' With no resolver, Load does not fetch DTDs or other external resources that the file
            ' refers to.
            xmlDoc.XmlResolver = Nothing
            ' A span of spaces alone keeps its text.
            xmlDoc.PreserveWhitespace = True
            Try
                'load the document definition from the XML file
                xmlDoc.Load(fs)
            Catch ex As XmlException
                ShowWarningMessage(My.Resources.MessageFileCannotBeAccessed & " " & ex.Message)
                Return (False)
            End Try

            'create the XPathNavigator
            navigator = xmlDoc.CreateNavigator
            If navigator Is Nothing Then Return (False)

            'create an XPathNodeIterator and read layout properties
            iteratorProperties = navigator.SelectChildren("Test", "http://www.zallalor.com")
            ' MoveNext places the iterator on the Test root element, and the four ReadProperties
            ' calls below each receive this same iterator.
            iteratorProperties.MoveNext()

            'retrieve filter properties
            MyDesignView.FilterCategories.ReadProperties(iteratorProperties)
            MyDesignView.FilterLevels.ReadProperties(iteratorProperties)
            'get document properties
            MyDocumentView.Document.ReadProperties(iteratorProperties, True)
            MyAnswerSheetView.AnswerSheet.ReadProperties(iteratorProperties, True)

            'create an XPathNodeIterator and read data items
            Dim iteratorItems As XPath.XPathNodeIterator
            ' The True argument lets the starting node itself match; ReadTestItems reads only the
            ' first TestData element found.
            iteratorItems = navigator.SelectDescendants("TestData", "http://www.zallalor.com", True)

            ' Without a TestData element the item list is left as it was.
            If iteratorItems.Count > 0 Then ReadTestItems(iteratorItems)
            'because item numbering may have changed in New Version,
            ' reset stored numbers on opening
            If MyDesignView.TestItems.Count > 0 Then
                'set item QuestionNumber
                MyDesignView.ResetQuestionNumbers()
                ' Numbers stored in the file are replaced: ResetQuestionNumbers renumbers the
                ' items, and then the type counts, the shown item and the list are refreshed.
                MyDesignView.UpdateItemTypeCounts()
                MyDesignView.ShowItem(True)
                MyDesignView.RefreshList()
            End If
            ' Runs after the property blocks are read, so the page settings from the file are the
            ' ones applied.
            MyDocumentView.Document.SetPrinterAndPageSettings()
            MyAnswerSheetView.AnswerSheet.SetPrinterAndPageSettings()
            MyDesignView.ToggleRedrawSwitches()

            'mark the test doc as not changed
            IsChanged = False

            'save filepath
            TestFilePath = filePath
            'add to the recent documents collection
            AddToRecentDocuments(filePath)
            xmlDoc = Nothing
            navigator = Nothing
            iteratorProperties = Nothing
            iteratorItems = Nothing

            Return (True)
        Finally
            ' These assignments only drop references; the stream is the only resource closed here.
            If navigator IsNot Nothing Then navigator = Nothing
            If xmlDoc IsNot Nothing Then xmlDoc = Nothing
            If fs IsNot Nothing Then
                fs.Close()
                fs.Dispose()
            End If
            Cursor.Current = Cursors.Default
        End Try
    End Function

    ''' <summary>
    ''' Creates one TestItem per child element of the first TestData element, picking the class by
    ''' element name and letting the item read its own properties. Unknown names are skipped but
    ''' still advance the progress bar.
    ''' </summary>
    Private Sub ReadTestItems(ByVal iteratorItems As XPath.XPathNodeIterator)
        Dim iteratorProperties As XPath.XPathNodeIterator
        Dim itemType As String = String.Empty
        Dim item As TestItem = Nothing

        iteratorItems.MoveNext()
        'create a new XpathNodeIterator and clone the instance of 
        '   the iteratorItems to get the TestItems
        iteratorProperties = iteratorItems.Current.SelectChildren(XPathNodeType.Element)
        ' An empty TestData element leaves the progress bar hidden and the list unchanged.
        If iteratorProperties.Count = 0 Then Exit Sub
        'Enable the progress bar and status bar controls
        FormWorkspace.ProgressBarDocument.Visible = True
        ' The range allows three steps per item, while this loop performs one step for each; for
        ' example, 10 items give a maximum of 30 and the bar reaches 10 here.
        FormWorkspace.ProgressBarDocument.Maximum = iteratorProperties.Count * 3
        FormWorkspace.ProgressBarDocument.Step = 1
        FormWorkspace.BarStatus.Refresh()
        ' Refreshing the status bar and pausing lets the bar appear before the loop starts.
        PauseForEvents(100)
        'loop the TestItem XPathNodeIterator
        While iteratorProperties.MoveNext()
            'get the IteratorType
            itemType = iteratorProperties.Current.Name
            'create the corresponding TestItem object
            Select Case itemType
                ' Element names are matched exactly as written; for example, an element named
                ' FillBlanks creates an ItemFillBlank and NumberingRestart creates an
                ' ItemNumbering.
                Case "MultipleChoice"
                    item = New ItemMultipleChoice
                Case "TrueFalse"
                    item = New ItemTrueFalse
                Case "Instructions"
                    item = New ItemInstructions
                Case "TextBlock"
                    item = New ItemTextBlock
                Case "ShortAnswer"
                    item = New ItemShortAnswer
                Case "List"
                    item = New ItemList
                Case "ListWithPrompts"
                    item = New ItemListWithPrompts
                Case "Order"
                    item = New ItemOrder
                Case "Matching"
                    item = New ItemMatching
                Case "Picture"
                    item = New ItemPicture
                Case "Divider"
                    item = New ItemDivider
                Case "SectionTitle"
                    item = New ItemSectionTitle
                Case "LongAnswer"
                    item = New ItemLongAnswer
                Case "FillBlanks"
                    item = New ItemFillBlank
                Case "Diagram"
                    item = New ItemDiagram
                Case "PageBreak"
                    item = New ItemPageBreak
                Case "NumberingRestart"
                    item = New ItemNumbering
                ' Any other element name gives Nothing, so that element is dropped.
                Case Else
                    item = Nothing
            End Select

            'read the item properties
            If item IsNot Nothing Then
                ' Clone gives the item its own iterator at the current element, so whatever the
                ' item moves while reading does not shift this loop's position.
                item.ReadProperties(iteratorProperties.Clone)
                ' Items are appended in the order their elements appear in the file.
                MyDesignView.TestItems.Add(item)
            End If
            FormWorkspace.ProgressBarDocument.PerformStep()
        End While
    End Sub

    'LEGACY OPEN METHODS

    Public Function OpenLegacy(ByVal filePath As String) As Boolean
        'open file stream
        Dim fs As FileStream = Nothing
        ' OpenLegacy reads the document-wide properties first, then the items, applies the stored
        ' fonts and colors, and finishes like Open with renumbering, page settings, a cleared
        ' IsChanged and the recorded path. Unlike Open, it does not change the cursor or set
        ' PreserveWhitespace.
        Dim navigator As XPath.XPathNavigator = Nothing
        Dim xmlDoc As XmlDocument = Nothing
        Dim iteratorProperties As XPath.XPathNodeIterator = Nothing
        Try
            'acquire the file
            fs = OpenFileStreamReadOnly(filePath, False)
            If fs Is Nothing Then Return (False)
            'create a new Xml document
            xmlDoc = New XmlDocument
            xmlDoc.XmlResolver = Nothing
            Try
                'load the document definition from the XML file
                xmlDoc.Load(fs)
            Catch ex As XmlException
                ShowWarningMessage(My.Resources.MessageFileCannotBeAccessed & " " & ex.Message)
                Return (False)
            End Try

            'create the XPathNavigator
            navigator = xmlDoc.CreateNavigator
            If navigator Is Nothing Then Return (False)


            'read the properties of the test doc
            ReadLegacyDocumentProperties(navigator)

            'create an XPathNodeIterator and read data items
            Dim iteratorItems As XPath.XPathNodeIterator
            ' ReadLegacyDocumentProperties has already run at this point, which the item reader
            ' needs because it clones QuestionFont and the other fonts that method filled.
            iteratorItems = navigator.SelectDescendants("TestData", "http://www.zallalor.com", True)
            If iteratorItems.Count > 0 Then
                ReadV2LegacyTestItems(iteratorItems)
                ' Applied only when a TestData element exists, and only after every item has been
                ' added.
                MyDesignView.ApplyLegacyFontsAndColors()
            End If

            'because item numbering may have changed in New Version,
            ' reset stored numbers on opening
            If MyDesignView.TestItems.Count > 0 Then
                'set item QuestionNumber
                MyDesignView.ResetQuestionNumbers()
                MyDesignView.UpdateItemTypeCounts()
                MyDesignView.ShowItem(True)
                MyDesignView.RefreshList()

            End If

            ' The page sizes, margins and printer name read from the document and answer sheet
            ' blocks take effect here.
            MyDocumentView.Document.SetPrinterAndPageSettings()
            MyAnswerSheetView.AnswerSheet.SetPrinterAndPageSettings()
            MyDesignView.ToggleRedrawSwitches()

            'mark the test doc as not changed
            IsChanged = False

            'save filepath
            TestFilePath = filePath

            'add to the recent documents collection
            AddToRecentDocuments(filePath)

            xmlDoc = Nothing
            navigator = Nothing
            iteratorProperties = Nothing
            iteratorItems = Nothing
            Return (True)
        Finally
            If navigator IsNot Nothing Then navigator = Nothing
            If xmlDoc IsNot Nothing Then xmlDoc = Nothing
            If fs IsNot Nothing Then
                fs.Close()
                fs.Dispose()
            End If
        End Try
    End Function


    ''' <summary>
    ''' Creates items from the first TestData element, where each item element names its type in its
    ''' first attribute (for example "Multiple Choice", with a space) and holds its data in child
    ''' elements. Each item gets a clone of the font and color chosen for its type.
    ''' </summary>
    Private Sub ReadV2LegacyTestItems(ByVal iteratorProperties As XPath.XPathNodeIterator)
        Dim iteratorItems As XPath.XPathNodeIterator
        Dim iteratorItemType As XPath.XPathNodeIterator
        Dim itemType As String = String.Empty
        Dim item As TestItem = Nothing

        iteratorProperties.MoveNext()
        'create a new XpathNodeIterator and clone the instance of 
        '   the iteratorItems to get the TestItems
        iteratorItems = iteratorProperties.Current.SelectChildren(XPathNodeType.Element)
        ' With no item elements, nothing is added and no font is cloned.
        If iteratorItems.Count = 0 Then Exit Sub

        'loop the TestItem XPathNodeIterator
        Dim legacyFont As Font = CType(MyDesignView.LegacyDocumentFontsAndColors.QuestionFont.Clone, Font)
        ' Starts from the question font and color; the Divider case assigns neither, so a divider
        ' receives whatever the previous item, or this start value, left in place.
        Dim legacyColor As Color = MyDesignView.LegacyDocumentFontsAndColors.QuestionColor
        While iteratorItems.MoveNext()
            'get the IteratorType
            iteratorItemType = iteratorItems.Current.SelectChildren(XPathNodeType.Element)
            iteratorItems.Current.MoveToFirstAttribute()
            itemType = iteratorItems.Current.Value
            'create the corresponding TestItem object
            Select Case itemType
                Case "Multiple Choice"
                    item = New ItemMultipleChoice
                    legacyFont = CType(MyDesignView.LegacyDocumentFontsAndColors.QuestionFont.Clone, Font)
                    legacyColor = MyDesignView.LegacyDocumentFontsAndColors.QuestionColor
                Case "True False"
                    item = New ItemTrueFalse
                    legacyFont = CType(MyDesignView.LegacyDocumentFontsAndColors.QuestionFont.Clone, Font)
                    legacyColor = MyDesignView.LegacyDocumentFontsAndColors.QuestionColor
                Case "Instructions"
                    item = New ItemInstructions
                    ' Instructions fall back to the question font and color when the file gave no
                    ' instructions font; Picture does the same with the caption font.
                    If MyDesignView.LegacyDocumentFontsAndColors.InstructionsFont Is Nothing Then
                        legacyFont = CType(MyDesignView.LegacyDocumentFontsAndColors.QuestionFont.Clone, Font)
                        legacyColor = MyDesignView.LegacyDocumentFontsAndColors.QuestionColor
                    Else
                        legacyFont = CType(MyDesignView.LegacyDocumentFontsAndColors.InstructionsFont.Clone, Font)
                        legacyColor = MyDesignView.LegacyDocumentFontsAndColors.InstructionsColor
                    End If

                Case "Short Answer"
                    item = New ItemShortAnswer
                    legacyFont = CType(MyDesignView.LegacyDocumentFontsAndColors.QuestionFont.Clone, Font)
                    legacyColor = MyDesignView.LegacyDocumentFontsAndColors.QuestionColor
                Case "List"
                    item = New ItemList
                    legacyFont = CType(MyDesignView.LegacyDocumentFontsAndColors.QuestionFont.Clone, Font)
                    legacyColor = MyDesignView.LegacyDocumentFontsAndColors.QuestionColor
                Case "Order"
                    item = New ItemOrder
                    legacyFont = CType(MyDesignView.LegacyDocumentFontsAndColors.QuestionFont.Clone, Font)
                    legacyColor = MyDesignView.LegacyDocumentFontsAndColors.QuestionColor
                Case "Matching"
                    item = New ItemMatching
                    legacyFont = CType(MyDesignView.LegacyDocumentFontsAndColors.QuestionFont.Clone, Font)
                    legacyColor = MyDesignView.LegacyDocumentFontsAndColors.QuestionColor
                Case "Picture"
                    item = New ItemPicture
                    If MyDesignView.LegacyDocumentFontsAndColors.CaptionFont Is Nothing Then
                        legacyFont = CType(MyDesignView.LegacyDocumentFontsAndColors.QuestionFont.Clone, Font)
                        legacyColor = MyDesignView.LegacyDocumentFontsAndColors.QuestionColor
                    Else
                        legacyFont = CType(MyDesignView.LegacyDocumentFontsAndColors.CaptionFont.Clone, Font)
                        legacyColor = MyDesignView.LegacyDocumentFontsAndColors.CaptionColor
                    End If
                Case "Divider"
                    item = New ItemDivider
                ' Section titles take the section title font and color read from the document
                ' properties.
                Case "Section Title"
                    item = New ItemSectionTitle
                    legacyFont = CType(MyDesignView.LegacyDocumentFontsAndColors.SectionTitleFont.Clone, Font)
                    legacyColor = MyDesignView.LegacyDocumentFontsAndColors.SectionTitleColor
                Case "Long Answer"
                    item = New ItemLongAnswer
                    legacyFont = CType(MyDesignView.LegacyDocumentFontsAndColors.QuestionFont.Clone, Font)
                    legacyColor = MyDesignView.LegacyDocumentFontsAndColors.QuestionColor
                Case "Fill-in-the-Blanks"
                    item = New ItemFillBlank
                    legacyFont = CType(MyDesignView.LegacyDocumentFontsAndColors.QuestionFont.Clone, Font)
                    legacyColor = MyDesignView.LegacyDocumentFontsAndColors.QuestionColor
                ' Any other type value drops that element.
                Case Else
                    item = Nothing
            End Select
            'read the item properties
            If item IsNot Nothing Then
                ' Each item receives its own cloned Font instance, so no two items share one Font
                ' object.
                item.OpenLegacyV2(iteratorItemType.Clone, legacyFont, legacyColor)
                MyDesignView.TestItems.Add(item)
            End If
            ' Returns the navigator from the attribute to the item element so the next MoveNext
            ' continues with the following sibling.
            iteratorItems.Current.MoveToParent()
        End While
    End Sub


    ''' <summary>
    ''' Reads eight named property blocks in a fixed order and applies each name it knows. Page and
    ''' layout settings go straight to the document or answer sheet properties, while item fonts and
    ''' colors go to the design view's legacy holders for the item reader and
    ''' ApplyLegacyFontsAndColors. Names not listed are ignored, and when a name or one of its
    ''' aliases appears twice, the later value wins.
    ''' </summary>
    Private Sub ReadLegacyDocumentProperties(ByVal navigator As XPath.XPathNavigator)
        Dim fontValue As String = String.Empty
        Dim colorValue As String = String.Empty
        Dim pagination As String = String.Empty

        Dim documentProperties As LegacyPropertyCollection
        Dim pageHeaderProperties As LegacyPropertyCollection
        Dim answerSheetProperties As LegacyPropertyCollection
        Dim answerSheetHeaderProperties As LegacyPropertyCollection
        Dim answerSheetFooterProperties As LegacyPropertyCollection
        Dim headerProperties As LegacyPropertyCollection
        Dim footerProperties As LegacyPropertyCollection
        Dim marksProperties As LegacyPropertyCollection
        Dim item As LegacyPropertyItem
        ' Holds the TotalMarksField value, such as "Field 2"; it is applied after the header loop
        ' so the marks token overrides any text read for that field.
        Dim totalMarksfield As String = String.Empty

        'read document level properties
        documentProperties = GetLegacyPropertyValues(navigator, "DocumentProperties")
        For Each item In documentProperties
            Select Case item.PropertyName
                Case "Font"
                    fontValue = GetShortFontValue(item.PropertyValue)
                    MyDesignView.LegacyDocumentFontsAndColors.QuestionFont = FontUtilities.GetFontFromString(fontValue)
                ' TextFont and QuestionFont are alternative names for the same target as Font, so
                ' whichever comes last in the block wins.
                Case "TextFont"
                    fontValue = GetShortFontValue(item.PropertyValue)
                    MyDesignView.LegacyDocumentFontsAndColors.QuestionFont = FontUtilities.GetFontFromString(fontValue)
                Case "TextColor"
                    colorValue = GetShortColorValue(item.PropertyValue)
                    MyDesignView.LegacyDocumentFontsAndColors.QuestionColor = GetColorFromValue(colorValue)
                ' The printer name goes to the application-wide saved settings, and the answer
                ' sheet block writes the same setting later, so its value wins when both are
                ' present.
                Case "PrinterName"
                    FormWorkspace.AppSettings.SavedPrinterSettings.PrinterName = item.PropertyValue
                Case "PaperName"
                    MyDocumentView.Document.Properties.PageSettings.PaperName = item.PropertyValue
                ' PaperSizeRawKind, BoundsWidth and BoundsHeight are matched, but nothing is
                ' applied for them.
                Case "PaperSizeRawKind"
                Case "PaperSource"
                    MyDocumentView.Document.Properties.PageSettings.PaperSource = item.PropertyValue
                Case "PaperWidth"
                    ' CInt rounds a fractional number to the nearest integer, with halves going to
                    ' the even number, and throws on text that is not numeric.
                    MyDocumentView.Document.Properties.PageSettings.PaperWidth = CInt(item.PropertyValue)
                Case "PaperHeight"
                    MyDocumentView.Document.Properties.PageSettings.PaperHeight = CInt(item.PropertyValue)
                Case "Landscape"
                    MyDocumentView.Document.Properties.PageSettings.Landscape = CBool(item.PropertyValue)
                Case "BoundsWidth"
                Case "BoundsHeight"
                Case "MarginsLeft"
                    MyDocumentView.Document.Properties.PageSettings.MarginLeft = CInt(item.PropertyValue)
                Case "MarginsRight"
                    MyDocumentView.Document.Properties.PageSettings.MarginRight = CInt(item.PropertyValue)
                Case "MarginsTop"
                    MyDocumentView.Document.Properties.PageSettings.MarginTop = CInt(item.PropertyValue)
                Case "MarginsBottom"
                    MyDocumentView.Document.Properties.PageSettings.MarginBottom = CInt(item.PropertyValue)
                Case "QuestionFont"
                    fontValue = GetShortFontValue(item.PropertyValue)
                    MyDesignView.LegacyDocumentFontsAndColors.QuestionFont = FontUtilities.GetFontFromString(fontValue)
                Case "QuestionColor"
                    colorValue = GetShortColorValue(item.PropertyValue)
                    MyDesignView.LegacyDocumentFontsAndColors.QuestionColor = GetColorFromValue(colorValue)
                Case "QuestionPadding"
                    MyDocumentView.Document.Properties.QuestionItems.QuestionPadding = CInt(item.PropertyValue)
                Case "KeyColor"
                    colorValue = GetShortColorValue(item.PropertyValue)
                    MyDocumentView.Document.Properties.DocumentLayout.KeyTextColor = GetColorFromValue(colorValue)
                Case "Columns"
                    ' Only "2" gives two columns; any other value gives one.
                    MyDocumentView.Document.Properties.DocumentLayout.Columns = GetDocumentColumnEnumerationFromString(item.PropertyValue)
                Case "ColumnLineColor"
                    colorValue = GetShortColorValue(item.PropertyValue)
                    MyDocumentView.Document.Properties.DocumentLayout.ColumnLineColor = GetColorFromValue(colorValue)
                Case "ItemSpacing"
                    MyDocumentView.Document.Properties.DocumentLayout.ItemSpacing = CInt(item.PropertyValue)
                Case "ElementSpacing"
                    MyDocumentView.Document.Properties.QuestionItems.ElementSpacing = CInt(item.PropertyValue)
                Case "ElementNumbering"
                    ' The primary style is applied to every list-like question type, including the
                    ' Matching secondary style, so an ElementNumberingSecondary entry that appears
                    ' earlier in the block is overwritten by it.
                    ApplyElementNumberingStyleFromString(item.PropertyValue)
                Case "ElementNumberingSecondary"
                    ApplySecondaryElementNumberingStyleFromString(item.PropertyValue)
                Case "SectionTitleFont"
                    fontValue = GetShortFontValue(item.PropertyValue)
                    MyDesignView.LegacyDocumentFontsAndColors.SectionTitleFont = FontUtilities.GetFontFromString(fontValue)
                Case "SectionTitleColor"
                    colorValue = GetShortColorValue(item.PropertyValue)
                    MyDesignView.LegacyDocumentFontsAndColors.SectionTitleColor = GetColorFromValue(colorValue)
                Case "DividerWidth"
                    MyDocumentView.Document.Properties.DesignItems.Divider.LineWidth = CInt(item.PropertyValue)
                Case "DividerColor"
                    colorValue = GetShortColorValue(item.PropertyValue)
                    MyDocumentView.Document.Properties.DesignItems.Divider.Color = GetColorFromValue(colorValue)
                Case "InstructionsFont"
                    fontValue = GetShortFontValue(item.PropertyValue)
                    MyDesignView.LegacyDocumentFontsAndColors.InstructionsFont = FontUtilities.GetFontFromString(fontValue)
                Case "InstructionsColor"
                    colorValue = GetShortColorValue(item.PropertyValue)
                    MyDesignView.LegacyDocumentFontsAndColors.InstructionsColor = GetColorFromValue(colorValue)
                Case "CaptionFont"
                    fontValue = GetShortFontValue(item.PropertyValue)
                    MyDesignView.LegacyDocumentFontsAndColors.CaptionFont = FontUtilities.GetFontFromString(fontValue)
                Case "CaptionColor"
                    colorValue = GetShortColorValue(item.PropertyValue)
                    MyDesignView.LegacyDocumentFontsAndColors.CaptionColor = GetColorFromValue(colorValue)
                Case "ShowAnswerCircles"
                    ' The answer circle switch is stored as Yes or No text, so it goes through
                    ' GetBooleanFromYesNo.
                    MyDocumentView.Document.Properties.QuestionItems.MultipleChoice.AnswerCirclesVisible = GetBooleanFromYesNo(item.PropertyValue)
                Case "AnswerCircleSpacing"
                    MyDocumentView.Document.Properties.QuestionItems.MultipleChoice.AnswerCirclesSpacing = CInt(item.PropertyValue)
                Case "MultipleChoiceLayout"
                    ' The layout text is passed unparsed to the multiple-choice and true/false
                    ' settings, which convert it themselves.
                    MyDocumentView.Document.Properties.QuestionItems.MultipleChoice.LegacyValueToColumns(item.PropertyValue)
                Case "TrueFalseLayout"
                    MyDocumentView.Document.Properties.QuestionItems.TrueFalse.LegacyValueToColumns(item.PropertyValue)
            End Select
        Next

        'get marks properties
        marksProperties = GetLegacyPropertyValues(navigator, "MarksProperties")
        ' The marks font and color are kept with the other legacy fonts, while visibility and
        ' alignment go straight to the document layout.
        For Each item In marksProperties
            Select Case item.PropertyName
                Case "MarksVisible"
                    MyDocumentView.Document.Properties.DocumentLayout.Marks.Visible = GetBooleanFromYesNo(item.PropertyValue)
                Case "MarksFont"
                    fontValue = GetShortFontValue(item.PropertyValue)
                    MyDesignView.LegacyDocumentFontsAndColors.MarksFont = FontUtilities.GetFontFromString(fontValue)
                Case "MarksColor"
                    colorValue = GetShortColorValue(item.PropertyValue)
                    MyDesignView.LegacyDocumentFontsAndColors.MarksColor = GetColorFromValue(colorValue)
                Case "MarksAlignment"
                    MyDocumentView.Document.Properties.DocumentLayout.Marks.Alignment = GetAlignmentEnumerationFromString(item.PropertyValue)
            End Select
        Next

        'get document header properties
        headerProperties = GetLegacyPropertyValues(navigator, "DocumentHeaderProperties")
        ' The document header fills the title group: title text, four fields, field font and
        ' color, and line settings.
        For Each item In headerProperties
            Select Case item.PropertyName
                Case "Visible"
                    MyDocumentView.Document.Properties.TitleGroupProperties.Visible = GetBooleanFromYesNo(item.PropertyValue)
                Case "PageNumbering"
                    pagination = item.PropertyValue
                Case "Field1"
                    MyDocumentView.Document.Properties.TitleGroupProperties.Fields.Field1 = item.PropertyValue
                Case "Field2"
                    MyDocumentView.Document.Properties.TitleGroupProperties.Fields.Field2 = item.PropertyValue
                Case "Field3"
                    MyDocumentView.Document.Properties.TitleGroupProperties.Fields.Field3 = item.PropertyValue
                Case "Field4"
                    MyDocumentView.Document.Properties.TitleGroupProperties.Fields.Field4 = item.PropertyValue
                Case "FieldFont"
                    fontValue = GetShortFontValue(item.PropertyValue)
                    MyDocumentView.Document.Properties.TitleGroupProperties.Fields.FieldsFont = FontUtilities.GetFontFromString(fontValue)
                Case "Font"
                    fontValue = GetShortFontValue(item.PropertyValue)
                    MyDocumentView.Document.Properties.TitleGroupProperties.Fields.FieldsFont = FontUtilities.GetFontFromString(fontValue)
                Case "FieldColor"
                    colorValue = GetShortColorValue(item.PropertyValue)
                    MyDocumentView.Document.Properties.TitleGroupProperties.Fields.FieldsColor = GetColorFromValue(colorValue)
                Case "TextColor"
                    colorValue = GetShortColorValue(item.PropertyValue)
                    MyDocumentView.Document.Properties.TitleGroupProperties.Fields.FieldsColor = GetColorFromValue(colorValue)
                Case "Title"
                    MyDocumentView.Document.Properties.TitleGroupProperties.Title.TitleText = item.PropertyValue
                Case "TitleFont"
                    fontValue = GetShortFontValue(item.PropertyValue)
                    MyDocumentView.Document.Properties.TitleGroupProperties.Title.TitleFont = FontUtilities.GetFontFromString(fontValue)
                Case "TitleColor"
                    colorValue = GetShortColorValue(item.PropertyValue)
                    MyDocumentView.Document.Properties.TitleGroupProperties.Title.TitleColor = GetColorFromValue(colorValue)
                ' TotalMarks and TotalMarksText are matched, but nothing is applied for them.
                Case "TotalMarks"
                Case "TotalMarksText"
                Case "TotalMarksField"
                    totalMarksfield = item.PropertyValue
                Case "LineVisible"
                    MyDocumentView.Document.Properties.TitleGroupProperties.Lines.LineVisible = GetBooleanFromYesNo(item.PropertyValue)
                Case "LinesVisible"
                    MyDocumentView.Document.Properties.TitleGroupProperties.Lines.LineVisible = GetBooleanFromYesNo(item.PropertyValue)
                Case "LineColor"
                    colorValue = GetShortColorValue(item.PropertyValue)
                    MyDocumentView.Document.Properties.TitleGroupProperties.Lines.LineColor = GetColorFromValue(colorValue)
                Case "LineWidth"
                    MyDocumentView.Document.Properties.TitleGroupProperties.Lines.LineWidth = CInt(item.PropertyValue)
            End Select
        Next
        ' The field named by TotalMarksField, written with a space as in "Field 3", receives the
        ' "<m>" token in place of its text; any other value changes nothing.
        Select Case totalMarksfield
            Case "Field 1"
                MyDocumentView.Document.Properties.TitleGroupProperties.Fields.Field1 = "<m>"
            Case "Field 2"
                MyDocumentView.Document.Properties.TitleGroupProperties.Fields.Field2 = "<m>"
            Case "Field 3"
                MyDocumentView.Document.Properties.TitleGroupProperties.Fields.Field3 = "<m>"
            Case "Field 4"
                MyDocumentView.Document.Properties.TitleGroupProperties.Fields.Field4 = "<m>"
        End Select
        'clear the document and answer sheet title group images
        MyDocumentView.Document.Properties.TitleGroupProperties.Picture.Image = Nothing
        ' Both title group images are cleared whatever the file holds.
        MyAnswerSheetView.AnswerSheet.Properties.TitleGroupProperties.Picture.Image = Nothing

        'get page header properties
        pageHeaderProperties = GetLegacyPropertyValues(navigator, "PageHeaderProperties")
        ' The header and footer blocks share one pattern: visibility, three fields, field font and
        ' color, line settings, and a PageNumbering value naming the field that receives the "<p>"
        ' token after the loop.
        For Each item In pageHeaderProperties
            Select Case item.PropertyName
                Case "Visible"
                    MyDocumentView.Document.Properties.HeaderProperties.Visible = GetBooleanFromYesNo(item.PropertyValue)
                Case "PageNumbering"
                    pagination = item.PropertyValue
                Case "Field1"
                    MyDocumentView.Document.Properties.HeaderProperties.Fields.Field1 = item.PropertyValue
                Case "Field2"
                    MyDocumentView.Document.Properties.HeaderProperties.Fields.Field2 = item.PropertyValue
                Case "Field3"
                    MyDocumentView.Document.Properties.HeaderProperties.Fields.Field3 = item.PropertyValue
                Case "FieldFont"
                    fontValue = GetShortFontValue(item.PropertyValue)
                    MyDocumentView.Document.Properties.HeaderProperties.Fields.FieldFont = FontUtilities.GetFontFromString(fontValue)
                Case "Font"
                    fontValue = GetShortFontValue(item.PropertyValue)
                    MyDocumentView.Document.Properties.HeaderProperties.Fields.FieldFont = FontUtilities.GetFontFromString(fontValue)
                Case "FieldColor"
                    colorValue = GetShortColorValue(item.PropertyValue)
                    MyDocumentView.Document.Properties.HeaderProperties.Fields.FieldColor = GetColorFromValue(colorValue)
                Case "TextColor"
                    colorValue = GetShortColorValue(item.PropertyValue)
                    MyDocumentView.Document.Properties.HeaderProperties.Fields.FieldColor = GetColorFromValue(colorValue)
                Case "LineVisible"
                    MyDocumentView.Document.Properties.HeaderProperties.Line.Visible = GetBooleanFromYesNo(item.PropertyValue)
                Case "LineColor"
                    colorValue = GetShortColorValue(item.PropertyValue)
                    MyDocumentView.Document.Properties.HeaderProperties.Line.LineColor = GetColorFromValue(colorValue)
                Case "LineWidth"
                    MyDocumentView.Document.Properties.HeaderProperties.Line.LineWidth = CInt(item.PropertyValue)
            End Select
        Next
        ' Unlike the marks field, the page number field is named without a space; for example,
        ' "Field2" puts "<p>" into Field2 and overrides any text read for it.
        Select Case pagination
            Case "Field1"
                MyDocumentView.Document.Properties.HeaderProperties.Fields.Field1 = "<p>"
            Case "Field2"
                MyDocumentView.Document.Properties.HeaderProperties.Fields.Field2 = "<p>"
            Case "Field3"
                MyDocumentView.Document.Properties.HeaderProperties.Fields.Field3 = "<p>"
        End Select
        ' Cleared so that a PageNumbering value from this block cannot reach the next block's
        ' Select.
        pagination = String.Empty

        'get footer properties
        footerProperties = GetLegacyPropertyValues(navigator, "FooterProperties")
        For Each item In footerProperties
            Select Case item.PropertyName
                Case "Visible"
                    MyDocumentView.Document.Properties.FooterProperties.Visible = GetBooleanFromYesNo(item.PropertyValue)
                Case "PageNumbering"
                    pagination = item.PropertyValue
                Case "Field1"
                    MyDocumentView.Document.Properties.FooterProperties.Fields.Field1 = item.PropertyValue
                Case "Field2"
                    MyDocumentView.Document.Properties.FooterProperties.Fields.Field2 = item.PropertyValue
                Case "Field3"
                    MyDocumentView.Document.Properties.FooterProperties.Fields.Field3 = item.PropertyValue
                Case "FieldFont"
                    fontValue = GetShortFontValue(item.PropertyValue)
                    MyDocumentView.Document.Properties.FooterProperties.Fields.FieldFont = FontUtilities.GetFontFromString(fontValue)
                Case "Font"
                    fontValue = GetShortFontValue(item.PropertyValue)
                    MyDocumentView.Document.Properties.FooterProperties.Fields.FieldFont = FontUtilities.GetFontFromString(fontValue)
                Case "FieldColor"
                    colorValue = GetShortColorValue(item.PropertyValue)
                    MyDocumentView.Document.Properties.FooterProperties.Fields.FieldColor = GetColorFromValue(colorValue)
                Case "TextColor"
                    colorValue = GetShortColorValue(item.PropertyValue)
                    MyDocumentView.Document.Properties.FooterProperties.Fields.FieldColor = GetColorFromValue(colorValue)
                Case "LineVisible"
                    MyDocumentView.Document.Properties.FooterProperties.Line.Visible = GetBooleanFromYesNo(item.PropertyValue)
                Case "LineColor"
                    colorValue = GetShortColorValue(item.PropertyValue)
                    MyDocumentView.Document.Properties.FooterProperties.Line.LineColor = GetColorFromValue(colorValue)
                Case "LineWidth"
                    MyDocumentView.Document.Properties.FooterProperties.Line.LineWidth = CInt(item.PropertyValue)
            End Select
        Next
        Select Case pagination
            Case "Field1"
                MyDocumentView.Document.Properties.FooterProperties.Fields.Field1 = "<p>"
            Case "Field2"
                MyDocumentView.Document.Properties.FooterProperties.Fields.Field2 = "<p>"
            Case "Field3"
                MyDocumentView.Document.Properties.FooterProperties.Fields.Field3 = "<p>"
        End Select
        pagination = String.Empty

        'answer sheet properties
        answerSheetProperties = GetLegacyPropertyValues(navigator, "AnswerSheetProperties")
        ' Mirrors the document block with the answer sheet's own page settings, layout and
        ' numbering; its text and section title fonts go to the answer sheet legacy holder.
        For Each item In answerSheetProperties
            Select Case item.PropertyName
                Case "Font"
                    fontValue = GetShortFontValue(item.PropertyValue)
                    MyDesignView.LegacyAnswerSheetFontsAndColors.TextFont = FontUtilities.GetFontFromString(fontValue)
                Case "TextFont"
                    fontValue = GetShortFontValue(item.PropertyValue)
                    MyDesignView.LegacyAnswerSheetFontsAndColors.TextFont = FontUtilities.GetFontFromString(fontValue)
                Case "TextColor"
                    colorValue = GetShortColorValue(item.PropertyValue)
                    MyDesignView.LegacyAnswerSheetFontsAndColors.TextColor = GetColorFromValue(colorValue)
                Case "PrinterName"
                    FormWorkspace.AppSettings.SavedPrinterSettings.PrinterName = item.PropertyValue
                Case "PaperName"
                    MyAnswerSheetView.AnswerSheet.Properties.PageSettings.PaperName = item.PropertyValue
                Case "PaperSizeRawKind"
                Case "PaperSource"
                    MyAnswerSheetView.AnswerSheet.Properties.PageSettings.PaperSource = item.PropertyValue
                Case "PaperWidth"
                    MyAnswerSheetView.AnswerSheet.Properties.PageSettings.PaperWidth = CInt(item.PropertyValue)
                Case "PaperHeight"
                    MyAnswerSheetView.AnswerSheet.Properties.PageSettings.PaperHeight = CInt(item.PropertyValue)
                Case "Landscape"
                    MyAnswerSheetView.AnswerSheet.Properties.PageSettings.Landscape = CBool(item.PropertyValue)
                Case "BoundsWidth"
                Case "BoundsHeight"
                Case "MarginsLeft"
                    MyAnswerSheetView.AnswerSheet.Properties.PageSettings.MarginLeft = CInt(item.PropertyValue)
                Case "MarginsRight"
                    MyAnswerSheetView.AnswerSheet.Properties.PageSettings.MarginRight = CInt(item.PropertyValue)
                Case "MarginsTop"
                    MyAnswerSheetView.AnswerSheet.Properties.PageSettings.MarginTop = CInt(item.PropertyValue)
                Case "MarginsBottom"
                    MyAnswerSheetView.AnswerSheet.Properties.PageSettings.MarginBottom = CInt(item.PropertyValue)
                Case "KeyColor"
                    colorValue = GetShortColorValue(item.PropertyValue)
                    MyAnswerSheetView.AnswerSheet.Properties.AnswerSheetLayout.KeyTextColor = GetColorFromValue(colorValue)
                Case "Columns"
                    ' Unlike the document columns, the answer sheet accepts one to four columns.
                    MyAnswerSheetView.AnswerSheet.Properties.AnswerSheetLayout.Columns = GetFourColumnEnumerationFromString(item.PropertyValue)
                Case "ColumnLineColor"
                    colorValue = GetShortColorValue(item.PropertyValue)
                    MyAnswerSheetView.AnswerSheet.Properties.AnswerSheetLayout.ColumnLineColor = GetColorFromValue(colorValue)
                Case "ItemSpacing"
                    MyAnswerSheetView.AnswerSheet.Properties.AnswerSheetLayout.ItemSpacing = CInt(item.PropertyValue)
                Case "ElementSpacing"
                    MyAnswerSheetView.AnswerSheet.Properties.QuestionItems.ElementSpacing = CInt(item.PropertyValue)
                Case "ElementNumbering"
                    ' The answer sheet variant sets ElementNumberingStyle on its question types,
                    ' again including the Matching secondary style.
                    ApplyAnswerSheetElementNumberingStyleFromString(item.PropertyValue)
                Case "ElementNumberingSecondary"
                    ApplyAnswerSheetSecondaryElementNumberingStyleFromString(item.PropertyValue)
                Case "SectionTitleFont"
                    fontValue = GetShortFontValue(item.PropertyValue)
                    MyDesignView.LegacyAnswerSheetFontsAndColors.SectionTitleFont = FontUtilities.GetFontFromString(fontValue)
                Case "SectionTitleColor"
                    colorValue = GetShortColorValue(item.PropertyValue)
                    MyDesignView.LegacyAnswerSheetFontsAndColors.SectionTitleColor = GetColorFromValue(colorValue)
                Case "DividerWidth"
                    MyAnswerSheetView.AnswerSheet.Properties.DesignItems.Divider.LineWidth = CInt(item.PropertyValue)
                Case "DividerColor"
                    colorValue = GetShortColorValue(item.PropertyValue)
                    MyAnswerSheetView.AnswerSheet.Properties.DesignItems.Divider.Color = GetColorFromValue(colorValue)
            End Select
        Next

        'get answer sheet header properties
        answerSheetHeaderProperties = GetLegacyPropertyValues(navigator, "AnswerSheetHeaderProperties")
        ' The answer sheet header and footer have no line settings, only visibility, fields, font,
        ' color and PageNumbering.
        For Each item In answerSheetHeaderProperties
            Select Case item.PropertyName
                Case "Visible"
                    MyAnswerSheetView.AnswerSheet.Properties.HeaderProperties.Visible = GetBooleanFromYesNo(item.PropertyValue)
                Case "PageNumbering"
                    pagination = item.PropertyValue
                Case "Field1"
                    MyAnswerSheetView.AnswerSheet.Properties.HeaderProperties.Fields.Field1 = item.PropertyValue
                Case "Field2"
                    MyAnswerSheetView.AnswerSheet.Properties.HeaderProperties.Fields.Field2 = item.PropertyValue
                Case "Field3"
                    MyAnswerSheetView.AnswerSheet.Properties.HeaderProperties.Fields.Field3 = item.PropertyValue
                Case "FieldFont"
                    fontValue = GetShortFontValue(item.PropertyValue)
                    MyAnswerSheetView.AnswerSheet.Properties.HeaderProperties.Fields.FieldFont = FontUtilities.GetFontFromString(fontValue)
                Case "Font"
                    fontValue = GetShortFontValue(item.PropertyValue)
                    MyAnswerSheetView.AnswerSheet.Properties.HeaderProperties.Fields.FieldFont = FontUtilities.GetFontFromString(fontValue)
                Case "FieldColor"
                    colorValue = GetShortColorValue(item.PropertyValue)
                    MyAnswerSheetView.AnswerSheet.Properties.HeaderProperties.Fields.FieldColor = GetColorFromValue(colorValue)
                Case "TextColor"
                    colorValue = GetShortColorValue(item.PropertyValue)
                    MyAnswerSheetView.AnswerSheet.Properties.HeaderProperties.Fields.FieldColor = GetColorFromValue(colorValue)
            End Select
        Next
        Select Case pagination
            Case "Field1"
                MyAnswerSheetView.AnswerSheet.Properties.HeaderProperties.Fields.Field1 = "<p>"
            Case "Field2"
                MyAnswerSheetView.AnswerSheet.Properties.HeaderProperties.Fields.Field2 = "<p>"
            Case "Field3"
                MyAnswerSheetView.AnswerSheet.Properties.HeaderProperties.Fields.Field3 = "<p>"
        End Select
        pagination = String.Empty

        'get answer sheet footer properties
        answerSheetFooterProperties = GetLegacyPropertyValues(navigator, "AnswerSheetFooterProperties")
        For Each item In answerSheetFooterProperties
            Select Case item.PropertyName
                Case "Visible"
                    MyAnswerSheetView.AnswerSheet.Properties.FooterProperties.Visible = GetBooleanFromYesNo(item.PropertyValue)
                Case "PageNumbering"
                    pagination = item.PropertyValue
                Case "Field1"
                    MyAnswerSheetView.AnswerSheet.Properties.FooterProperties.Fields.Field1 = item.PropertyValue
                Case "Field2"
                    MyAnswerSheetView.AnswerSheet.Properties.FooterProperties.Fields.Field2 = item.PropertyValue
                Case "Field3"
                    MyAnswerSheetView.AnswerSheet.Properties.FooterProperties.Fields.Field3 = item.PropertyValue
                Case "FieldFont"
                    fontValue = GetShortFontValue(item.PropertyValue)
                    MyAnswerSheetView.AnswerSheet.Properties.FooterProperties.Fields.FieldFont = FontUtilities.GetFontFromString(fontValue)
                Case "Font"
                    fontValue = GetShortFontValue(item.PropertyValue)
                    MyAnswerSheetView.AnswerSheet.Properties.FooterProperties.Fields.FieldFont = FontUtilities.GetFontFromString(fontValue)
                Case "FieldColor"
                    colorValue = GetShortColorValue(item.PropertyValue)
                    MyAnswerSheetView.AnswerSheet.Properties.FooterProperties.Fields.FieldColor = GetColorFromValue(colorValue)
                Case "TextColor"
                    colorValue = GetShortColorValue(item.PropertyValue)
                    MyAnswerSheetView.AnswerSheet.Properties.FooterProperties.Fields.FieldColor = GetColorFromValue(colorValue)

            End Select
        Next
        Select Case pagination
            Case "Field1"
                MyAnswerSheetView.AnswerSheet.Properties.FooterProperties.Fields.Field1 = "<p>"
            Case "Field2"
                MyAnswerSheetView.AnswerSheet.Properties.FooterProperties.Fields.Field2 = "<p>"
            Case "Field3"
                MyAnswerSheetView.AnswerSheet.Properties.FooterProperties.Fields.Field3 = "<p>"
        End Select
        pagination = String.Empty

    End Sub

    ''' <summary>
    ''' Collects name, type and value triples from the child elements of the first element with the
    ''' given name in the file namespace. A missing block gives an empty collection, which the
    ''' callers' loops simply pass over.
    ''' </summary>
    Private Shared Function GetLegacyPropertyValues(ByVal navigator As XPath.XPathNavigator, ByVal prefix As String) As LegacyPropertyCollection
        Dim iteratorLevel As XPath.XPathNodeIterator
        Dim iteratorProperties As XPath.XPathNodeIterator
        Dim properties As New LegacyPropertyCollection
        Dim item As LegacyPropertyItem = Nothing
        'get the iteratorLevel
        iteratorLevel = navigator.SelectDescendants(prefix, "http://www.zallalor.com", True)
        'test for no iteratorLevel
        If iteratorLevel.Count = 0 Then
            'SHOULD NEVER OCCUR
            'return the empty collection
            Return (properties)
        End If
        iteratorLevel.MoveNext()
        'retrieve the iteratorProperties from the iteratorLevel
        iteratorProperties = iteratorLevel.Current.SelectChildren(XPathNodeType.Element)
        'loop the iteratorProperties
        While iteratorProperties.MoveNext()
            ' Each property element is read by attribute position, not by attribute name: the
            ' first attribute is the name, the second the type and the third the value, so
            ' reordered attributes end up in the wrong fields.
            item = New LegacyPropertyItem
            iteratorProperties.Current.MoveToFirstAttribute()
            item.PropertyName = iteratorProperties.Current.Value
            iteratorProperties.Current.MoveToNextAttribute()
            item.PropertyType = iteratorProperties.Current.Value
            iteratorProperties.Current.MoveToNextAttribute()
            item.PropertyValue = iteratorProperties.Current.Value
            properties.Add(item)
            ' Back to the element, so the iterator's next MoveNext continues from the property
            ' element rather than from an attribute.
            iteratorProperties.Current.MoveToParent()
        End While
        Return (properties)
    End Function

    'convert a string to the corresponding enumeration for NumberingStyle
    Private Sub ApplyElementNumberingStyleFromString(ByVal value As String)
        ' One parsed style feeds all seven targets, so they always end up equal after this call.
        Dim ns As NumberingStyleEnumeration = GetNumberingStyleFromString(value)
        MyDocumentView.Document.Properties.QuestionItems.List.AnswerNumberingStyle = ns
        MyDocumentView.Document.Properties.QuestionItems.ListPrompts.AnswerNumberingStyle = ns
        MyDocumentView.Document.Properties.QuestionItems.Matching.ElementNumberingStyle = ns
        MyDocumentView.Document.Properties.QuestionItems.Matching.SecondaryElementNumberingStyle = ns
        MyDocumentView.Document.Properties.QuestionItems.MultipleChoice.AnswerNumberingStyle = ns
        MyDocumentView.Document.Properties.QuestionItems.Order.AnswerNumberingStyle = ns
        MyDocumentView.Document.Properties.QuestionItems.TrueFalse.AnswerNumberingStyle = ns
    End Sub

    'convert a string to the corresponding enumeration for NumberingStyle
    Private Sub ApplySecondaryElementNumberingStyleFromString(ByVal value As String)
        ' Only the Matching secondary style is touched, replacing the value the primary entry set
        ' when this entry comes later in the block.
        Dim ns As NumberingStyleEnumeration = GetNumberingStyleFromString(value)
        MyDocumentView.Document.Properties.QuestionItems.Matching.SecondaryElementNumberingStyle = ns
    End Sub

    'convert a string to the corresponding enumeration for NumberingStyle
    Private Sub ApplyAnswerSheetElementNumberingStyleFromString(ByVal value As String)
        ' The answer sheet sets the List, Matching, MultipleChoice, Order and TrueFalse styles; no
        ' ListPrompts target is assigned here.
        Dim ns As NumberingStyleEnumeration = GetNumberingStyleFromString(value)
        MyAnswerSheetView.AnswerSheet.Properties.QuestionItems.List.ElementNumberingStyle = ns
        MyAnswerSheetView.AnswerSheet.Properties.QuestionItems.Matching.ElementNumberingStyle = ns
        MyAnswerSheetView.AnswerSheet.Properties.QuestionItems.Matching.SecondaryElementNumberingStyle = ns
        MyAnswerSheetView.AnswerSheet.Properties.QuestionItems.MultipleChoice.ElementNumberingStyle = ns
        MyAnswerSheetView.AnswerSheet.Properties.QuestionItems.Order.ElementNumberingStyle = ns
        MyAnswerSheetView.AnswerSheet.Properties.QuestionItems.TrueFalse.ElementNumberingStyle = ns
    End Sub

    'convert a string to the corresponding enumeration for NumberingStyle
    Private Sub ApplyAnswerSheetSecondaryElementNumberingStyleFromString(ByVal value As String)
        Dim ns As NumberingStyleEnumeration = GetNumberingStyleFromString(value)
        MyAnswerSheetView.AnswerSheet.Properties.QuestionItems.Matching.SecondaryElementNumberingStyle = ns
    End Sub

    'convert the legacy string value to the corresponding numbering style enumeration
    Private Shared Function GetNumberingStyleFromString(ByVal value As String) As NumberingStyleEnumeration
        ' The match is exact and the spaces matter; for example, "Uppercase" without a space falls
        ' to the default.
        Select Case value
            Case "Upper Case"
                Return (NumberingStyleEnumeration.Uppercase)
            Case "Lower Case"
                Return (NumberingStyleEnumeration.Lowercase)
            Case "Numeric"
                Return (NumberingStyleEnumeration.Numeric)
            Case Else
                Return (NumberingStyleEnumeration.Lowercase)
        End Select
    End Function

    ''' <summary>
    ''' Turns a legacy font value into the "Name|Size|Style" form of FontUtilities.GetFontFromString.
    ''' Accepts "[Font: Name=Arial, Size=10, ...]" and "Arial, 10pt, style=Bold, Italic"; a value
    ''' already in the short form is returned as it is. A missing size gives 10.
    ''' </summary>
    Private Shared Function GetShortFontValue(ByVal value As String) As String
        ' Values that contain a pipe are taken to be in short form already; for example,
        ' "Arial|10|Bold" passes through untouched.
        If value.Contains("|") Then Return value
        ' Drops the "[Font:" prefix and any brackets or spaces at either end; for example, "[Font:
        ' Name=Arial, Size=12]" becomes "Name=Arial, Size=12".
        Dim text As String = value.Replace("[Font:", String.Empty).Trim(" "c, "]"c)
        Dim name As RegularExpressions.Match = RegularExpressions.Regex.Match(text, "Name=([^,]+)")
        ' The size is the first number after "Size=" or after a comma. In ", Size=12" the comma
        ' branch fails because a letter follows it, and then "Size=12" matches; in "Arial, 10pt"
        ' the comma branch finds 10.
        Dim size As RegularExpressions.Match = RegularExpressions.Regex.Match(text, "(?:Size=|,\s*)(\d+(?:\.\d+)?)")
        ' Without a Name= entry, the text before the first comma is the face name; for example,
        ' "Arial, 10pt" gives Arial.
        Dim result As String = text.Split(","c)(0).Trim()
        If name.Success Then result = name.Groups(1).Value.Trim()
        If size.Success Then result &= "|" & size.Groups(1).Value Else result &= "|10"
        ' Styles are looked for only after "style=", so a word such as Bold in the face name is
        ' not taken as a style; for example, "Arial, 10pt, style=Bold, Italic" gives
        ' "Arial|10|Bold|Italic".
        Dim styleIndex As Integer = text.IndexOf("style=", StringComparison.OrdinalIgnoreCase)
        If styleIndex >= 0 Then
            For Each style As String In New String() {"Bold", "Italic", "Underline"}
                ' Each style is checked once, and they are appended in the fixed order Bold,
                ' Italic, Underline whatever their order in the text.
                If text.IndexOf(style, styleIndex, StringComparison.OrdinalIgnoreCase) >= 0 Then result &= "|" & style
            Next
        End If
        Return result
    End Function

    ''' <summary>
    ''' Strips the "Color [...]" wrapper of a legacy color value: "Color [Red]" gives "Red" and
    ''' "Color [A=255, R=0, G=128, B=0]" gives "A=255, R=0, G=128, B=0".
    ''' </summary>
    Private Shared Function GetShortColorValue(ByVal value As String) As String
        ' Outer spaces are removed before the trailing bracket is trimmed; a value without the
        ' wrapper comes back trimmed and otherwise unchanged.
        Return value.Replace("Color [", String.Empty).Trim().TrimEnd("]"c)
    End Function

    ''' <summary>
    ''' Reads a short legacy color value: a name such as "Red", "A=255, R=0, G=128, B=0", or the
    ''' numbers alone ("0, 128, 0" or "255, 0, 128, 0"). An empty or unknown value gives black.
    ''' </summary>
    Private Shared Function GetColorFromValue(ByVal value As String) As Color
        ' Collects each comma part that parses as an integer after an optional "name=" prefix,
        ' clamped to 0..255; for example, "A=255, R=300, G=0, B=0" gives 255, 255, 0, 0.
        Dim numbers As New List(Of Integer)
        Dim number As Integer
        For Each part As String In value.Split(","c)
            ' With no '=' in the part, IndexOf gives -1, so the substring starts at 0 and the
            ' whole part is parsed; NumberStyles.Integer accepts the spaces left by the split.
            If Integer.TryParse(part.Substring(part.IndexOf("="c) + 1), Globalization.NumberStyles.Integer, Globalization.CultureInfo.InvariantCulture, number) Then numbers.Add(Math.Max(0, Math.Min(255, number)))
        Next
        ' Three numbers are red, green and blue with full opacity, and four numbers put alpha
        ' first; any other count falls through to the name lookup.
        If numbers.Count = 3 Then Return Color.FromArgb(numbers(0), numbers(1), numbers(2))
        If numbers.Count = 4 Then Return Color.FromArgb(numbers(0), numbers(1), numbers(2), numbers(3))
        ' The name lookup uses the whole value, so "Red" returns a known color, while text such as
        ' "1, 2" is not a known name and gives black.
        Dim namedColor As Color = Color.FromName(value.Trim())
        If namedColor.IsKnownColor Then Return namedColor
        Return Color.Black
    End Function

    ''' <summary>
    ''' Legacy switches are saved as "Yes" or "No"; "True" is accepted as well.
    ''' </summary>
    Private Shared Function GetBooleanFromYesNo(ByVal value As String) As Boolean
        ' The comparison ignores case and surrounding spaces, so " yes " and "TRUE" give True, and
        ' "No" or any other text gives False.
        Return value.Trim().Equals("Yes", StringComparison.OrdinalIgnoreCase) OrElse value.Trim().Equals("True", StringComparison.OrdinalIgnoreCase)
    End Function

    Private Shared Function GetDocumentColumnEnumerationFromString(ByVal value As String) As DocumentColumnEnumeration
        Select Case value
            Case "1"
                Return (DocumentColumnEnumeration.OneColumn)
            Case "2"
                Return (DocumentColumnEnumeration.TwoColumns)
            Case Else
                Return (DocumentColumnEnumeration.OneColumn)
        End Select
    End Function

    ''' <summary>
    ''' Values outside "1" to "4" fall back to one column.
    ''' </summary>
    Private Shared Function GetFourColumnEnumerationFromString(ByVal value As String) As FourColumnEnumeration
        Select Case value
            Case "1"
                Return (FourColumnEnumeration.OneColumn)
            Case "2"
                Return (FourColumnEnumeration.TwoColumns)
            Case "3"
                Return (FourColumnEnumeration.ThreeColumns)
            Case "4"
                Return (FourColumnEnumeration.FourColumns)
            Case Else
                Return (FourColumnEnumeration.OneColumn)
        End Select
    End Function

    'convert the legacy string value to the corresponding alignment enumeration
    Private Shared Function GetAlignmentEnumerationFromString(ByVal value As String) As AlignmentEnumeration
        ' Values other than "Left" and "Right", such as "Center", give left alignment.
        Select Case value
            Case "Left"
                Return (AlignmentEnumeration.Left)
            Case "Right"
                Return (AlignmentEnumeration.Right)
            Case Else
                Return (AlignmentEnumeration.Left)
        End Select
    End Function

    'turns off painting on other views when switching between views to make switching faster
    Private Sub TabControlViews_SelectedTabChanging(ByVal sender As System.Object, ByVal e As DevComponents.DotNetBar.SuperTabStripSelectedTabChangingEventArgs) Handles TabControlViews.SelectedTabChanging
        ' Runs before the new tab is shown: it hides the tab control, rebuilds the target view
        ' only when a redraw flag asks for it, and records the new tab caption. SelectedTabChanged
        ' makes the control visible again.
        Cursor.Current = Cursors.WaitCursor

        'When switching views, turn off painting on reiving view
        If TabControlViews IsNot Nothing Then TabControlViews.Visible = False
        ' The cases use tab captions; the design tab matches neither case, so switching to it only
        ' hides the control and updates CurrentView.
        Select Case e.NewValue.Text
            Case "Document View"
                'Check if the view needs to be updated
                If MyDesignView.DocumentMustRedraw Then
                    'Set the current TestItem to match the QuestionView item selection
                    '   and update the current unit test item
                    MyDesignView.UpdateCurrentUTestItem()
                    'update the total marks value
                    MyDocumentView.Document.Properties.TitleGroupProperties.TotalMarks = MyDesignView.TotalMarks
                    'Update the test document view
                    '   this will refresh the current TestItem as well
                    MyDocumentView.CreateView(MyDesignView.TestItems)
                    ' Cleared only after CreateView returns, so if the rebuild throws, the flag
                    ' stays set for the next switch.
                    MyDesignView.DocumentMustRedraw = False
                End If
                'Update the zoom value on the document trackBarZoom
                '   while the user is in the DocumentView
                FormWorkspace.UpdateDocumentZoom(MyDocumentView.Document.Zoom)
            Case "Answer Sheet View"
                'Check if the view needs to be updated 
                '   or the QuestionsView was updated
                If MyDesignView.AnswerSheetMustRedraw Or MyDocumentView.AnswerSheetMustRedraw Then
                    ' The current item is committed, and the total marks and the document's
                    ' question settings are copied, before CreateView, so the sheet is built from
                    ' up-to-date data.
                    MyDesignView.UpdateCurrentUTestItem()
                    'update the total marks value
                    MyAnswerSheetView.AnswerSheet.Properties.TitleGroupProperties.TotalMarks = MyDesignView.TotalMarks
                    'update the answersheet to reflect changes from document
                    MyAnswerSheetView.AnswerSheet.Properties.QuestionItems.UpdateFromDocument(MyDocumentView.Document.Properties.QuestionItems)
                    'Update the answer sheet view
                    MyAnswerSheetView.CreateView(MyDesignView.TestItems)
                    MyDesignView.AnswerSheetMustRedraw = False
                End If
                'Update the zoom value on the answer sheet trackBarZoom
                '   while the user is in the AnswerSheetView
                FormWorkspace.UpdateAnswerSheetZoom(MyAnswerSheetView.AnswerSheet.Zoom)
        End Select
        ' Set for every tab, after any rebuild has finished.
        CurrentView = e.NewValue.Text
        Cursor.Current = Cursors.Default
    End Sub

    'changes the active view to match the current item
    Private Sub TabControlViews_SelectedTabChanged(ByVal sender As System.Object, ByVal e As DevComponents.DotNetBar.SuperTabStripSelectedTabChangedEventArgs) Handles TabControlViews.SelectedTabChanged

        'When done, turn back on painting & mark change
        TabControlViews.Visible = True
        'Raise the ViewChanged Event
        RaiseEvent ViewChanged(Me, New ViewChangedEventArgs(TabControlViews.SelectedTabIndex))
    End Sub

    ''' <summary>
    ''' Returns OK when the document may close (unchanged, saved successfully, or the user chose not
    ''' to save) and Cancel when the user cancels or the save fails, so unsaved changes are kept.
    ''' </summary>
    Public Function IsOkToClose() As DialogResult

        'check if test has been changed
        If Not IsChanged Then Return (DialogResult.OK)
        Select Case ShowQuestionMessageYesNoCancel(Me, "Do you want to save the changes to " & Title & ".")
            Case DialogResult.Yes
                'If me.save successful, continue with the close
                If Save() Then
                    Return (DialogResult.OK)
                Else
                    Return (DialogResult.Cancel)
                End If
            Case DialogResult.No
                Return (DialogResult.OK)
            Case DialogResult.Cancel
                Return (DialogResult.Cancel)
        End Select
        ' Reached for any other dialog result, which is treated as permission to close.
        Return (DialogResult.OK)

    End Function

    ''' <summary>
    ''' Closes the three views in design, document, answer sheet order without checking IsChanged;
    ''' the unsaved-changes question is asked only in IsOkToClose.
    ''' </summary>
    Public Sub Close()
        MyDesignView.Close()
        MyDocumentView.Close()
        MyAnswerSheetView.Close()

    End Sub

    ''' <summary>
    ''' The spelling settings are held by the design view, and this method and ChangeAutoSpellCheck
    ''' only forward to it.
    ''' </summary>
    Public Sub ChangeSpellingDictionary()
        MyDesignView.ChangeSpellingDictionary()

    End Sub

    Public Sub ChangeAutoSpellCheck()
        MyDesignView.SetAutoSpellCheck()
    End Sub

    ''' <summary>
    ''' Target of the delegate handed to the document view in FormSetup; it passes the call on to
    ''' the design view.
    ''' </summary>
    Public Sub UpdateFillBlankStyle()
        MyDesignView.UpdateFillBlankStyle()
    End Sub
End Class
End Namespace
