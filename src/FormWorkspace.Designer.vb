Namespace ZallaLor.ValraVo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormWorkspace
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing Then
                If components IsNot Nothing Then components.Dispose()
                If _testDocs IsNot Nothing Then _testDocs.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.MenuStripMain = New System.Windows.Forms.MenuStrip
        Me.MenuItemFile = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItemNew = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItemOpen = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItemOpenLegacy = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItemRecent = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.MenuItemSave = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItemSaveAs = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItemClose = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.MenuItemExit = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItemDocument = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItemDocumentHeader = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItemDocumentFooter = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItemDocumentTitleGroup = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.MenuItemDocumentPageSetup = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItemDocumentPrint = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItemDocumentPdf = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItemAnswerSheet = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItemAnswerSheetHeader = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItemAnswerSheetFooter = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItemAnswerSheetTitleGroup = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.MenuItemAnswerSheetPageSetup = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItemAnswerSheetPrint = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItemAnswerSheetPdf = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItemTools = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItemPreferences = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItemDefaultImageSize = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItemHelp = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItemHelpTopics = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItemUpdates = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItemAbout = New System.Windows.Forms.ToolStripMenuItem
        Me.BarItems = New DevComponents.DotNetBar.Bar
        Me.ButtonItemUndo = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItemRedo = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItemCutItem = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItemCopyItem = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItemPasteItem = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItemDeleteItem = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItemMoveUp = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItemMoveDown = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItemRepeatAdd = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItemImport = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItemRandomize = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItemDesignEdit = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItemFind = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItemSpelling = New DevComponents.DotNetBar.ButtonItem
        Me.BarText = New DevComponents.DotNetBar.Bar
        Me.ButtonItemCutText = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItemCopyText = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItemPasteText = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItemPasteUnformatted = New DevComponents.DotNetBar.ButtonItem
        Me.ComboBoxItemFont = New DevComponents.DotNetBar.ComboBoxItem
        Me.ComboBoxItemFontSize = New DevComponents.DotNetBar.ComboBoxItem
        Me.ButtonItemBold = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItemItalic = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItemUnderline = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItemSuperscript = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItemSubscript = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItemClear = New DevComponents.DotNetBar.ButtonItem
        Me.ColorPickerDropDownColor = New DevComponents.DotNetBar.ColorPickerDropDown
        Me.ButtonItemFontGlobal = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItemQuickSymbols = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItemCharacterMap = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItemThesaurus = New DevComponents.DotNetBar.ButtonItem
        Me.BarStatus = New DevComponents.DotNetBar.Bar
        Me.LabelItemTotalMarks = New DevComponents.DotNetBar.LabelItem
        Me.ProgressBarDocument = New DevComponents.DotNetBar.ProgressBarItem
        Me.LabelItemZoom = New DevComponents.DotNetBar.LabelItem
        Me.ComboBoxItemZoom = New DevComponents.DotNetBar.ComboBoxItem
        Me.CommandFontSize = New DevComponents.DotNetBar.Command(Me.components)
        Me.CommandZoom = New DevComponents.DotNetBar.Command(Me.components)
        Me.TabControlTests = New System.Windows.Forms.TabControl
        Me.TimerSaveReminder = New System.Windows.Forms.Timer(Me.components)
        Me.MenuStripMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStripMain
        '
        Me.MenuStripMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItemFile, Me.MenuItemDocument, Me.MenuItemAnswerSheet, Me.MenuItemTools, Me.MenuItemHelp})
        Me.MenuStripMain.Name = "MenuStripMain"
        Me.MenuStripMain.TabIndex = 0
        '
        'MenuItemFile
        '
        Me.MenuItemFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItemNew, Me.MenuItemOpen, Me.MenuItemOpenLegacy, Me.MenuItemRecent, Me.ToolStripSeparator1, Me.MenuItemSave, Me.MenuItemSaveAs, Me.MenuItemClose, Me.ToolStripSeparator2, Me.MenuItemExit})
        Me.MenuItemFile.Name = "MenuItemFile"
        Me.MenuItemFile.Text = "&File"
        '
        'MenuItemNew
        '
        Me.MenuItemNew.Name = "MenuItemNew"
        Me.MenuItemNew.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.MenuItemNew.Text = "&New"
        '
        'MenuItemOpen
        '
        Me.MenuItemOpen.Name = "MenuItemOpen"
        Me.MenuItemOpen.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.MenuItemOpen.Text = "&Open..."
        '
        'MenuItemOpenLegacy
        '
        Me.MenuItemOpenLegacy.Name = "MenuItemOpenLegacy"
        Me.MenuItemOpenLegacy.Text = "Open &Legacy Test..."
        '
        'MenuItemRecent
        '
        Me.MenuItemRecent.Name = "MenuItemRecent"
        Me.MenuItemRecent.Text = "&Recent Documents"
        '
        'MenuItemSave
        '
        Me.MenuItemSave.Name = "MenuItemSave"
        Me.MenuItemSave.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.MenuItemSave.Text = "&Save"
        '
        'MenuItemSaveAs
        '
        Me.MenuItemSaveAs.Name = "MenuItemSaveAs"
        Me.MenuItemSaveAs.Text = "Save &As..."
        '
        'MenuItemClose
        '
        Me.MenuItemClose.Name = "MenuItemClose"
        Me.MenuItemClose.Text = "&Close"
        '
        'MenuItemExit
        '
        Me.MenuItemExit.Name = "MenuItemExit"
        Me.MenuItemExit.Text = "E&xit"
        '
        'MenuItemDocument
        '
        Me.MenuItemDocument.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItemDocumentHeader, Me.MenuItemDocumentFooter, Me.MenuItemDocumentTitleGroup, Me.ToolStripSeparator3, Me.MenuItemDocumentPageSetup, Me.MenuItemDocumentPrint, Me.MenuItemDocumentPdf})
        Me.MenuItemDocument.Name = "MenuItemDocument"
        Me.MenuItemDocument.Text = "&Document"
        '
        'MenuItemDocumentHeader
        '
        Me.MenuItemDocumentHeader.Name = "MenuItemDocumentHeader"
        Me.MenuItemDocumentHeader.Text = "&Header..."
        '
        'MenuItemDocumentFooter
        '
        Me.MenuItemDocumentFooter.Name = "MenuItemDocumentFooter"
        Me.MenuItemDocumentFooter.Text = "&Footer..."
        '
        'MenuItemDocumentTitleGroup
        '
        Me.MenuItemDocumentTitleGroup.Name = "MenuItemDocumentTitleGroup"
        Me.MenuItemDocumentTitleGroup.Text = "&Title Group..."
        '
        'MenuItemDocumentPageSetup
        '
        Me.MenuItemDocumentPageSetup.Name = "MenuItemDocumentPageSetup"
        Me.MenuItemDocumentPageSetup.Text = "Page Set&up..."
        '
        'MenuItemDocumentPrint
        '
        Me.MenuItemDocumentPrint.Name = "MenuItemDocumentPrint"
        Me.MenuItemDocumentPrint.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.MenuItemDocumentPrint.Text = "&Print..."
        '
        'MenuItemDocumentPdf
        '
        Me.MenuItemDocumentPdf.Name = "MenuItemDocumentPdf"
        Me.MenuItemDocumentPdf.Text = "&Export to PDF..."
        '
        'MenuItemAnswerSheet
        '
        Me.MenuItemAnswerSheet.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItemAnswerSheetHeader, Me.MenuItemAnswerSheetFooter, Me.MenuItemAnswerSheetTitleGroup, Me.ToolStripSeparator4, Me.MenuItemAnswerSheetPageSetup, Me.MenuItemAnswerSheetPrint, Me.MenuItemAnswerSheetPdf})
        Me.MenuItemAnswerSheet.Name = "MenuItemAnswerSheet"
        Me.MenuItemAnswerSheet.Text = "&Answer Sheet"
        '
        'MenuItemAnswerSheetHeader
        '
        Me.MenuItemAnswerSheetHeader.Name = "MenuItemAnswerSheetHeader"
        Me.MenuItemAnswerSheetHeader.Text = "&Header..."
        '
        'MenuItemAnswerSheetFooter
        '
        Me.MenuItemAnswerSheetFooter.Name = "MenuItemAnswerSheetFooter"
        Me.MenuItemAnswerSheetFooter.Text = "&Footer..."
        '
        'MenuItemAnswerSheetTitleGroup
        '
        Me.MenuItemAnswerSheetTitleGroup.Name = "MenuItemAnswerSheetTitleGroup"
        Me.MenuItemAnswerSheetTitleGroup.Text = "&Title Group..."
        '
        'MenuItemAnswerSheetPageSetup
        '
        Me.MenuItemAnswerSheetPageSetup.Name = "MenuItemAnswerSheetPageSetup"
        Me.MenuItemAnswerSheetPageSetup.Text = "Page Set&up..."
        '
        'MenuItemAnswerSheetPrint
        '
        Me.MenuItemAnswerSheetPrint.Name = "MenuItemAnswerSheetPrint"
        Me.MenuItemAnswerSheetPrint.Text = "&Print..."
        '
        'MenuItemAnswerSheetPdf
        '
        Me.MenuItemAnswerSheetPdf.Name = "MenuItemAnswerSheetPdf"
        Me.MenuItemAnswerSheetPdf.Text = "&Export to PDF..."
        '
        'MenuItemTools
        '
        Me.MenuItemTools.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItemPreferences, Me.MenuItemDefaultImageSize})
        Me.MenuItemTools.Name = "MenuItemTools"
        Me.MenuItemTools.Text = "&Tools"
        '
        'MenuItemPreferences
        '
        Me.MenuItemPreferences.Name = "MenuItemPreferences"
        Me.MenuItemPreferences.Text = "&Preferences..."
        '
        'MenuItemDefaultImageSize
        '
        Me.MenuItemDefaultImageSize.Name = "MenuItemDefaultImageSize"
        Me.MenuItemDefaultImageSize.Text = "&Default Image Size..."
        '
        'MenuItemHelp
        '
        Me.MenuItemHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItemHelpTopics, Me.MenuItemUpdates, Me.MenuItemAbout})
        Me.MenuItemHelp.Name = "MenuItemHelp"
        Me.MenuItemHelp.Text = "&Help"
        '
        'MenuItemHelpTopics
        '
        Me.MenuItemHelpTopics.Name = "MenuItemHelpTopics"
        Me.MenuItemHelpTopics.ShortcutKeys = CType((System.Windows.Forms.Keys.F1), System.Windows.Forms.Keys)
        Me.MenuItemHelpTopics.Text = "&Help"
        '
        'MenuItemUpdates
        '
        Me.MenuItemUpdates.Name = "MenuItemUpdates"
        Me.MenuItemUpdates.Text = "Check for &Updates..."
        '
        'MenuItemAbout
        '
        Me.MenuItemAbout.Name = "MenuItemAbout"
        Me.MenuItemAbout.Text = "&About..."
        '
        'BarItems
        '
        Me.BarItems.Dock = System.Windows.Forms.DockStyle.Top
        Me.BarItems.Height = 30
        Me.BarItems.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItemUndo, Me.ButtonItemRedo, Me.ButtonItemCutItem, Me.ButtonItemCopyItem, Me.ButtonItemPasteItem, Me.ButtonItemDeleteItem, Me.ButtonItemMoveUp, Me.ButtonItemMoveDown, Me.ButtonItemRepeatAdd, Me.ButtonItemImport, Me.ButtonItemRandomize, Me.ButtonItemDesignEdit, Me.ButtonItemFind, Me.ButtonItemSpelling})
        Me.BarItems.Name = "BarItems"
        Me.BarItems.TabIndex = 1
        '
        'ButtonItemUndo
        '
        Me.ButtonItemUndo.Name = "ButtonItemUndo"
        Me.ButtonItemUndo.Text = "Undo"
        Me.ButtonItemUndo.Enabled = False
        '
        'ButtonItemRedo
        '
        Me.ButtonItemRedo.Name = "ButtonItemRedo"
        Me.ButtonItemRedo.Text = "Redo"
        Me.ButtonItemRedo.Enabled = False
        '
        'ButtonItemCutItem
        '
        Me.ButtonItemCutItem.Name = "ButtonItemCutItem"
        Me.ButtonItemCutItem.Text = "Cut Item"
        '
        'ButtonItemCopyItem
        '
        Me.ButtonItemCopyItem.Name = "ButtonItemCopyItem"
        Me.ButtonItemCopyItem.Text = "Copy Item"
        '
        'ButtonItemPasteItem
        '
        Me.ButtonItemPasteItem.Name = "ButtonItemPasteItem"
        Me.ButtonItemPasteItem.Text = "Paste Item"
        '
        'ButtonItemDeleteItem
        '
        Me.ButtonItemDeleteItem.Name = "ButtonItemDeleteItem"
        Me.ButtonItemDeleteItem.Text = "Delete Item"
        '
        'ButtonItemMoveUp
        '
        Me.ButtonItemMoveUp.Name = "ButtonItemMoveUp"
        Me.ButtonItemMoveUp.Text = "Move Up"
        '
        'ButtonItemMoveDown
        '
        Me.ButtonItemMoveDown.Name = "ButtonItemMoveDown"
        Me.ButtonItemMoveDown.Text = "Move Down"
        '
        'ButtonItemRepeatAdd
        '
        Me.ButtonItemRepeatAdd.Name = "ButtonItemRepeatAdd"
        Me.ButtonItemRepeatAdd.Text = "Repeat Add"
        '
        'ButtonItemImport
        '
        Me.ButtonItemImport.Name = "ButtonItemImport"
        Me.ButtonItemImport.Text = "Import"
        '
        'ButtonItemRandomize
        '
        Me.ButtonItemRandomize.Name = "ButtonItemRandomize"
        Me.ButtonItemRandomize.Text = "Randomize"
        '
        'ButtonItemDesignEdit
        '
        Me.ButtonItemDesignEdit.Name = "ButtonItemDesignEdit"
        Me.ButtonItemDesignEdit.Text = "Design Edit"
        '
        'ButtonItemFind
        '
        Me.ButtonItemFind.Name = "ButtonItemFind"
        Me.ButtonItemFind.Text = "Find"
        '
        'ButtonItemSpelling
        '
        Me.ButtonItemSpelling.Name = "ButtonItemSpelling"
        Me.ButtonItemSpelling.Text = "Spelling"
        '
        'BarText
        '
        Me.BarText.Dock = System.Windows.Forms.DockStyle.Top
        Me.BarText.Height = 30
        Me.BarText.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItemCutText, Me.ButtonItemCopyText, Me.ButtonItemPasteText, Me.ButtonItemPasteUnformatted, Me.ComboBoxItemFont, Me.ComboBoxItemFontSize, Me.ButtonItemBold, Me.ButtonItemItalic, Me.ButtonItemUnderline, Me.ButtonItemSuperscript, Me.ButtonItemSubscript, Me.ButtonItemClear, Me.ColorPickerDropDownColor, Me.ButtonItemFontGlobal, Me.ButtonItemQuickSymbols, Me.ButtonItemCharacterMap, Me.ButtonItemThesaurus})
        Me.BarText.Name = "BarText"
        Me.BarText.TabIndex = 2
        '
        'ButtonItemCutText
        '
        Me.ButtonItemCutText.Name = "ButtonItemCutText"
        Me.ButtonItemCutText.Text = "Cut"
        '
        'ButtonItemCopyText
        '
        Me.ButtonItemCopyText.Name = "ButtonItemCopyText"
        Me.ButtonItemCopyText.Text = "Copy"
        '
        'ButtonItemPasteText
        '
        Me.ButtonItemPasteText.Name = "ButtonItemPasteText"
        Me.ButtonItemPasteText.Text = "Paste"
        '
        'ButtonItemPasteUnformatted
        '
        Me.ButtonItemPasteUnformatted.Name = "ButtonItemPasteUnformatted"
        Me.ButtonItemPasteUnformatted.Text = "Paste Unformatted"
        '
        'ComboBoxItemFont
        '
        Me.ComboBoxItemFont.Name = "ComboBoxItemFont"
        Me.ComboBoxItemFont.Width = 180
        '
        'ComboBoxItemFontSize
        '
        Me.ComboBoxItemFontSize.Name = "ComboBoxItemFontSize"
        Me.ComboBoxItemFontSize.Width = 60
        Me.ComboBoxItemFontSize.Command = Me.CommandFontSize
        '
        'ButtonItemBold
        '
        Me.ButtonItemBold.Name = "ButtonItemBold"
        Me.ButtonItemBold.Text = "B"
        '
        'ButtonItemItalic
        '
        Me.ButtonItemItalic.Name = "ButtonItemItalic"
        Me.ButtonItemItalic.Text = "I"
        '
        'ButtonItemUnderline
        '
        Me.ButtonItemUnderline.Name = "ButtonItemUnderline"
        Me.ButtonItemUnderline.Text = "U"
        '
        'ButtonItemSuperscript
        '
        Me.ButtonItemSuperscript.Name = "ButtonItemSuperscript"
        Me.ButtonItemSuperscript.Text = "Superscript"
        '
        'ButtonItemSubscript
        '
        Me.ButtonItemSubscript.Name = "ButtonItemSubscript"
        Me.ButtonItemSubscript.Text = "Subscript"
        '
        'ButtonItemClear
        '
        Me.ButtonItemClear.Name = "ButtonItemClear"
        Me.ButtonItemClear.Text = "Clear"
        '
        'ColorPickerDropDownColor
        '
        Me.ColorPickerDropDownColor.Name = "ColorPickerDropDownColor"
        Me.ColorPickerDropDownColor.Text = "Color"
        '
        'ButtonItemFontGlobal
        '
        Me.ButtonItemFontGlobal.Name = "ButtonItemFontGlobal"
        Me.ButtonItemFontGlobal.Text = "Test Fonts"
        '
        'ButtonItemQuickSymbols
        '
        Me.ButtonItemQuickSymbols.Name = "ButtonItemQuickSymbols"
        Me.ButtonItemQuickSymbols.Text = "Symbols"
        '
        'ButtonItemCharacterMap
        '
        Me.ButtonItemCharacterMap.Name = "ButtonItemCharacterMap"
        Me.ButtonItemCharacterMap.Text = "Character Map"
        '
        'ButtonItemThesaurus
        '
        Me.ButtonItemThesaurus.Name = "ButtonItemThesaurus"
        Me.ButtonItemThesaurus.Text = "Thesaurus"
        '
        'BarStatus
        '
        Me.BarStatus.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BarStatus.Height = 30
        Me.BarStatus.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.LabelItemTotalMarks, Me.ProgressBarDocument, Me.LabelItemZoom, Me.ComboBoxItemZoom})
        Me.BarStatus.Name = "BarStatus"
        Me.BarStatus.TabIndex = 3
        '
        'LabelItemTotalMarks
        '
        Me.LabelItemTotalMarks.Name = "LabelItemTotalMarks"
        Me.LabelItemTotalMarks.Text = "Total Marks: 0"
        '
        'ProgressBarDocument
        '
        Me.ProgressBarDocument.Name = "ProgressBarDocument"
        Me.ProgressBarDocument.Visible = False
        Me.ProgressBarDocument.Width = 200
        '
        'LabelItemZoom
        '
        Me.LabelItemZoom.Name = "LabelItemZoom"
        Me.LabelItemZoom.Text = "Zoom %"
        '
        'ComboBoxItemZoom
        '
        Me.ComboBoxItemZoom.Name = "ComboBoxItemZoom"
        Me.ComboBoxItemZoom.Width = 60
        Me.ComboBoxItemZoom.Command = Me.CommandZoom
        '
        'CommandFontSize
        '
        Me.CommandFontSize.Name = "CommandFontSize"
        '
        'CommandZoom
        '
        Me.CommandZoom.Name = "CommandZoom"
        '
        'TabControlTests
        '
        Me.TabControlTests.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlTests.Name = "TabControlTests"
        Me.TabControlTests.TabIndex = 4
        '
        'FormWorkspace
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1200, 800)
        Me.Controls.Add(Me.TabControlTests)
        Me.Controls.Add(Me.BarText)
        Me.Controls.Add(Me.BarItems)
        Me.Controls.Add(Me.BarStatus)
        Me.Controls.Add(Me.MenuStripMain)
        Me.MainMenuStrip = Me.MenuStripMain
        Me.Name = "FormWorkspace"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Test Editor"
        Me.MenuStripMain.ResumeLayout(False)
        Me.MenuStripMain.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStripMain As System.Windows.Forms.MenuStrip
    Friend WithEvents MenuItemFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemNew As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemOpen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemOpenLegacy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemRecent As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuItemSave As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemSaveAs As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemClose As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuItemExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemDocument As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemDocumentHeader As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemDocumentFooter As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemDocumentTitleGroup As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuItemDocumentPageSetup As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemDocumentPrint As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemDocumentPdf As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemAnswerSheet As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemAnswerSheetHeader As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemAnswerSheetFooter As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemAnswerSheetTitleGroup As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuItemAnswerSheetPageSetup As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemAnswerSheetPrint As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemAnswerSheetPdf As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemTools As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemPreferences As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemDefaultImageSize As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemHelpTopics As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemUpdates As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemAbout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BarItems As DevComponents.DotNetBar.Bar
    Friend WithEvents ButtonItemUndo As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItemRedo As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItemCutItem As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItemCopyItem As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItemPasteItem As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItemDeleteItem As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItemMoveUp As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItemMoveDown As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItemRepeatAdd As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItemImport As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItemRandomize As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItemDesignEdit As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItemFind As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItemSpelling As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents BarText As DevComponents.DotNetBar.Bar
    Friend WithEvents ButtonItemCutText As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItemCopyText As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItemPasteText As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItemPasteUnformatted As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ComboBoxItemFont As DevComponents.DotNetBar.ComboBoxItem
    Friend WithEvents ComboBoxItemFontSize As DevComponents.DotNetBar.ComboBoxItem
    Friend WithEvents ButtonItemBold As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItemItalic As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItemUnderline As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItemSuperscript As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItemSubscript As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItemClear As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ColorPickerDropDownColor As DevComponents.DotNetBar.ColorPickerDropDown
    Friend WithEvents ButtonItemFontGlobal As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItemQuickSymbols As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItemCharacterMap As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItemThesaurus As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents BarStatus As DevComponents.DotNetBar.Bar
    Friend WithEvents LabelItemTotalMarks As DevComponents.DotNetBar.LabelItem
    Friend WithEvents ProgressBarDocument As DevComponents.DotNetBar.ProgressBarItem
    Friend WithEvents LabelItemZoom As DevComponents.DotNetBar.LabelItem
    Friend WithEvents ComboBoxItemZoom As DevComponents.DotNetBar.ComboBoxItem
    Friend WithEvents CommandFontSize As DevComponents.DotNetBar.Command
    Friend WithEvents CommandZoom As DevComponents.DotNetBar.Command
    Friend WithEvents TabControlTests As System.Windows.Forms.TabControl
    Friend WithEvents TimerSaveReminder As System.Windows.Forms.Timer

End Class
End Namespace
