Imports System.Drawing.Printing
Imports System.IO
Imports DevComponents.DotNetBar
Imports ZallaLor.ValraVo.EventArguments
Imports ZallaLor.ValraVo.Utilities

Namespace ZallaLor.ValraVo
''' <summary>
''' The main window: one tab per open test, the menus, the command bars bound to the current
''' test's design view, and the status bar.
''' </summary>
Public Class FormWorkspace

#Region "Properties"
    ''' <summary>
    ''' Read in New, before Load runs, and written on closing unless BlockSaveAppSettings is set.
    ''' Other forms reach it through FormWorkspace's default instance, as FormSearch does for its
    ''' saved place.
    ''' </summary>
    Public Property AppSettings As New ApplicationSettings
    ''' <summary>
    ''' Starts as the system's default printer. Load switches it to the saved printer only when
    ''' PrintUtilities.IsValidPrinter accepts that name, and closing saves its name back.
    ''' </summary>
    Public Property CurrentPrinterSettings As PrinterSettings
    ''' <summary>
    ''' Items cut or copied in one test, ready to be pasted into any open test.
    ''' </summary>
    Public Property MyClipboardItems As New TestItemCollection
    ''' <summary>
    ''' MenuItemHelpTopics_Click appends this directly to Application.StartupPath, so it has to
    ''' start with a backslash.
    ''' </summary>
    Public Property HelpFile As String = "\help.chm"
    ''' <summary>
    ''' Set when the preferences reset the settings file, so that closing does not write it again.
    ''' </summary>
    Public Property BlockSaveAppSettings As Boolean

    ''' <summary>
    ''' The open tests, in the order they were added. AddTest and RemoveTest keep this list and the
    ''' tab pages in step.
    ''' </summary>
    Private ReadOnly _testDocs As New TestDocCollection
    ''' <summary>
    ''' Only ever increases, so every test gets a distinct ID. Opened files use up numbers too:
    ''' after opening one file, New names its tab "Test 2", even if the first test was closed.
    ''' </summary>
    Private _lastTestId As Long
    ''' <summary>
    ''' Set while this form writes the font size or zoom text itself, so the Executed handlers do
    ''' not send that same value back to the view.
    ''' </summary>
    Private m_blockCommands As Boolean

    ''' <summary>
    ''' AddTest stores each tab page's UTestDoc in its Tag. The result is Nothing when no tab is
    ''' selected.
    ''' </summary>
    Public ReadOnly Property CurrentTest() As UTestDoc
        Get
            If TabControlTests.SelectedTab Is Nothing Then Return Nothing
            Return CType(TabControlTests.SelectedTab.Tag, UTestDoc)
        End Get
    End Property
#End Region

    Public Sub New()
        InitializeComponent()
        AppSettings.ReadProperties()
    End Sub

    ''' <summary>
    ''' Tests are created here, not in New: the item constructors reach AppSettings through this
    ''' form's default instance.
    ''' </summary>
    Private Sub FormWorkspace_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        FontUtilities.CheckDefaultFonts()
        FontUtilities.SetCurrentTestFontsAndColors()
        ' Bounds are set before the window is maximized, so the saved normal bounds become the
        ' size the window restores to.
        Me.Font = AppSettings.DefaultInterfaceFont
        With AppSettings.AppWindowLocationSize
            Me.Bounds = New Rectangle(.Left, .Top, .Width, .Height)
            If .WindowState = FormWindowState.Maximized Then Me.WindowState = FormWindowState.Maximized
        End With

        ' A new PrinterSettings starts on the system's default printer. A saved printer that can
        ' no longer be reached is dropped silently.
        CurrentPrinterSettings = New PrinterSettings
        If PrintUtilities.IsValidPrinter(AppSettings.SavedPrinterSettings.PrinterName) Then
            CurrentPrinterSettings.PrinterName = AppSettings.SavedPrinterSettings.PrinterName
        End If

        For Each family As FontFamily In FontFamily.Families
            ComboBoxItemFont.Items.Add(family.Name)
        Next
        ' The zoom list runs 30, 40, … up to 200, 18 entries in all. It stays disabled until
        ' TestViewChanged sees view 1 or 2.
        For Each size As Integer In New Integer() {8, 9, 10, 11, 12, 14, 16, 18, 20, 22, 24, 26, 28, 36, 48, 72}
            ComboBoxItemFontSize.Items.Add(CStr(size))
        Next
        For zoom As Integer = 30 To 200 Step 10
            ComboBoxItemZoom.Items.Add(CStr(zoom))
        Next
        ComboBoxItemZoom.Enabled = False
        SetSaveReminderInterval(AppSettings.SaveReminder)
        UpdateRecentDocuments()

        ' A file passed at launch is opened first. If no test ends up open (no path, a missing
        ' file, or a failed open), an empty test is created, so the window starts with at least
        ' one tab.
        If Not String.IsNullOrEmpty(MyGlobalVariables.OpenWithFilePath) AndAlso File.Exists(MyGlobalVariables.OpenWithFilePath) Then
            OpenTest(MyGlobalVariables.OpenWithFilePath)
        End If
        If _testDocs.Count = 0 Then NewTest()
    End Sub

    ''' <summary>
    ''' Every open test is asked to save; one Cancel keeps the program open.
    ''' </summary>
    Private Sub FormWorkspace_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        ' A second launch can open a test while a question is shown: the tests open now are asked.
        For Each test As UTestDoc In New List(Of UTestDoc)(_testDocs)
            ' Each test's tab is brought forward before its question, so the user can see which
            ' test is being asked about. A Cancel stops at that test with nothing closed yet.
            TabControlTests.SelectedTab = CType(test.Parent, TabPage)
            If test.IsOkToClose() = DialogResult.Cancel Then
                e.Cancel = True
                Return
            End If
        Next
        ' Tests are closed only after every one of them has agreed, so a Cancel never leaves some
        ' tests closed and others open.
        For Each test As UTestDoc In _testDocs
            test.Close()
        Next
        ' Position and size are stored only while the window is Normal. A maximized window keeps
        ' its last normal bounds, and WindowState records the state itself.
        With AppSettings.AppWindowLocationSize
            .WindowState = Me.WindowState
            If Me.WindowState = FormWindowState.Normal Then
                .Left = Me.Left
                .Top = Me.Top
                .Width = Me.Width
                .Height = Me.Height
            End If
        End With
        AppSettings.SavedPrinterSettings.PrinterName = CurrentPrinterSettings.PrinterName
        If Not BlockSaveAppSettings Then AppSettings.WriteProperties()
    End Sub

#Region "Tests"
    ''' <summary>
    ''' The page and test are registered before FormSetup and before selection. CurrentTestChanged
    ''' is also called directly, so the bars are bound even when selecting the page does not change
    ''' the selected index.
    ''' </summary>
    Private Function AddTest(ByVal title As String) As UTestDoc
        _lastTestId += 1
        Dim test As New UTestDoc(title)
        test.ID = _lastTestId
        test.Dock = DockStyle.Fill
        Dim page As New TabPage(title)
        page.Tag = test
        page.Controls.Add(test)
        TabControlTests.TabPages.Add(page)
        _testDocs.Add(test)
        test.FormSetup()
        AddHandler test.ViewChanged, AddressOf TestViewChanged
        TabControlTests.SelectedTab = page
        CurrentTestChanged()
        Return test
    End Function

    Public Sub NewTest()
        ' The title uses the next ID before AddTest raises the counter, so the title's number and
        ' the test's ID match.
        Dim test As UTestDoc = AddTest("Test " & (_lastTestId + 1))
        test.MyDocumentView.Document.SetPrinterAndPageSettings()
        test.MyAnswerSheetView.AnswerSheet.SetPrinterAndPageSettings()
        ' AddTest laid the views out before they had the printer's page: they are laid out again.
        test.MyDesignView.DocumentMustRedraw = True
        test.MyDesignView.AnswerSheetMustRedraw = True
    End Sub

    ''' <summary>
    ''' Opens a test file, by what it holds as a test or a legacy test, in a new tab; a file that is
    ''' already open is only brought forward.
    ''' </summary>
    Public Sub OpenTest(ByVal filePath As String)
        ' The full path lets the same file, reached through different relative paths, be
        ' recognised as already open. The comparison ignores case.
        filePath = Path.GetFullPath(filePath)
        For Each test As UTestDoc In _testDocs
            If String.Equals(test.TestFilePath, filePath, StringComparison.OrdinalIgnoreCase) Then
                TabControlTests.SelectedTab = CType(test.Parent, TabPage)
                Return
            End If
        Next
        ' The tab is created before the file is read and named after the file. The Finally block
        ' below removes it again if opening fails.
        Dim newTest As UTestDoc = AddTest(Path.GetFileName(filePath))
        Dim opened As Boolean
        Try
            ' Files with no ApplicationInfo first element go to OpenLegacy. Everything else goes
            ' to Open, including files IsLegacyTest could not read.
            If IsLegacyTest(filePath) Then opened = newTest.OpenLegacy(filePath) Else opened = newTest.Open(filePath)
        Finally
            ' The open leaves the progress bar to its caller; a file that fails to open, even by an
            ' error, leaves no tab.
            ProgressBarDocument.Visible = False
            ProgressBarDocument.Value = 0
            If Not opened Then RemoveTest(newTest)
        End Try
        If opened Then
            newTest.Title = Path.GetFileName(filePath)
            newTest.MyDesignView.SetTotalMarks()
        End If
        ' The recent list is rebuilt from AppSettings whether or not the open succeeded.
        UpdateRecentDocuments()
        CurrentTestChanged()
    End Sub

    ''' <summary>
    ''' Order matters here: close, unhook the event, drop the test from the list, move the
    ''' selection, take the focus, remove the page, then dispose. Removing the last test creates a
    ''' new empty one.
    ''' </summary>
    Private Sub RemoveTest(ByVal test As UTestDoc)
        test.Close()
        RemoveHandler test.ViewChanged, AddressOf TestViewChanged
        _testDocs.Remove(test)
        ' Mono keeps the old index while the selected tab is removed, so a neighbour is selected first: the one on the left, or on the right of the first tab.
        If TabControlTests.SelectedTab Is test.Parent AndAlso TabControlTests.TabCount > 1 Then TabControlTests.SelectedIndex = Math.Abs(TabControlTests.SelectedIndex - 1)
        ' Mono moves the focus out of a removed page, and a tab strip that takes it then reads that page: it takes it first.
        TabControlTests.Focus()
        ' The page is removed only after a neighbour has been selected. With three tabs, removing
        ' selected index 2 selects 1 first (|2−1|), and removing index 0 selects 1 (|0−1|).
        TabControlTests.TabPages.Remove(CType(test.Parent, TabPage))
        test.Dispose()
        If _testDocs.Count = 0 Then NewTest()
        CurrentTestChanged()
    End Sub

    ''' <summary>
    ''' Returns False when no test is open. The tab text is refreshed from Title whatever the
    ''' outcome, since Save As can change the title.
    ''' </summary>
    Public Function SaveTest(ByVal saveAs As Boolean) As Boolean
        Dim test As UTestDoc = CurrentTest
        If test Is Nothing Then Return False
        Dim saved As Boolean
        If saveAs Then saved = test.SaveAs() Else saved = test.Save()
        TabControlTests.SelectedTab.Text = test.Title
        UpdateRecentDocuments()
        Return saved
    End Function

    ''' <summary>
    ''' Only a DialogResult of OK from IsOkToClose removes the test. Any other answer keeps it open.
    ''' </summary>
    Public Sub CloseTest()
        Dim test As UTestDoc = CurrentTest
        If test IsNot Nothing AndAlso test.IsOkToClose() = DialogResult.OK Then RemoveTest(test)
    End Sub

    ''' <summary>
    ''' The legacy dialog also offers All Files. The normal dialog shows only .tst files.
    ''' </summary>
    Private Sub OpenTestDialog(ByVal legacy As Boolean)
        Using ofd As New OpenFileDialog
            ofd.InitialDirectory = FileUtilities.AcquireTestsFolder()
            If legacy Then ofd.Filter = "Legacy Test (*.sht)|*.sht|All Files (*.*)|*.*" Else ofd.Filter = "Test Document (*.tst)|*.tst"
            If ofd.ShowDialog(Me) = DialogResult.OK Then OpenTest(ofd.FileName)
        End Using
    End Sub

    ''' <summary>
    ''' Old items are cleared before new items get their handlers, so each rebuild leaves one Click
    ''' handler per entry. The menu is disabled while the list is empty.
    ''' </summary>
    Private Sub UpdateRecentDocuments()
        MenuItemRecent.DropDownItems.Clear()
        For Each document As String In AppSettings.RecentDocuments
            Dim item As ToolStripItem = MenuItemRecent.DropDownItems.Add(document)
            AddHandler item.Click, AddressOf RecentDocument_Click
        Next
        MenuItemRecent.Enabled = MenuItemRecent.DropDownItems.Count > 0
    End Sub

    ''' <summary>
    ''' The item text is the file path itself, which OpenTest resolves to a full path.
    ''' </summary>
    Private Sub RecentDocument_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' Open Legacy Test puts its .sht files in the list too, and Save writes the new format over them.
        OpenTest(CType(sender, ToolStripItem).Text)
    End Sub

    ''' <summary>
    ''' The program writes ApplicationInfo first inside Test; a legacy test has none. A file that is
    ''' not XML, or that can't be read, is left to the new format's reader, which reports it.
    ''' </summary>
    Private Shared Function IsLegacyTest(ByVal filePath As String) As Boolean
        ' The XPath picks the root's first child element only if its local name is
        ' ApplicationInfo. For example, <Test><ApplicationInfo/>…</Test> is the new format, while
        ' <Test><Items/>…</Test> or a root with no children counts as legacy. Any exception while
        ' reading gives False.
        Try
            Return New Xml.XPath.XPathDocument(filePath).CreateNavigator().SelectSingleNode("/*/*[1][local-name()='ApplicationInfo']") Is Nothing
        Catch ex As Exception
            Return False
        End Try
    End Function

    Private Sub TabControlTests_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TabControlTests.SelectedIndexChanged
        CurrentTestChanged()
    End Sub

    ''' <summary>
    ''' Points the command bars at the current test's design view.
    ''' </summary>
    Private Sub CurrentTestChanged()
        ' Called on tab changes, after adding, opening and removing tests. It does nothing when no
        ' tab is selected. It ends by raising TestViewChanged for this test, so the enabled states
        ' match whichever view the test shows.
        Dim test As UTestDoc = CurrentTest
        If test Is Nothing Then Return
        ' Reassigning each item's Command moves the bar from the previous test's design view to
        ' this one.
        BindCommands(test.MyDesignView)
        test.MyDesignView.UpdateSelectionCommandState()
        UpdateUndoButtons()
        UpdateTotalMarks(test.MyDesignView.TotalMarks)
        TestViewChanged(test, New ViewChangedEventArgs(test.TabControlViews.SelectedTabIndex))
    End Sub

    Private Sub BindCommands(ByVal view As UDesignView)
        ButtonItemCutItem.Command = view.CommandCutItem
        ButtonItemCopyItem.Command = view.CommandCopyItem
        ButtonItemPasteItem.Command = view.CommandPasteItem
        ButtonItemDeleteItem.Command = view.CommandDeleteItem
        ButtonItemMoveUp.Command = view.CommandMoveUp
        ButtonItemMoveDown.Command = view.CommandMoveDown
        ButtonItemRandomize.Command = view.CommandRandomize
        ButtonItemDesignEdit.Command = view.CommandDesignEdit
        ButtonItemFind.Command = view.CommandFind
        ButtonItemSpelling.Command = view.CommandSpelling
        ButtonItemCutText.Command = view.CommandCutText
        ButtonItemCopyText.Command = view.CommandCopyText
        ButtonItemPasteText.Command = view.CommandPasteText
        ButtonItemPasteUnformatted.Command = view.CommandPasteTextUnformatted
        ComboBoxItemFont.Command = view.CommandFont
        ButtonItemBold.Command = view.CommandFontBold
        ButtonItemItalic.Command = view.CommandFontItalic
        ButtonItemUnderline.Command = view.CommandFontUnderline
        ButtonItemSuperscript.Command = view.CommandFontSuperscript
        ButtonItemSubscript.Command = view.CommandFontSubscript
        ButtonItemClear.Command = view.CommandFontClear
        ColorPickerDropDownColor.Command = view.CommandFontColor
        ButtonItemFontGlobal.Command = view.CommandFontGlobal
        ButtonItemQuickSymbols.Command = view.CommandQuickSymbols
        ButtonItemCharacterMap.Command = view.CommandCharacterMap
        ButtonItemThesaurus.Command = view.CommandThesaurus
    End Sub

    ''' <summary>
    ''' The zoom applies to the Document and Answer Sheet views only.
    ''' </summary>
    Private Sub TestViewChanged(ByVal sender As Object, ByVal e As ViewChangedEventArgs)
        ' Events from a test in a background tab are ignored. View 0 (design) enables the item and
        ' text bars. Views 1 and 2 enable zoom instead: for view index 2, zoom is on and both bars
        ' are off.
        If sender IsNot CurrentTest Then Return
        ComboBoxItemZoom.Enabled = e.ViewIndex > 0
        BarItems.Enabled = e.ViewIndex = 0
        BarText.Enabled = e.ViewIndex = 0
    End Sub

    ''' <summary>
    ''' Shows the Document View (1) or the Answer Sheet View (2), which lays the pages out again
    ''' when the design changed.
    ''' </summary>
    Private Function ShowView(ByVal viewIndex As Integer) As UTestDoc
        ' Expects a current test. Selecting the view tab comes first, and the caller then works on
        ' the returned test.
        Dim test As UTestDoc = CurrentTest
        test.TabControlViews.SelectedTabIndex = viewIndex
        Return test
    End Function
#End Region

#Region "Members used by the views"
    ''' <summary>
    ''' Both buttons are disabled when no test is open. Otherwise each follows whether its stack in
    ''' the design view's UndoRedo holds entries.
    ''' </summary>
    Public Sub UpdateUndoButtons()
        Dim test As UTestDoc = CurrentTest
        ButtonItemUndo.Enabled = test IsNot Nothing AndAlso test.MyDesignView.UndoRedo.UndoStack.Count > 0
        ButtonItemRedo.Enabled = test IsNot Nothing AndAlso test.MyDesignView.UndoRedo.RedoStack.Count > 0
    End Sub

    Public Sub UpdateTotalMarks(ByVal totalMarks As String)
        LabelItemTotalMarks.Text = "Total Marks: " & totalMarks
    End Sub

    Public Sub UpdateFormatCommands(ByVal enabled As Boolean)
        ComboBoxItemFont.Enabled = enabled
        ComboBoxItemFontSize.Enabled = enabled
    End Sub

    ''' <summary>
    ''' A size of 0 leaves the box empty; any other size is shown as text, such as "12".
    ''' </summary>
    Public Sub SetCurrentFontSize(ByVal fontSize As Single)
        m_blockCommands = True
        If fontSize = 0 Then ComboBoxItemFontSize.Text = String.Empty Else ComboBoxItemFontSize.Text = CStr(fontSize)
        m_blockCommands = False
    End Sub

    ''' <summary>
    ''' The document and answer sheet views share one zoom box. It shows whichever view last
    ''' reported its zoom.
    ''' </summary>
    Public Sub UpdateDocumentZoom(ByVal zoom As Integer)
        SetZoomText(zoom)
    End Sub

    Public Sub UpdateAnswerSheetZoom(ByVal zoom As Integer)
        SetZoomText(zoom)
    End Sub

    Private Sub SetZoomText(ByVal zoom As Integer)
        m_blockCommands = True
        ComboBoxItemZoom.Text = CStr(zoom)
        m_blockCommands = False
    End Sub

    ''' <summary>
    ''' 0 stops the reminder; 1, 2 and 3 remind every 5, 10 and 15 minutes.
    ''' </summary>
    Public Sub SetSaveReminderInterval(ByVal reminder As Integer)
        ' The timer is stopped first, so a new interval starts counting from zero. A reminder of 2
        ' gives 2 × 5 × 60000 = 600000 ms, which is 10 minutes. A value of 0 or less leaves the
        ' timer off.
        TimerSaveReminder.Enabled = False
        If reminder > 0 Then
            TimerSaveReminder.Interval = reminder * 5 * 60000
            TimerSaveReminder.Enabled = True
        End If
    End Sub
#End Region

#Region "Handlers"
    ''' <summary>
    ''' Only the current test is checked, and only when it has unsaved changes.
    ''' </summary>
    Private Sub TimerSaveReminder_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles TimerSaveReminder.Tick
        Dim test As UTestDoc = CurrentTest
        If test Is Nothing OrElse Not test.IsChanged Then Return
        ' Over an open dialog the reminder leaves that dialog unresponsive under Mono: it waits
        ' for a tick with no dialog open.
        For Each openForm As Form In Application.OpenForms
            If openForm.Modal Then Return
        Next
        ' The timer is paused while the question is open, so further ticks cannot queue a second
        ' question.
        TimerSaveReminder.Enabled = False
        If ShowQuestionMessageYesNo(Me, test.Title & " has changes that are not saved. Do you want to save it now?") = DialogResult.Yes Then SaveTest(False)
        TimerSaveReminder.Enabled = True
    End Sub

    ''' <summary>
    ''' Only a size picked from the list is applied; with no selected item the handler returns. The
    ''' list text, such as "14", becomes a Single.
    ''' </summary>
    Private Sub CommandFontSize_Executed(ByVal sender As Object, ByVal e As EventArgs) Handles CommandFontSize.Executed
        If m_blockCommands OrElse ComboBoxItemFontSize.SelectedItem Is Nothing Then Return
        CurrentTest.MyDesignView.ChangeFontSize(CSng(ComboBoxItemFontSize.SelectedItem))
    End Sub

    ''' <summary>
    ''' Zoom goes to the view on show: 1 is the document and 2 is the answer sheet. Index 0 changes
    ''' nothing, and the box is disabled there anyway.
    ''' </summary>
    Private Sub CommandZoom_Executed(ByVal sender As Object, ByVal e As EventArgs) Handles CommandZoom.Executed
        If m_blockCommands OrElse ComboBoxItemZoom.SelectedItem Is Nothing Then Return
        Dim zoom As Integer = CInt(ComboBoxItemZoom.SelectedItem)
        Select Case CurrentTest.TabControlViews.SelectedTabIndex
            Case 1
                CurrentTest.MyDocumentView.Zoom = zoom
            Case 2
                CurrentTest.MyAnswerSheetView.Zoom = zoom
        End Select
    End Sub

    Private Sub MenuItemNew_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItemNew.Click
        NewTest()
    End Sub

    Private Sub MenuItemOpen_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItemOpen.Click
        OpenTestDialog(False)
    End Sub

    Private Sub MenuItemOpenLegacy_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItemOpenLegacy.Click
        OpenTestDialog(True)
    End Sub

    Private Sub MenuItemSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItemSave.Click
        SaveTest(False)
    End Sub

    Private Sub MenuItemSaveAs_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItemSaveAs.Click
        SaveTest(True)
    End Sub

    Private Sub MenuItemClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItemClose.Click
        CloseTest()
    End Sub

    ''' <summary>
    ''' Exit goes through FormClosing like any other close, so the save questions still apply.
    ''' </summary>
    Private Sub MenuItemExit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItemExit.Click
        Me.Close()
    End Sub

    Private Sub ButtonItemUndo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonItemUndo.Click
        CurrentTest.MyDesignView.Undo()
    End Sub

    Private Sub ButtonItemRedo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonItemRedo.Click
        CurrentTest.MyDesignView.Redo()
    End Sub

    Private Sub ButtonItemRepeatAdd_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonItemRepeatAdd.Click
        CurrentTest.MyDesignView.RepeatAddItem()
    End Sub

    Private Sub ButtonItemImport_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonItemImport.Click
        CurrentTest.MyDesignView.ImportMultipleChoiceDialog()
    End Sub

    ''' <summary>
    ''' Header and footer share this handler. The dialog edits a deep copy, so Cancel leaves the
    ''' properties untouched. Returning inside Using still disposes the dialog and skips Rebuild.
    ''' </summary>
    Private Sub MenuItemDocumentHeader_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItemDocumentHeader.Click, MenuItemDocumentFooter.Click
        Dim test As UTestDoc = ShowView(1)
        Dim properties As DocumentProperties = test.MyDocumentView.Document.Properties
        Using dialog As New FormDocumentHeaderFooter
            If sender Is MenuItemDocumentHeader Then
                dialog.LoadHeaderProperties(CType(DeepClone(properties.HeaderProperties), DocumentHeaderProperties))
            Else
                dialog.LoadFooterProperties(CType(DeepClone(properties.FooterProperties), DocumentFooterProperties))
            End If
            If dialog.ShowDialog(Me) <> DialogResult.OK Then Return
            If sender Is MenuItemDocumentHeader Then
                properties.HeaderProperties = dialog.HeaderProperties
            Else
                properties.FooterProperties = dialog.FooterProperties
            End If
        End Using
        test.MyDocumentView.Rebuild()
    End Sub

    ''' <summary>
    ''' Same flow as the document header and footer, but for the answer sheet's properties and the
    ''' answer sheet view.
    ''' </summary>
    Private Sub MenuItemAnswerSheetHeader_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItemAnswerSheetHeader.Click, MenuItemAnswerSheetFooter.Click
        Dim test As UTestDoc = ShowView(2)
        Dim properties As AnswerSheetProperties = test.MyAnswerSheetView.AnswerSheet.Properties
        Using dialog As New FormAnswerSheetHeaderFooter
            If sender Is MenuItemAnswerSheetHeader Then
                dialog.LoadHeaderProperties(CType(DeepClone(properties.HeaderProperties), AnswerSheetHeaderProperties))
            Else
                dialog.LoadFooterProperties(CType(DeepClone(properties.FooterProperties), AnswerSheetFooterProperties))
            End If
            If dialog.ShowDialog(Me) <> DialogResult.OK Then Return
            If sender Is MenuItemAnswerSheetHeader Then
                properties.HeaderProperties = dialog.HeaderProperties
            Else
                properties.FooterProperties = dialog.FooterProperties
            End If
        End Using
        test.MyAnswerSheetView.Rebuild()
    End Sub

    ''' <summary>
    ''' The title group is copied with its own Clone rather than DeepClone. On OK the edited object
    ''' replaces the old one.
    ''' </summary>
    Private Sub MenuItemDocumentTitleGroup_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItemDocumentTitleGroup.Click
        Dim test As UTestDoc = ShowView(1)
        Dim properties As DocumentProperties = test.MyDocumentView.Document.Properties
        Using dialog As New FormTitleGroupDialog
            dialog.MyTitleGroupProperties = CType(properties.TitleGroupProperties.Clone, DocumentTitleGroupProperties)
            If dialog.ShowDialog(Me) <> DialogResult.OK Then Return
            properties.TitleGroupProperties = dialog.MyTitleGroupProperties
        End Using
        test.MyDocumentView.Rebuild()
    End Sub

    Private Sub MenuItemAnswerSheetTitleGroup_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItemAnswerSheetTitleGroup.Click
        Dim test As UTestDoc = ShowView(2)
        Dim properties As AnswerSheetProperties = test.MyAnswerSheetView.AnswerSheet.Properties
        Using dialog As New FormAnswerSheetTitleGroupDialog
            dialog.TitleGroupProperties = CType(properties.TitleGroupProperties.Clone, AnswerSheetTitleGroupProperties)
            If dialog.ShowDialog(Me) <> DialogResult.OK Then Return
            properties.TitleGroupProperties = dialog.TitleGroupProperties
        End Using
        test.MyAnswerSheetView.Rebuild()
    End Sub

    ''' <summary>
    ''' The view is rebuilt only when page setup ends with OK.
    ''' </summary>
    Private Sub MenuItemDocumentPageSetup_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItemDocumentPageSetup.Click
        Dim test As UTestDoc = ShowView(1)
        If test.MyDocumentView.Document.PageSetup() = DialogResult.OK Then test.MyDocumentView.Rebuild()
    End Sub

    Private Sub MenuItemAnswerSheetPageSetup_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItemAnswerSheetPageSetup.Click
        Dim test As UTestDoc = ShowView(2)
        If test.MyAnswerSheetView.AnswerSheet.PageSetup() = DialogResult.OK Then test.MyAnswerSheetView.Rebuild()
    End Sub

    ''' <summary>
    ''' ShowView switches to the view being printed before the print starts.
    ''' </summary>
    Private Sub MenuItemDocumentPrint_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItemDocumentPrint.Click
        ShowView(1).MyDocumentView.Document.Print()
    End Sub

    Private Sub MenuItemAnswerSheetPrint_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItemAnswerSheetPrint.Click
        ShowView(2).MyAnswerSheetView.AnswerSheet.Print()
    End Sub

    ''' <summary>
    ''' One handler serves both exports. The view index is 2 unless the sender is the document item.
    ''' A title of "Quiz.tst" suggests "Quiz" or "Quiz Answer Sheet". The export folder is offered
    ''' only if it still exists, and it is stored only after the user confirms.
    ''' </summary>
    Private Sub MenuItemPdf_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItemDocumentPdf.Click, MenuItemAnswerSheetPdf.Click
        Dim viewIndex As Integer = 2
        If sender Is MenuItemDocumentPdf Then viewIndex = 1
        Dim test As UTestDoc = ShowView(viewIndex)
        Using sfd As New SaveFileDialog
            sfd.DefaultExt = ".pdf"
            sfd.Filter = "PDF Document (*.pdf)|*.pdf"
            sfd.OverwritePrompt = True
            If Directory.Exists(AppSettings.ExportFolder) Then sfd.InitialDirectory = AppSettings.ExportFolder
            If sender Is MenuItemDocumentPdf Then sfd.FileName = Path.GetFileNameWithoutExtension(test.Title) Else sfd.FileName = Path.GetFileNameWithoutExtension(test.Title) & " Answer Sheet"
            If sfd.ShowDialog(Me) <> DialogResult.OK Then Return
            AppSettings.ExportFolder = Path.GetDirectoryName(sfd.FileName)
            If sender Is MenuItemDocumentPdf Then
                test.MyDocumentView.ExportPdf(sfd.FileName)
            Else
                test.MyAnswerSheetView.ExportPdf(sfd.FileName)
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Every open test reapplies its dictionary and automatic spell-check after the dialog closes,
    ''' whatever result it returned.
    ''' </summary>
    Private Sub MenuItemPreferences_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItemPreferences.Click
        Using dialog As New FormPreferences
            dialog.ShowDialog(Me)
        End Using
        For Each test As UTestDoc In _testDocs
            test.ChangeSpellingDictionary()
            test.ChangeAutoSpellCheck()
        Next
    End Sub

    ''' <summary>
    ''' The new size is stored only when the dialog ends with OK.
    ''' </summary>
    Private Sub MenuItemDefaultImageSize_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItemDefaultImageSize.Click
        Using dialog As New FormDefaultImageSize
            dialog.NumericUpDefaultSize.Value = AppSettings.DefaultImageImportSize
            If dialog.ShowDialog(Me) = DialogResult.OK Then AppSettings.DefaultImageImportSize = CInt(dialog.NumericUpDefaultSize.Value)
        End Using
    End Sub

    ''' <summary>
    ''' Builds the help path from the program folder plus HelpFile.
    ''' </summary>
    Private Sub MenuItemHelpTopics_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItemHelpTopics.Click
        Help.ShowHelp(Me, Application.StartupPath & HelpFile)
    End Sub

    Private Sub MenuItemUpdates_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItemUpdates.Click
        Using dialog As New FormUpdate
            dialog.ShowDialog(Me)
        End Using
    End Sub

    Private Sub MenuItemAbout_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItemAbout.Click
        Using dialog As New FormAbout
            dialog.ShowDialog(Me)
        End Using
    End Sub
#End Region

End Class
End Namespace
