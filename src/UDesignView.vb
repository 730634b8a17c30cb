' Declares the designer half of a user control built from a ListView with column headers, an
' AdvTree, DotNetBar dock sites, bars and panels, a set of DotNetBar Command objects, and two tool
' strips with navigation and selection buttons. Dispose is the one method here, and its order
' matters: it disposes the designer's components, detaches this control's handlers from the
' current item, unbinds the item commands, and then disposes the helper objects the control holds.
' The remaining fields are Boolean flags, integer counters, the current item with its index, and
' an event for outside subscribers.
Imports ZallaLor.ValraVo.EventArguments
Imports DevComponents.AdvTree
Imports DevComponents.DotNetBar

Namespace ZallaLor.ValraVo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class UDesignView
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes MyBase.Dispose run even if detaching handlers or disposing a helper
        ' throws, so the base UserControl still releases its window handle and child controls.
        Try
            ' When disposing is False, only the base cleanup in Finally runs, because other
            ' managed objects must not be touched during finalization.
            If disposing Then
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
                ' The field is tested but the handlers are removed through the CurrentUTestItem
                ' property. This must happen before the item is disposed below, so the item cannot
                ' raise UpdateItem, ItemChanged or the other events into a control that is being
                ' torn down.
                If Not _currentUTestItem Is Nothing Then
                    RemoveHandler CurrentUTestItem.UpdateItem, AddressOf UpdateItem
                    RemoveHandler CurrentUTestItem.UpdateFilters, AddressOf UpdateFilters
                    RemoveHandler CurrentUTestItem.UpdateMarks, AddressOf UpdateMarks
                    RemoveHandler CurrentUTestItem.ItemChanged, AddressOf ItemChanged
                    RemoveHandler CurrentUTestItem.PictureChanged, AddressOf PictureChanged
                    RemoveHandler CurrentUTestItem.AnswerPictureChanged, AddressOf AnswerPictureChanged
                    RemoveHandler CurrentUTestItem.RunSpellCheck, AddressOf RunSpellCheck
                    RemoveHandler CurrentUTestItem.UpdateNumbering, AddressOf UpdateNumbering
                End If
                ' Runs after the item handlers are removed and before the owned objects are
                ' disposed, so no command is left bound to a disposed object.
                UnbindItemCommands()
                ' Each owned helper is null-checked on its own, so a control disposed before some
                ' of them were created still finishes cleanup without a NullReferenceException.
                If _filterCategories IsNot Nothing Then _filterCategories.Dispose()
                If _filterLevels IsNot Nothing Then _filterLevels.Dispose()
                If _legacyAnswerSheetFontsAndColors IsNot Nothing Then _legacyAnswerSheetFontsAndColors.Dispose()
                If _legacyDocumentFontsAndColors IsNot Nothing Then _legacyDocumentFontsAndColors.Dispose()
                If _undoRedo IsNot Nothing Then _undoRedo.Dispose()
                ' The current item is disposed only after all eight of its events have been
                ' detached above.
                If _currentUTestItem IsNot Nothing Then _currentUTestItem.Dispose()
                ' _testItems is disposed last, after the current item it may contain.
                If _testItems IsNot Nothing Then _testItems.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses attach to this ListView. Its seven column headers are
    ''' declared on the following lines.
    ''' </summary>
    Friend WithEvents ListViewDesignTestItems As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeaderItemNumber As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeaderQuestionNumber As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeaderType As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeaderMarks As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeaderLevel As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeaderCategory As System.Windows.Forms.ColumnHeader
    ''' <summary>
    ''' Manages the dock sites, bars and dock containers declared below.
    ''' </summary>
    Friend WithEvents DotNetBarManager1 As DevComponents.DotNetBar.DotNetBarManager
    Friend WithEvents DockSite4 As DevComponents.DotNetBar.DockSite
    Friend WithEvents DockSite1 As DevComponents.DotNetBar.DockSite
    Friend WithEvents Bar2 As DevComponents.DotNetBar.Bar
    Friend WithEvents PanelDockContainer2 As DevComponents.DotNetBar.PanelDockContainer
    Friend WithEvents DockContainerItem2 As DevComponents.DotNetBar.DockContainerItem
    Friend WithEvents PanelItemsBase As DevComponents.DotNetBar.PanelEx
    Friend WithEvents DockSite2 As DevComponents.DotNetBar.DockSite
    Friend WithEvents Bar1 As DevComponents.DotNetBar.Bar
    Friend WithEvents PanelDockContainer1 As DevComponents.DotNetBar.PanelDockContainer
    Friend WithEvents DockContainerItem1 As DevComponents.DotNetBar.DockContainerItem
    Friend WithEvents DockSite3 As DevComponents.DotNetBar.DockSite
    Friend WithEvents DockSite5 As DevComponents.DotNetBar.DockSite
    Friend WithEvents DockSite6 As DevComponents.DotNetBar.DockSite
    Friend WithEvents DockSite7 As DevComponents.DotNetBar.DockSite
    Friend WithEvents DockSite8 As DevComponents.DotNetBar.DockSite
    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents PanelEx2 As DevComponents.DotNetBar.PanelEx
    ''' <summary>
    ''' Command objects declared WithEvents, so their events can be handled here. They are the kind
    ''' of bindings that UnbindItemCommands in Dispose releases.
    ''' </summary>
    Friend WithEvents CommandCopyText As DevComponents.DotNetBar.Command
    Friend WithEvents CommandCutText As DevComponents.DotNetBar.Command
    Friend WithEvents CommandPasteText As DevComponents.DotNetBar.Command
    Friend WithEvents CommandFont As DevComponents.DotNetBar.Command
    Friend WithEvents CommandFontBold As DevComponents.DotNetBar.Command
    Friend WithEvents CommandFontItalic As DevComponents.DotNetBar.Command
    Friend WithEvents CommandFontUnderline As DevComponents.DotNetBar.Command
    Friend WithEvents CommandFontSuperscript As DevComponents.DotNetBar.Command
    Friend WithEvents CommandFontSubscript As DevComponents.DotNetBar.Command
    Friend WithEvents CommandFontClear As DevComponents.DotNetBar.Command
    Friend WithEvents CommandFontColor As DevComponents.DotNetBar.Command
    Friend WithEvents CommandMoveUp As DevComponents.DotNetBar.Command
    Friend WithEvents CommandMoveDown As DevComponents.DotNetBar.Command
    Friend WithEvents CommandDeleteItem As DevComponents.DotNetBar.Command
    Friend WithEvents CommandCutItem As DevComponents.DotNetBar.Command
    Friend WithEvents CommandCopyItem As DevComponents.DotNetBar.Command
    Friend WithEvents CommandPasteItem As DevComponents.DotNetBar.Command
    Friend WithEvents CommandRandomize As DevComponents.DotNetBar.Command
    Friend WithEvents CommandFind As DevComponents.DotNetBar.Command
    Friend WithEvents CommandSpelling As DevComponents.DotNetBar.Command
    Friend WithEvents CommandThesaurus As DevComponents.DotNetBar.Command
    Friend WithEvents PanelItems As DevComponents.DotNetBar.PanelEx
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    ''' <summary>
    ''' Navigation buttons on ToolStrip1, with a label between them for the position text.
    ''' </summary>
    Friend WithEvents ButtonNavigateFirst As System.Windows.Forms.ToolStripButton
    Friend WithEvents ButtonNavigatePrevious As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripLabelNavigatePosition As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ButtonNavigateNext As System.Windows.Forms.ToolStripButton
    Friend WithEvents ButtonNavigateLast As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripLabelNavigateQuestion As System.Windows.Forms.ToolStripLabel
    Friend WithEvents CommandFontGlobal As DevComponents.DotNetBar.Command
    Friend WithEvents CommandQuickSymbols As DevComponents.DotNetBar.Command
    Friend WithEvents CommandCharacterMap As DevComponents.DotNetBar.Command
    Friend WithEvents ColumnHeaderQuestion As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeaderHasPicture As System.Windows.Forms.ColumnHeader
    Friend WithEvents CommandDesignEdit As DevComponents.DotNetBar.Command
    Friend WithEvents PanelEx3 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    ''' <summary>
    ''' Second tool strip, with an edit button, an item-type label, and
    ''' select-active/select-all/select-questions buttons split by separators.
    ''' </summary>
    Friend WithEvents ToolStripButtonDesignEdit As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripLabelItemType As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ColumnHeaderActive As System.Windows.Forms.ColumnHeader
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CommandSymbols As DevComponents.DotNetBar.Command
    Friend WithEvents ToolStripButtonSelectActive As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonSelectAll As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CommandPasteDropDown As DevComponents.DotNetBar.Command
    Friend WithEvents CommandPasteTextUnformatted As DevComponents.DotNetBar.Command
    Friend WithEvents ToolStripButtonSelectQuestions As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' AdvTree view of the design items, drawn with NodeConnector1 and ElementStyle1.
    ''' </summary>
    Friend WithEvents TreeViewDesignItems As DevComponents.AdvTree.AdvTree
    Friend WithEvents NodeConnector1 As DevComponents.AdvTree.NodeConnector
    Friend WithEvents ElementStyle1 As DevComponents.DotNetBar.ElementStyle

#Region "Variables"
    ''' <summary>
    ''' Boolean fields start as False, so nothing is blocked until code sets these flags.
    ''' </summary>
    Private m_blockListViewItemCheck As Boolean
    Private m_blockShowItem As Boolean
    Private m_blockSelectionEvent As Boolean
    ''' <summary>
    ''' Integer counters start at 0 when the control is constructed, and nothing in Dispose resets
    ''' them.
    ''' </summary>
    Private m_fillInTheBlanksCount As Integer
    Private m_listCount As Integer
    Private m_listWithPromptsCount As Integer
    Private m_longAnswerCount As Integer
    Private m_matchingCount As Integer
    Private m_multipleChoiceCount As Integer
    Private m_orderCount As Integer
    Private m_shortAnswerCount As Integer
    Private m_trueFalseCount As Integer
    Private m_diagramCount As Integer
    Private m_dividerCount As Integer
    Private m_instructionsCount As Integer
    Private m_pictureCount As Integer
    Private m_textBlockCount As Integer
    Private m_sectionTitleCount As Integer
    Private m_pageBreakCount As Integer
    Private m_numberingCount As Integer

    ''' <summary>
    ''' Declared with EventHandler(Of MyEventArgs), so each subscriber receives the sender and a
    ''' MyEventArgs instance.
    ''' </summary>
    Public Event OnDesignChanged As EventHandler(Of ZallaLor.ValraVo.EventArguments.MyEventArgs)

    ''' <summary>
    ''' The control holds and disposes this item, and its eight event subscriptions are removed in
    ''' Dispose before Dispose is called on it.
    ''' </summary>
    Private _currentUTestItem As UTestItem
    ''' <summary>
    ''' Starts at 0 like any Integer field. Zero is also a valid first index, so it does not by
    ''' itself show that an item is selected.
    ''' </summary>
    Private _currentDataItemIndex As Integer
    ''' <summary>
    ''' Starts as False.
    ''' </summary>
    Private _isLoadingFile As Boolean

    ''' <summary>
    ''' Starts as False. _undoRedo, which Dispose also releases, is disposed separately from this
    ''' flag.
    ''' </summary>
    Private _blockAddUndo As Boolean

#End Region
End Class
End Namespace
