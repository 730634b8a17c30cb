' Sets up and runs a user control for building an ordered list of test items. The constructor and
' the Load handler style the control, fill a tree of item kinds and size the list columns;
' clicking a kind or pressing space on it adds a new item after the current one. TestItems,
' CurrentDataItemIndex and CurrentUTestItem are the shared state that the add, navigation,
' list-row and command-state methods all read, and list rows are addressed by the same index as
' TestItems. m_blockListViewItemCheck is raised around list refreshes so row checks set by code
' aren't taken as user clicks. Dock widths and folder expansion go to and from
' FormWorkspace.AppSettings.
Imports DevComponents.DotNetBar
Imports DevComponents.AdvTree

Namespace ZallaLor.ValraVo
Partial Public Class UDesignView
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' The items shown in the list view, in display order; a list row and its item share one index.
    ''' DesignEdit swaps in a whole new collection through the setter.
    ''' </summary>
    Private _testItems As New TestItemCollection
    Friend Property TestItems() As TestItemCollection
        Get
            Return _testItems
        End Get
        Set(ByVal value As TestItemCollection)
            _testItems = value
        End Set
    End Property

    ''' <summary>
    ''' The editor for the item being shown. BindItemCommands, UnbindItemCommands and ChangeFontSize
    ''' return early while it is Nothing.
    ''' </summary>
    Public Property CurrentUTestItem() As UTestItem
        Get
            Return _currentUTestItem
        End Get
        Set(ByVal value As UTestItem)
            _currentUTestItem = value
        End Set
    End Property

    ''' <summary>
    ''' Zero-based position in TestItems and in the list rows. UpdateNavigationState shows it plus
    ''' one, so index 2 of 5 items reads "3 of 5".
    ''' </summary>
    Public Property CurrentDataItemIndex() As Integer
        Get
            Return _currentDataItemIndex
        End Get
        Set(ByVal value As Integer)
            _currentDataItemIndex = value
        End Set
    End Property

    Public Property IsLoadingFile() As Boolean
        Get
            Return _isLoadingFile
        End Get
        Set(ByVal value As Boolean)
            _isLoadingFile = value
        End Set
    End Property

    ''' <summary>
    ''' Starts True so the first showing draws the document; ToggleRedrawSwitches sets it back to
    ''' True after any design change.
    ''' </summary>
    Private _documentMustRedraw As Boolean = True
    Public Property DocumentMustRedraw() As Boolean
        Get
            Return _documentMustRedraw
        End Get
        Set(ByVal value As Boolean)
            _documentMustRedraw = value
        End Set
    End Property

    ''' <summary>
    ''' Starts True like the document flag and is set back to True by ToggleRedrawSwitches.
    ''' </summary>
    Private _answerSheetMustRedraw As Boolean = True
    Public Property AnswerSheetMustRedraw() As Boolean
        Get
            Return _answerSheetMustRedraw
        End Get
        Set(ByVal value As Boolean)
            _answerSheetMustRedraw = value
        End Set
    End Property

    ''' <summary>
    ''' Read-only from outside, but DesignEdit replaces the backing field with the dialog's edited
    ''' levels when it closes with OK.
    ''' </summary>
    Private _filterLevels As New FilterLevelCollection
    Public ReadOnly Property FilterLevels() As FilterLevelCollection
        Get
            Return _filterLevels
        End Get
    End Property

    ''' <summary>
    ''' Read-only from outside; DesignEdit replaces the backing field the same way as the levels.
    ''' </summary>
    Private _filterCategories As New FilterCategoryCollection
    Public ReadOnly Property FilterCategories() As FilterCategoryCollection
        Get
            Return _filterCategories
        End Get
    End Property

    Public Property BlockAddUndo() As Boolean
        Get
            Return _blockAddUndo
        End Get
        Set(ByVal value As Boolean)
            _blockAddUndo = value
        End Set
    End Property

    Private _undoRedo As New UndoRedo
    Public Property UndoRedo() As UndoRedo
        Get
            Return _undoRedo
        End Get
        Set(ByVal value As UndoRedo)
            _undoRedo = value
        End Set
    End Property

    ''' <summary>
    ''' Total kept as text, starting at "0"; DesignEdit takes it from the dialog and passes it on to
    ''' FormWorkspace.UpdateTotalMarks.
    ''' </summary>
    Private _totalMarks As String = "0"
    Public Property TotalMarks() As String
        Get
            Return _totalMarks
        End Get
        Set(ByVal value As String)
            _totalMarks = value
        End Set
    End Property

    Private _legacyDocumentFontsAndColors As New LegacyDocumentProperties
    Public ReadOnly Property LegacyDocumentFontsAndColors() As LegacyDocumentProperties
        Get
            Return _legacyDocumentFontsAndColors
        End Get
    End Property

    Private _legacyAnswerSheetFontsAndColors As New LegacyAnswerSheetProperties
    Public ReadOnly Property LegacyAnswerSheetFontsAndColors() As LegacyAnswerSheetProperties
        Get
            Return _legacyAnswerSheetFontsAndColors
        End Get
    End Property

    ''' <summary>
    ''' Starts True; while it stays True both Bar resize handlers return before writing widths, so
    ''' sizing done during setup doesn't overwrite the stored widths.
    ''' </summary>
    Private _isLoading As Boolean = True

#Region "Form Initialization"
    ''' <summary>
    ''' After InitializeComponent the control fills its parent and gets its fonts from GetSafeFont;
    ''' Bar2 copies Bar1's font and caption color, and the tree copies the toolbar font, so each
    ''' pair changes together.
    ''' </summary>
    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Me.Dock = DockStyle.Fill

        Me.Font = FontUtilities.GetSafeFont("Segoe UI", 8.25F, FontStyle.Regular)
        Me.ListViewDesignTestItems.Font = Me.Font
        Me.Bar1.Font = FontUtilities.GetSafeFont("Segoe UI", 11.25F, FontStyle.Regular)
        Me.Bar1.CaptionForeColor = Color.FromArgb(60, 60, 60)
        Me.Bar2.Font = Me.Bar1.Font
        Me.Bar2.CaptionForeColor = Me.Bar1.CaptionForeColor
        Me.ToolStrip1.Font = FontUtilities.GetSafeFont("Segoe UI", 9.75F, FontStyle.Regular)
        Me.TreeViewDesignItems.Font = Me.ToolStrip1.Font
    End Sub

    ''' <summary>
    ''' The tree is built first, then the column widths, then the position label and navigation
    ''' buttons are set from the current count and index.
    ''' </summary>
    Private Sub UDesignView_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        SetupActivitiesTreeView()
        ResizeListViewControls()
        UpdateNavigationState()
    End Sub

    ''' <summary>
    ''' Marks both the document and the answer sheet as needing a redraw before DoDesignChanged
    ''' runs, so both views see the change.
    ''' </summary>
    Public Sub ToggleRedrawSwitches()
        Me.DocumentMustRedraw = True
        Me.AnswerSheetMustRedraw = True
        DoDesignChanged()
    End Sub

    ''' <summary>
    ''' Hands the control's text-editing commands to the current item editor. UnbindItemCommands
    ''' clears the same set to Nothing, so a command added here must be cleared there too, or an
    ''' editor keeps it after unbinding.
    ''' </summary>
    Private Sub BindItemCommands()
        If Me.CurrentUTestItem Is Nothing Then Return

        Me.CurrentUTestItem.CommandCopyText = CommandCopyText
        Me.CurrentUTestItem.CommandCutText = CommandCutText
        Me.CurrentUTestItem.CommandPasteText = CommandPasteText
        Me.CurrentUTestItem.CommandPasteTextUnformatted = CommandPasteTextUnformatted
        Me.CurrentUTestItem.CommandPasteDropDown = CommandPasteDropDown

        Me.CurrentUTestItem.CommandFontBold = CommandFontBold
        Me.CurrentUTestItem.CommandFontItalic = CommandFontItalic
        Me.CurrentUTestItem.CommandFontUnderline = CommandFontUnderline
        Me.CurrentUTestItem.CommandFontSuperscript = CommandFontSuperscript
        Me.CurrentUTestItem.CommandFontSubscript = CommandFontSubscript
        Me.CurrentUTestItem.CommandFontClear = CommandFontClear
        Me.CurrentUTestItem.CommandFontColor = CommandFontColor
        Me.CurrentUTestItem.CommandFont = CommandFont
        Me.CurrentUTestItem.CommandQuickSymbols = CommandQuickSymbols
        Me.CurrentUTestItem.CommandCharacterMap = CommandCharacterMap
        Me.CurrentUTestItem.CommandThesaurus = CommandThesaurus
    End Sub

    ''' <summary>
    ''' Mirror of BindItemCommands, clearing every command it assigns.
    ''' </summary>
    Private Sub UnbindItemCommands()
        If Me.CurrentUTestItem Is Nothing Then Return

        Me.CurrentUTestItem.CommandCopyText = Nothing
        Me.CurrentUTestItem.CommandCutText = Nothing
        Me.CurrentUTestItem.CommandPasteText = Nothing
        Me.CurrentUTestItem.CommandPasteTextUnformatted = Nothing
        Me.CurrentUTestItem.CommandPasteDropDown = Nothing

        Me.CurrentUTestItem.CommandFontBold = Nothing
        Me.CurrentUTestItem.CommandFontItalic = Nothing
        Me.CurrentUTestItem.CommandFontUnderline = Nothing
        Me.CurrentUTestItem.CommandFontSuperscript = Nothing
        Me.CurrentUTestItem.CommandFontSubscript = Nothing
        Me.CurrentUTestItem.CommandFontClear = Nothing
        Me.CurrentUTestItem.CommandFontColor = Nothing
        Me.CurrentUTestItem.CommandFont = Nothing
        Me.CurrentUTestItem.CommandQuickSymbols = Nothing
        Me.CurrentUTestItem.CommandCharacterMap = Nothing
        Me.CurrentUTestItem.CommandThesaurus = Nothing
    End Sub

    ''' <summary>
    ''' Item commands need at least one item, the move commands need at least two, and paste needs
    ''' at least one item on the workspace clipboard. With one item and an empty clipboard, copy,
    ''' cut, delete and edit turn on while move up, move down and paste stay off.
    ''' </summary>
    Public Sub UpdateSelectionCommandState()
        If TestItems.Count > 0 Then
            Me.CommandCopyItem.Enabled = True
            Me.CommandCutItem.Enabled = True
            Me.CommandDeleteItem.Enabled = True
            Me.CommandDesignEdit.Enabled = True
            Me.ToolStripButtonDesignEdit.Enabled = True
            Me.CommandFind.Enabled = True
            Me.CommandSpelling.Enabled = True
            Me.CommandSymbols.Enabled = True
            Me.CommandRandomize.Enabled = True
        Else
            Me.CommandCopyItem.Enabled = False
            Me.CommandCutItem.Enabled = False
            Me.CommandDeleteItem.Enabled = False
            Me.CommandDesignEdit.Enabled = False
            Me.ToolStripButtonDesignEdit.Enabled = False
            Me.CommandFind.Enabled = False
            Me.CommandSpelling.Enabled = False
            Me.CommandSymbols.Enabled = False
            Me.CommandRandomize.Enabled = False
        End If

        If TestItems.Count > 1 Then
            Me.CommandMoveDown.Enabled = True
            Me.CommandMoveUp.Enabled = True
        Else
            Me.CommandMoveDown.Enabled = False
            Me.CommandMoveUp.Enabled = False
        End If

        If FormWorkspace.MyClipboardItems.Count > 0 Then
            Me.CommandPasteItem.Enabled = True
        Else
            Me.CommandPasteItem.Enabled = False
        End If
    End Sub

    Private Sub CommandFontGlobal_Executed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CommandFontGlobal.Executed
        ChangeFont()
    End Sub

    Private Sub CommandMoveUp_Executed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CommandMoveUp.Executed
        CreateMoveItemUpCommand()
    End Sub

    Private Sub CommandMoveDown_Executed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CommandMoveDown.Executed
        CreateMoveItemDownCommand()
    End Sub

    ''' <summary>
    ''' Has no Handles clause, so it runs only when attached to an event with AddHandler.
    ''' </summary>
    Private Sub CommandUndo_Executed(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Undo()
    End Sub

    ''' <summary>
    ''' Like the undo handler, this has no Handles clause and runs only through AddHandler.
    ''' </summary>
    Private Sub CommandRedo_Executed(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Redo()
    End Sub

    Private Sub CommandFind_Executed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CommandFind.Executed
        Search()
    End Sub

    Private Sub CommandSpelling_Executed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CommandSpelling.Executed
        SpellCheck()
    End Sub

    Private Sub CommandRandomize_Executed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CommandRandomize.Executed
        RandomizeItems()
    End Sub

    Private Sub CommandDesignEdit_Executed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CommandDesignEdit.Executed
        DesignEdit()
    End Sub

    Private Sub ToolStripButtonDesignEdit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButtonDesignEdit.Click
        DesignEdit()
    End Sub

    Private Sub ToolStripButtonSelectAll_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButtonSelectAll.Click
        SelectAll()
    End Sub

    Private Sub ToolStripButtonSelectActive_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButtonSelectActive.Click
        SelectActive()
    End Sub

    Private Sub ToolStripButtonSelectQuestions_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButtonSelectQuestions.Click
        SelectQuestions()
    End Sub

    ''' <summary>
    ''' Command state is refreshed after each of these item actions because each can change the item
    ''' count or the clipboard contents.
    ''' </summary>
    Private Sub CommandCopyItem_Executed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CommandCopyItem.Executed
        CopyItem()
        UpdateSelectionCommandState()
    End Sub

    Private Sub CommandCutItem_Executed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CommandCutItem.Executed
        CreateCutCommand()
        UpdateSelectionCommandState()
    End Sub

    Private Sub CommandPasteItem_Executed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CommandPasteItem.Executed
        CreateInsertCommand()
        UpdateSelectionCommandState()
    End Sub

    Private Sub CommandDeleteItem_Executed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CommandDeleteItem.Executed
        CreateDeleteCommand()
        UpdateSelectionCommandState()
    End Sub

    ''' <summary>
    ''' Forwards the size to the current editor and does nothing when there is none.
    ''' </summary>
    Public Sub ChangeFontSize(ByVal fontSize As Single)
        If Me.CurrentUTestItem Is Nothing Then Return
        Me.CurrentUTestItem.ChangeFontSize(fontSize)
    End Sub

    ''' <summary>
    ''' Each navigation handler checks the index can move, finishes the current item with
    ''' RefreshItem and UpdateCurrentUTestItem before the index changes, then selects and shows the
    ''' new row and puts focus on the toolbar. Here, index 0 already counts as first, so nothing
    ''' happens.
    ''' </summary>
    Private Sub ButtonNavigateFirst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNavigateFirst.Click
        If Me.CurrentDataItemIndex > 0 Then
            Me.CurrentUTestItem.RefreshItem()
            UpdateCurrentUTestItem()
            Me.CurrentDataItemIndex = 0
            UpdateListView()
            Me.ToolStrip1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Steps back one; at index 0 the guard stops it.
    ''' </summary>
    Private Sub ButtonNavigatePrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNavigatePrevious.Click
        If Me.CurrentDataItemIndex > 0 Then
            Me.CurrentUTestItem.RefreshItem()
            UpdateCurrentUTestItem()
            Me.CurrentDataItemIndex -= 1
            UpdateListView()
            Me.ToolStrip1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Steps forward one; with 4 items and index 3, the test 3 &lt; 3 fails and nothing happens.
    ''' </summary>
    Private Sub ButtonNavigateNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNavigateNext.Click
        If Me.CurrentDataItemIndex < (Me.TestItems.Count - 1) Then
            Me.CurrentUTestItem.RefreshItem()
            UpdateCurrentUTestItem()
            Me.CurrentDataItemIndex += 1
            UpdateListView()
            Me.ToolStrip1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Jumps to Count - 1; when already there, the same guard as Next stops it.
    ''' </summary>
    Private Sub ButtonNavigateLast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNavigateLast.Click
        If Me.CurrentDataItemIndex < (Me.TestItems.Count - 1) Then
            Me.CurrentUTestItem.RefreshItem()
            UpdateCurrentUTestItem()
            Me.CurrentDataItemIndex = Me.TestItems.Count - 1
            UpdateListView()
            Me.ToolStrip1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' With no items the labels read "0 of 0" and blank. The question number and type labels are
    ''' filled only while an editor is current, and the thesaurus command is turned off then. With
    ''' fewer than two items all four buttons are off. Otherwise first and previous turn off at
    ''' index 0 and next and last turn off at the final index; for 3 items at index 2 the label
    ''' reads "3 of 3" and only first and previous stay on.
    ''' </summary>
    Private Sub UpdateNavigationState()
        If Me.TestItems.Count = 0 Then
            Me.ToolStripLabelNavigatePosition.Text = "0 of 0"
            Me.ToolStripLabelNavigateQuestion.Text = String.Empty
            Me.ToolStripLabelItemType.Text = String.Empty
        Else
            Me.ToolStripLabelNavigatePosition.Text = (Me.CurrentDataItemIndex + 1) & " of " & Me.TestItems.Count

            If Me.CurrentUTestItem IsNot Nothing Then
                Me.ToolStripLabelNavigateQuestion.Text = "Number " & Me.TestItems(Me.CurrentDataItemIndex).QuestionNumber
                Me.ToolStripLabelItemType.Text = Me.TestItems(Me.CurrentDataItemIndex).MyTypeAndCount
                If Me.CommandThesaurus IsNot Nothing Then
                    Me.CommandThesaurus.Enabled = False
                End If
            End If
        End If

        If Me.TestItems.Count < 2 Then
            Me.ButtonNavigateFirst.Enabled = False
            Me.ButtonNavigatePrevious.Enabled = False
            Me.ButtonNavigateNext.Enabled = False
            Me.ButtonNavigateLast.Enabled = False
        Else
            Me.ButtonNavigateFirst.Enabled = True
            Me.ButtonNavigatePrevious.Enabled = True
            Me.ButtonNavigateNext.Enabled = True
            Me.ButtonNavigateLast.Enabled = True

            If Me.CurrentDataItemIndex = 0 Then
                Me.ButtonNavigateFirst.Enabled = False
                Me.ButtonNavigatePrevious.Enabled = False
            End If
            If Me.CurrentDataItemIndex = Me.TestItems.Count - 1 Then
                Me.ButtonNavigateNext.Enabled = False
                Me.ButtonNavigateLast.Enabled = False
            End If
        End If
    End Sub
#End Region

#Region "Designer Methods"
    ''' <summary>
    ''' Restores the two dock widths from the settings; the Bar resize handlers write them back once
    ''' _isLoading is False.
    ''' </summary>
    Public Sub LoadDocking()
        Me.DockContainerItem1.Width = FormWorkspace.AppSettings.DesignViewOptionsWidth
        Me.DockContainerItem2.Width = FormWorkspace.AppSettings.DesignViewItemSelectionWidth
    End Sub

    Private Sub Bar1_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Bar1.Resize
        If _isLoading = True Then
            Return
        End If

        ' Stores the new width so LoadDocking can restore it next time.
        FormWorkspace.AppSettings.DesignViewOptionsWidth = Me.DockContainerItem1.Width
    End Sub

    Private Sub Bar1_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles Bar1.MouseDown
        ' Puts the cursor back to the default arrow when a Bar is pressed.
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub Bar2_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Bar2.Resize
        If _isLoading = True Then
            Return
        End If

        FormWorkspace.AppSettings.DesignViewItemSelectionWidth = Me.DockContainerItem2.Width
    End Sub

    Private Sub Bar2_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles Bar2.MouseDown
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Builds two folders of item kinds. Each leaf's text is the key that AddItem matches in its
    ''' Select Case, so renaming a node means changing that Case string too. The folder texts are
    ''' also compared in SetTreeViewExpandedStatus, SaveTreeViewExpandedStatus and the click and key
    ''' handlers, which skip folders.
    ''' </summary>
    Private Sub SetupActivitiesTreeView()
        ' Categories Style
        Dim cStyleC As New ElementStyle
        cStyleC.Font = FontUtilities.GetSafeFont("Segoe UI", 9.75F, FontStyle.Bold)
        cStyleC.TextColor = Color.FromArgb(100, 100, 100)

        ' Menu Item Style
        Dim menuItemStyle As New ElementStyle
        menuItemStyle.Font = FontUtilities.GetSafeFont("Segoe UI", 9.75F, FontStyle.Regular)
        menuItemStyle.TextColor = Color.FromArgb(18, 90, 170)

        ' Question items
        Dim folderNode As New Node("Question Items")
        folderNode.Style = cStyleC
        Dim itemNode As New Node("Diagram")
        itemNode.Style = menuItemStyle
        folderNode.Nodes.Add(itemNode)
        itemNode = New Node("Fill-in-the-Blanks")
        itemNode.Style = menuItemStyle
        folderNode.Nodes.Add(itemNode)
        itemNode = New Node("List")
        itemNode.Style = menuItemStyle
        folderNode.Nodes.Add(itemNode)
        itemNode = New Node("List with Prompts")
        itemNode.Style = menuItemStyle
        folderNode.Nodes.Add(itemNode)
        itemNode = New Node("Long Answer")
        itemNode.Style = menuItemStyle
        folderNode.Nodes.Add(itemNode)
        itemNode = New Node("Matching")
        itemNode.Style = menuItemStyle
        folderNode.Nodes.Add(itemNode)
        itemNode = New Node("Multiple Choice")
        itemNode.Style = menuItemStyle
        folderNode.Nodes.Add(itemNode)
        itemNode = New Node("Order")
        itemNode.Style = menuItemStyle
        folderNode.Nodes.Add(itemNode)
        itemNode = New Node("Short Answer")
        itemNode.Style = menuItemStyle
        folderNode.Nodes.Add(itemNode)
        itemNode = New Node("True False")
        itemNode.Style = menuItemStyle
        folderNode.Nodes.Add(itemNode)
        TreeViewDesignItems.Nodes.Add(folderNode)

        ' Design items
        folderNode = New Node("Design Items")
        folderNode.Style = cStyleC
        itemNode = New Node("Divider")
        itemNode.Style = menuItemStyle
        folderNode.Nodes.Add(itemNode)
        itemNode = New Node("Instructions")
        itemNode.Style = menuItemStyle
        folderNode.Nodes.Add(itemNode)
        itemNode = New Node("Numbering Restart")
        itemNode.Style = menuItemStyle
        folderNode.Nodes.Add(itemNode)
        itemNode = New Node("Page Break")
        itemNode.Style = menuItemStyle
        folderNode.Nodes.Add(itemNode)
        itemNode = New Node("Picture")
        itemNode.Style = menuItemStyle
        folderNode.Nodes.Add(itemNode)
        itemNode = New Node("Section Title")
        itemNode.Style = menuItemStyle
        folderNode.Nodes.Add(itemNode)
        itemNode = New Node("Text Block")
        itemNode.Style = menuItemStyle
        folderNode.Nodes.Add(itemNode)
        TreeViewDesignItems.Nodes.Add(folderNode)

        ' Restore the saved expanded state
        SetTreeViewExpandedStatus()
    End Sub

    ''' <summary>
    ''' Builds the same folders and leaves as SetupActivitiesTreeView, but Diagram,
    ''' Fill-in-the-Blanks and Long Answer get the grey itemsStyle2 instead of the blue item style.
    ''' </summary>
    Private Sub SetupLimitedActivitiesTreeView()
        ' Categories Style
        Dim foldersStyle As New ElementStyle
        foldersStyle.Font = FontUtilities.GetSafeFont("Segoe UI", 9.75F, FontStyle.Bold)
        foldersStyle.TextColor = Color.FromArgb(100, 100, 100)

        ' Menu Item Style
        Dim itemsStyle As New ElementStyle
        itemsStyle.Font = FontUtilities.GetSafeFont("Segoe UI", 9.75F, FontStyle.Regular)
        itemsStyle.TextColor = Color.FromArgb(18, 90, 170)

        Dim itemsStyle2 As New ElementStyle
        itemsStyle2.Font = FontUtilities.GetSafeFont("Segoe UI", 9.75F, FontStyle.Regular)
        itemsStyle2.TextColor = Color.FromArgb(80, 80, 80)

        Dim qf As New Node("Question Items")
        qf.Style = foldersStyle
        Dim n As New Node("Diagram")
        n.Style = itemsStyle2
        qf.Nodes.Add(n)
        n = New Node("Fill-in-the-Blanks")
        n.Style = itemsStyle2
        qf.Nodes.Add(n)
        n = New Node("List")
        n.Style = itemsStyle
        qf.Nodes.Add(n)
        n = New Node("List with Prompts")
        n.Style = itemsStyle
        qf.Nodes.Add(n)
        n = New Node("Long Answer")
        n.Style = itemsStyle2
        qf.Nodes.Add(n)
        n = New Node("Matching")
        n.Style = itemsStyle
        qf.Nodes.Add(n)
        n = New Node("Multiple Choice")
        n.Style = itemsStyle
        qf.Nodes.Add(n)
        n = New Node("Order")
        n.Style = itemsStyle
        qf.Nodes.Add(n)
        n = New Node("Short Answer")
        n.Style = itemsStyle
        qf.Nodes.Add(n)
        n = New Node("True False")
        n.Style = itemsStyle
        qf.Nodes.Add(n)
        Me.TreeViewDesignItems.Nodes.Add(qf)

        qf = New Node("Design Items")
        qf.Style = foldersStyle
        n = New Node("Divider")
        n.Style = itemsStyle
        qf.Nodes.Add(n)
        n = New Node("Instructions")
        n.Style = itemsStyle
        qf.Nodes.Add(n)
        n = New Node("Numbering Restart")
        n.Style = itemsStyle
        qf.Nodes.Add(n)
        n = New Node("Page Break")
        n.Style = itemsStyle
        qf.Nodes.Add(n)
        n = New Node("Picture")
        n.Style = itemsStyle
        qf.Nodes.Add(n)
        n = New Node("Section Title")
        n.Style = itemsStyle
        qf.Nodes.Add(n)
        n = New Node("Text Block")
        n.Style = itemsStyle
        qf.Nodes.Add(n)
        Me.TreeViewDesignItems.Nodes.Add(qf)

        ' Restore the saved expanded state
        SetTreeViewExpandedStatus()
    End Sub

    ''' <summary>
    ''' Nodes are found by text: "Question Items" follows Folder1IsExpanded and "Design Items"
    ''' follows Folder2IsExpanded; nodes with any other text are left as they are.
    ''' </summary>
    Private Sub SetTreeViewExpandedStatus()
        For Each node As Node In Me.TreeViewDesignItems.Nodes
            If node.Text = "Question Items" Then
                If FormWorkspace.AppSettings.DesignItemsFolders.Folder1IsExpanded Then
                    node.Expand()
                Else
                    node.Collapse()
                End If
            End If
            If node.Text = "Design Items" Then
                If FormWorkspace.AppSettings.DesignItemsFolders.Folder2IsExpanded Then
                    node.Expand()
                Else
                    node.Collapse()
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Writes the current expanded state back under the same text-to-setting pairing that
    ''' SetTreeViewExpandedStatus reads.
    ''' </summary>
    Public Sub SaveTreeViewExpandedStatus()
        For Each node As Node In Me.TreeViewDesignItems.Nodes
            If node.Text = "Question Items" Then
                FormWorkspace.AppSettings.DesignItemsFolders.Folder1IsExpanded = node.Expanded
            End If
            If node.Text = "Design Items" Then
                FormWorkspace.AppSettings.DesignItemsFolders.Folder2IsExpanded = node.Expanded
            End If
        Next
    End Sub

    Private Sub TreeViewDesignItems_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TreeViewDesignItems.KeyUp
        ' Add the item if the space bar is pressed.
        If e.KeyCode = Keys.Space Then
            ' Nothing is added when no node is selected or when the selection is one of the two
            ' folders.
            Dim node As Node = TreeViewDesignItems.SelectedNode
            If node IsNot Nothing AndAlso node.Text <> "Question Items" AndAlso node.Text <> "Design Items" Then
                AddItem(node.Text)
            End If
        End If
    End Sub

    Private Sub TreeViewDesignItems_NodeClick(ByVal sender As System.Object, ByVal e As DevComponents.AdvTree.TreeNodeMouseEventArgs) Handles TreeViewDesignItems.NodeClick
        ' Only a left click adds an item, and a click on either folder is ignored.
        If e.Button = MouseButtons.Left Then
            If e.Node.Text <> "Question Items" AndAlso e.Node.Text <> "Design Items" Then
                AddItem(e.Node.Text)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds another item of the kind selected in the tree, using the same folder check as the click
    ''' and key handlers.
    ''' </summary>
    Public Sub RepeatAddItem()
        Dim node As Node = TreeViewDesignItems.SelectedNode
        If node IsNot Nothing Then
            If node.Text <> "Question Items" AndAlso node.Text <> "Design Items" Then
                AddItem(node.Text)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The new item always goes right after the current one. With 3 items at index 1, the index
    ''' becomes 2 and the item is inserted at position 2, pushing the old item there to 3. With an
    ''' empty list it is added and the index becomes 0. UpdateCurrentUTestItem runs before the
    ''' insert so pending edits belong to the item being left.
    ''' </summary>
    Private Sub AddItem(ByVal itemName As String)
        ' CREATE THE NEW ITEM 
        Dim item As TestItem = Nothing
        ' Stop any unfinished editing
        UpdateCurrentUTestItem()
        ' Add the item
        Select Case itemName
            Case "Fill-in-the-Blanks"
                item = New ItemFillBlank
            Case "List"
                item = New ItemList
            Case "List with Prompts"
                item = New ItemListWithPrompts
            Case "Long Answer"
                item = New ItemLongAnswer
            Case "Matching"
                item = New ItemMatching
            Case "Multiple Choice"
                item = New ItemMultipleChoice
            Case "Order"
                item = New ItemOrder
            Case "Short Answer"
                item = New ItemShortAnswer
            Case "True False"
                item = New ItemTrueFalse
            Case "Diagram"
                item = New ItemDiagram
            Case "Divider"
                item = New ItemDivider
            Case "Instructions"
                item = New ItemInstructions
            Case "Text Block"
                item = New ItemTextBlock
            Case "Picture"
                item = New ItemPicture
            Case "Section Title"
                item = New ItemSectionTitle
            Case "Page Break"
                item = New ItemPageBreak
            Case "Numbering Restart"
                item = New ItemNumbering
        End Select

        ' ADD ITEM AT THE CURRENT INDEX 
        If TestItems.Count > 0 Then
            ' Incrementing first makes Insert place the new item after the current one, and leaves
            ' it as the current item.
            CurrentDataItemIndex += 1
            Me.TestItems.Insert(CurrentDataItemIndex, item)
        Else
            Me.TestItems.Add(item)
            CurrentDataItemIndex = 0
        End If

        ' REFRESH DISPLAY
        m_blockListViewItemCheck = True
        ResetQuestionNumbers()
        SetTotalMarks()
        UpdateItemTypeCounts()
        ShowItem(True)
        RefreshList()
        ToggleRedrawSwitches()
        m_blockListViewItemCheck = False
    End Sub
#End Region

#Region "ListView Methods"
    ''' <summary>
    ''' Columns 0 to 7 get fixed widths, and column 8, which holds the item text, gets the full list
    ''' width. The list must have at least nine columns.
    ''' </summary>
    Private Sub ResizeListViewControls()
        Me.ListViewDesignTestItems.Columns(0).Width = 45
        Me.ListViewDesignTestItems.Columns(1).Width = 45
        Me.ListViewDesignTestItems.Columns(2).Width = 70
        Me.ListViewDesignTestItems.Columns(3).Width = 120
        Me.ListViewDesignTestItems.Columns(4).Width = 45
        Me.ListViewDesignTestItems.Columns(5).Width = 45
        Me.ListViewDesignTestItems.Columns(6).Width = 70
        Me.ListViewDesignTestItems.Columns(7).Width = 70
        Me.ListViewDesignTestItems.Columns(8).Width = Me.ListViewDesignTestItems.Width
    End Sub

    ''' <summary>
    ''' The dialog gets Clone and DeepClone results rather than the control's own collections. Only
    ''' on OK are its results cloned back, the marks passed to the workspace, and the view refreshed
    ''' and marked for redraw; on any other result nothing here changes.
    ''' </summary>
    Private Sub DesignEdit()
        Using f As New FormTestDesign
        ' Stop any unfinished editing
        UpdateCurrentUTestItem()

        ' Load data
        f.OriginalTestItems = DirectCast(Me.TestItems.Clone, TestItemCollection)
        f.FilterLevels = DirectCast(Utilities.DeepClone(Me.FilterLevels), FilterLevelCollection)
        f.FilterCategories = DirectCast(Utilities.DeepClone(Me.FilterCategories), FilterCategoryCollection)

        Dim result As DialogResult = f.ShowDialog()
        If result = Windows.Forms.DialogResult.OK Then
            ' UpdateData runs before ModifiedTestItems, FilterLevels, FilterCategories and
            ' TotalMarks are read from the dialog.
            f.UpdateData()
            Me.TestItems = DirectCast(f.ModifiedTestItems.Clone, TestItemCollection)
            _filterLevels = DirectCast(Utilities.DeepClone(f.FilterLevels), FilterLevelCollection)
            _filterCategories = DirectCast(Utilities.DeepClone(f.FilterCategories), FilterCategoryCollection)
            Me.TotalMarks = f.TotalMarks
            FormWorkspace.UpdateTotalMarks(TotalMarks)
            ShowItem(True)
            RefreshList()
            ResetActiveForeColor()
            ToggleRedrawSwitches()
        End If
        End Using
    End Sub

    ''' <summary>
    ''' Clears the selection, selects and scrolls to the row at CurrentDataItemIndex, then shows
    ''' that item. The index must be within the list rows, or the Items lookup throws.
    ''' </summary>
    Private Sub UpdateListView()
        Me.ListViewDesignTestItems.SelectedItems.Clear()
        Me.ListViewDesignTestItems.Items(Me.CurrentDataItemIndex).Selected = True
        Me.ListViewDesignTestItems.EnsureVisible(Me.CurrentDataItemIndex)
        ShowItem(False)
    End Sub

    ''' <summary>
    ''' Returns without change when the list has no rows or the index is out of range, which shows
    ''' up as the caught ArgumentOutOfRangeException.
    ''' </summary>
    Private Sub UpdateListValue(ByVal index As Integer)
        Dim item As ListViewItem = Nothing

        If Me.ListViewDesignTestItems.Items.Count > 0 Then
            Try
                item = Me.ListViewDesignTestItems.Items(index)
            Catch ex As ArgumentOutOfRangeException
                Return
            End Try
        Else
            Return
        End If

        ' Showing the item's active state is no check click, so ItemCheck leaves it alone.
        m_blockListViewItemCheck = True
        ' IsQuestion decides the cast, so a question item must be a TestQuestionItem and any other
        ' item a TestDesignItem, or DirectCast throws. Question rows fill number, type, marks,
        ' level, category, picture and text with returns stripped. Design rows blank those
        ' question columns and show only type and picture.
        If TestItems(index).IsQuestion Then
            Dim qItem As TestQuestionItem = DirectCast(TestItems(index), TestQuestionItem)
            item.Checked = qItem.IsActive
            item.SubItems(2).Text = qItem.QuestionNumber.ToString
            item.SubItems(3).Text = qItem.MyTypeAndCount
            item.SubItems(4).Text = qItem.MarksValue
            item.SubItems(5).Text = qItem.Level
            item.SubItems(6).Text = qItem.Category
            item.SubItems(7).Text = qItem.HasPicture
            item.SubItems(8).Text = Utilities.StripReturns(qItem.TextString1.Trim)
        Else
            Dim dItem As TestDesignItem = DirectCast(TestItems(index), TestDesignItem)
            item.Checked = dItem.IsActive
            item.SubItems(2).Text = String.Empty
            item.SubItems(3).Text = dItem.MyType
            item.SubItems(4).Text = String.Empty
            item.SubItems(5).Text = String.Empty
            item.SubItems(6).Text = String.Empty
            item.SubItems(7).Text = dItem.HasPicture
            item.SubItems(8).Text = String.Empty
        End If
        ' Cleared only after every column is written, so the Checked change above stays under the
        ' block.
        m_blockListViewItemCheck = False
    End Sub
#End Region

End Class
End Namespace
