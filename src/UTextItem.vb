' Edits one rich-text item of a unit test. The control hosts a current RichTextBoxControl,
' as-you-type spell checking and a thesaurus, and routes toolbar commands and context-menu clicks
' to shared formatting routines. For a multi-character selection, every formatting routine works
' the same way: copy SelectedRtf into a scratch RichTextBoxControl, change it one character at a
' time, write the scratch RTF back over the selection, then restore SelectionStart and
' SelectionLength. After most commands, CommandExecuted raises the item-changed event and re-syncs
' the enabled and checked states of the buttons and menus with the new selection. Subscript and
' superscript are stored as a font shrunk to two-thirds plus a nonzero SelectionCharOffset;
' turning them off multiplies the size by three-halves and sets the offset back to zero.
Option Explicit On

Imports System.Text.RegularExpressions
Imports Keyoti.RapidSpell
Imports ZallaLor.AYTRichTextBoxPrintControl
Imports System.Collections.Generic
Imports System.ComponentModel
Imports Keyoti.Thesaurus
Imports ZallaLor.ValraVo.Utilities

Namespace ZallaLor.ValraVo
    ''' <summary>
    ''' Contol for text item of Unit Test
    ''' </summary>
    Partial Public Class UTextItem
        Inherits UTestItem

        ''' <summary>
        ''' Configured by LoadSpellchecker and switched on or off by SetAutoSpellCheck. It also
        ''' supplies the word suggestions for the Auto Correct submenu built in
        ''' ContextMenuStripTextItemSetup.
        ''' </summary>
        Public WithEvents RapidSpell1 As New RapidSpellAsYouType

        ''' <summary>
        ''' UpdateTextSelectionCommandState sets this to True while it writes the selection's font
        ''' name into CommandFont. CommandFont_Executed checks it, so that programmatic write is not
        ''' treated as a user pick and reapplied to the selection.
        ''' </summary>
        Private m_blockCommandExecution As Boolean

        ''' <summary>
        ''' Every command, menu handler and formatting routine acts on this box. Because the field
        ''' is declared WithEvents, the LostFocus, KeyUp, SelectionChanged and TextChanged handlers
        ''' below follow whichever box is assigned through the property.
        ''' </summary>
        Private WithEvents _currentRichTextBox As New RichTextBoxControl
        ''' <summary>
        ''' Assigning a new box moves all command handling and event handling to it.
        ''' </summary>
        Public Property CurrentRichTextBox() As RichTextBoxControl
            Get
                Return _currentRichTextBox
            End Get
            Set(ByVal Value As RichTextBoxControl)
                _currentRichTextBox = Value
                ' The check reads the property, so it tests the box just assigned. A box named
                ' "TextValue" keeps its own context menu; any other box gets the shared
                ' ContextMenuStrip1.
                If CurrentRichTextBox.Name <> "TextValue" Then Me._currentRichTextBox.ContextMenuStrip = Me.ContextMenuStrip1

            End Set
        End Property

        Private _questionImage As Image
        Public Property QuestionImage() As Image
            Get
                Return _questionImage
            End Get
            Set(ByVal value As Image)
                _questionImage = value
            End Set
        End Property


        Public Sub New()
            ' Base construction runs first, then the designer creates the child controls and
            ' command items. The item kind is set to "Text" only after both.
            MyBase.New()

            'This call is required by the Windows Form Designer.
            InitializeComponent()

            'Add any initialization after the InitializeComponent() call.
            Me.Kind = "Text"

        End Sub

        ''' <summary>
        ''' The dictionaries and parser are assigned before check-as-you-type is turned on, so the
        ''' first live check already uses the configured files.
        ''' </summary>
        Private Sub UTextItem_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
            LoadSpellchecker()
            SetAutoSpellCheck()
        End Sub

        ''' <summary>
        ''' Points the spell checker at the dictionary file, the user dictionary file and the
        ''' language parser held by SpellingUtilities.
        ''' </summary>
        Public Overrides Sub LoadSpellchecker()
            Me.RapidSpell1.DictFilePath = SpellingUtilities.DictionaryFilePath
            Me.RapidSpell1.UserDictionaryFile = SpellingUtilities.UserDictionaryFilePath
            Me.RapidSpell1.LanguageParser = SpellingUtilities.LanguageType

        End Sub

        ''' <summary>
        ''' Mirrors the application-wide AutoSpellCheck setting. It can be called again whenever
        ''' that setting changes.
        ''' </summary>
        Public Overrides Sub SetAutoSpellCheck()
            RapidSpell1.CheckAsYouType = FormWorkspace.AppSettings.AutoSpellCheck
        End Sub
#Region " Command Handlers "

        ''' <summary>
        ''' Shared tail of the formatting commands. It signals the item change first, then refreshes
        ''' the command states for whatever the selection now holds.
        ''' </summary>
        Private Sub CommandExecuted()
            EventItemChanged()
            UpdateTextSelectionCommandState()
        End Sub

        ''' <summary>
        ''' Returns without doing anything until the command items exist; a null CommandCutText
        ''' marks that the others are missing too. Otherwise it sets every cut, copy, paste, style
        ''' and font control from the current selection and the clipboard.
        ''' </summary>
        Public Sub UpdateTextSelectionCommandState()

            ' Check if the command buttons are created
            If Not CommandCutText Is Nothing Then

                ' Cut, Copy
                If CurrentRichTextBox.SelectionLength = 0 Then
                    ' An empty selection (caret only) has nothing to cut, copy or look up, so
                    ' these five items are disabled together.
                    CommandCutText.Enabled = False
                    CutToolStripMenuItem.Enabled = False
                    CommandCopyText.Enabled = False
                    CopyToolStripMenuItem.Enabled = False
                    CommandThesaurus.Enabled = False
                Else
                    CommandCutText.Enabled = True
                    CutToolStripMenuItem.Enabled = True
                    CommandCopyText.Enabled = True
                    CopyToolStripMenuItem.Enabled = True
                    CommandThesaurus.Enabled = True
                End If

                ' Paste
                If ClipboardWrapper.ContainsAnyText Then
                    ' Paste and paste-unformatted are enabled only when the clipboard holds text
                    ' in some form.
                    CommandPasteDropDown.Enabled = True
                    PasteToolStripMenuItem.Enabled = True
                    PasteUnformattedToolStripMenuItem.Enabled = True
                Else
                    CommandPasteDropDown.Enabled = False
                    PasteToolStripMenuItem.Enabled = False
                    PasteUnformattedToolStripMenuItem.Enabled = False
                End If

                ' Font bold, italic, underline, superscript, subscript
                If Not CurrentRichTextBox.SelectionFont Is Nothing Then
                    ' RichTextBox reports a null SelectionFont when the selection mixes fonts. In
                    ' that case this whole block is skipped and the style buttons keep their
                    ' previous checked state.
                    CommandFontBold.Checked = CurrentRichTextBox.SelectionFont.Bold
                    BoldToolStripMenuItem.Checked = CurrentRichTextBox.SelectionFont.Bold
                    CommandFontItalic.Checked = CurrentRichTextBox.SelectionFont.Italic
                    ItalicsToolStripMenuItem.Checked = CurrentRichTextBox.SelectionFont.Italic
                    CommandFontUnderline.Checked = CurrentRichTextBox.SelectionFont.Underline
                    UnderlineToolStripMenuItem.Checked = CurrentRichTextBox.SelectionFont.Underline

                    ' Both buttons are cleared first, then at most one is checked by the sign of
                    ' the offset. For example, an offset of 6 checks superscript, -3 checks
                    ' subscript and 0 checks neither.
                    CommandFontSuperscript.Checked = False
                    SuperscriptToolStripMenuItem.Checked = False
                    CommandFontSubscript.Checked = False
                    SubscriptToolStripMenuItem.Checked = False

                    If (CurrentRichTextBox.SelectionCharOffset > 0) Then
                        CommandFontSuperscript.Checked = True
                        SuperscriptToolStripMenuItem.Checked = True
                    ElseIf (CurrentRichTextBox.SelectionCharOffset < 0) Then
                        CommandFontSubscript.Checked = True
                        SubscriptToolStripMenuItem.Checked = True
                    End If
                End If

                ' Font name and size
                m_blockCommandExecution = True
                ' A selection with mixed fonts shows an empty font name.
                If CurrentRichTextBox.SelectionFont IsNot Nothing Then
                    CommandFont.Text = CurrentRichTextBox.SelectionFont.Name
                Else
                    CommandFont.Text = ""
                End If
                ' GetSelectionFontSize reads SelectionFont.Size for a caret, which throws
                ' NullReferenceException when no font is reported. That exception is swallowed so
                ' the refresh finishes and the block flag below is still cleared.
                Try
                    FormWorkspace.SetCurrentFontSize(GetSelectionFontSize())
                Catch ex As NullReferenceException
                End Try
                ' Cleared only after both the font name and the size have been written, so neither
                ' write reaches CommandFont_Executed as a user change.
                m_blockCommandExecution = False

            End If

        End Sub

        ''' <summary>
        ''' Returns the size shared by every selected character, or 0 when the sizes differ or there
        ''' is no box. The function name is used as the running value. For example, a selection "ab"
        ''' with a at 10pt and b at 12pt stores 10 at index 0, then 12 differs at index 1, so the
        ''' result is 0.
        ''' </summary>
        Private Function GetSelectionFontSize() As Single

            If _currentRichTextBox Is Nothing Then
                Return 0
            End If

            ' A scratch box receives a copy of the selection, so characters can be selected one at
            ' a time without moving the user's selection.
            Using thisRichTextBox = New RichTextBoxControl()
            ' With only a caret, the size is the typing font at the caret.
            If _currentRichTextBox.SelectionLength = 0 Then
                Return _currentRichTextBox.SelectionFont.Size
            Else
                thisRichTextBox.Rtf = _currentRichTextBox.SelectedRtf
                ' Each character is selected alone so SelectionFont reports its own font, never
                ' the null value given for a mixed range.
                For index As Integer = 0 To thisRichTextBox.Text.Length - 1
                    thisRichTextBox.Select(index, 1)
                    If index = 0 Then
                        GetSelectionFontSize = thisRichTextBox.SelectionFont.Size
                    ElseIf GetSelectionFontSize <> thisRichTextBox.SelectionFont.Size Then
                        Return 0
                    End If
                Next
            End If
            End Using
            ' Reached after every character matched the first character's size, so that size is
            ' returned.
            Return GetSelectionFontSize
        End Function

        Private Sub CommandFont_Executed(ByVal sender As Object, ByVal e As EventArgs) Handles CommandFont.Executed
            ' The programmatic update made in UpdateTextSelectionCommandState is ignored here.
            If m_blockCommandExecution = True Then
                Return
            End If
            Dim comboBox As DevComponents.DotNetBar.ComboBoxItem = CType(sender, DevComponents.DotNetBar.ComboBoxItem)
            ' Nothing is applied when the combo has no selected item, and CommandExecuted is then
            ' skipped too.
            If Not comboBox.SelectedItem Is Nothing Then
                Dim fontName As String = comboBox.SelectedItem.ToString()
                Me.ChangeFont(fontName)
                CommandExecuted()
            End If
        End Sub

        Private Sub CommandFontBold_Executed(ByVal sender As Object, ByVal e As EventArgs) Handles CommandFontBold.Executed
            ChangeFontBold()
            CommandExecuted()
        End Sub

        Private Sub CommandFontItalic_Executed(ByVal sender As Object, ByVal e As EventArgs) Handles CommandFontItalic.Executed
            ChangeFontItalic()
            CommandExecuted()
        End Sub

        Private Sub CommandFontUnderline_Executed(ByVal sender As Object, ByVal e As EventArgs) Handles CommandFontUnderline.Executed
            ChangeFontUnderline()
            CommandExecuted()
        End Sub

        ''' <summary>
        ''' Superscript is the False case of SelectedTextSubscriptSuperscript; subscript passes
        ''' True.
        ''' </summary>
        Private Sub CommandFontSuperscript_Executed(ByVal sender As Object, ByVal e As EventArgs) Handles CommandFontSuperscript.Executed
            SelectedTextSubscriptSuperscript(False)
            CommandExecuted()
        End Sub

        Private Sub CommandFontSubscript_Executed(ByVal sender As Object, ByVal e As EventArgs) Handles CommandFontSubscript.Executed
            SelectedTextSubscriptSuperscript(True)
            CommandExecuted()
        End Sub

        Private Sub CommandFontClear_Executed(ByVal sender As Object, ByVal e As EventArgs) Handles CommandFontClear.Executed
            ClearFormatting(CurrentRichTextBox)
            CommandExecuted()
        End Sub

        Private Sub CommandFontColor_Executed(ByVal sender As Object, ByVal e As EventArgs) Handles CommandFontColor.Executed
            ' When the sender is missing nothing happens. An empty SelectedColor leaves the text
            ' color unchanged but still runs CommandExecuted.
            If Not (sender) Is Nothing Then
                Dim colorPicker As DevComponents.DotNetBar.ColorPickerDropDown = CType(sender, DevComponents.DotNetBar.ColorPickerDropDown)
                If (Not colorPicker.SelectedColor.IsEmpty) Then
                    CurrentRichTextBox.SelectionColor = colorPicker.SelectedColor
                End If

                CommandExecuted()
            End If

        End Sub

        Private Sub CommandCopyText_Executed(ByVal sender As Object, ByVal e As EventArgs) Handles CommandCopyText.Executed
            CurrentRichTextBox.Copy()
            CommandExecuted()
        End Sub

        Private Sub CommandCutText_Executed(ByVal sender As Object, ByVal e As EventArgs) Handles CommandCutText.Executed
            CurrentRichTextBox.Cut()
            CommandExecuted()
        End Sub

        ''' <summary>
        ''' Both paste paths call CommandExecuted themselves, and only when the clipboard held text.
        ''' </summary>
        Private Sub CommandPasteText_Executed(ByVal sender As Object, ByVal e As EventArgs) Handles CommandPasteText.Executed
            PasteText()
        End Sub

        Private Sub CommandPasteTextUnformatted_Executed(ByVal sender As Object, ByVal e As EventArgs) Handles CommandPasteTextUnformatted.Executed
            PasteTextUnformatted()
        End Sub

        Private Sub CommandQuickSymbols_Executed(ByVal sender As Object, ByVal e As EventArgs) Handles CommandQuickSymbols.Executed
            InsertSymbol()
        End Sub

        Private Sub CommandCharacterMap_Executed(ByVal sender As Object, ByVal e As EventArgs) Handles CommandCharacterMap.Executed
            LaunchCharacterMap()
        End Sub

        Private Sub CommandThesaurus_Executed(ByVal sender As Object, ByVal e As EventArgs) Handles CommandThesaurus.Executed
            ShowThesaurus()
        End Sub

#End Region

#Region " Context Menu Handlers "

        ''' <summary>
        ''' Rebuilds the dynamic tail of the menu each time it opens, so the synonyms and spelling
        ''' suggestions match the word under the caret at that moment.
        ''' </summary>
        Private Sub ContextMenuStrip1_Opening(ByVal sender As Object, ByVal e As CancelEventArgs) Handles ContextMenuStrip1.Opening
            ContextMenuStrip1 = ContextMenuStripTextItemSetup(ContextMenuStrip1)
        End Sub

        Private Sub ToolStripMenuItemUndo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemUndo.Click
            ' CommandExecuted runs only when an undo actually happened; the same holds for Redo
            ' below.
            If CurrentRichTextBox.CanUndo Then
                CurrentRichTextBox.Undo()
                CommandExecuted()
            End If
        End Sub

        Private Sub ToolStripMenuItemRedo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemRedo.Click
            If CurrentRichTextBox.CanRedo Then
                CurrentRichTextBox.Redo()
                CommandExecuted()
            End If
        End Sub

        Private Sub CutToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CutToolStripMenuItem.Click
            CurrentRichTextBox.Cut()
            CommandExecuted()
        End Sub

        Private Sub CopyToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CopyToolStripMenuItem.Click
            CurrentRichTextBox.Copy()
            CommandExecuted()
        End Sub

        Private Sub PasteToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles PasteToolStripMenuItem.Click
            PasteText()
        End Sub

        Private Sub PasteUnformattedToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles PasteUnformattedToolStripMenuItem.Click
            PasteTextUnformatted()
        End Sub

        Private Sub FontToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FontToolStripMenuItem.Click
            ' CommandExecuted runs whether the dialog was confirmed or cancelled.
            ShowFontDialog()
            CommandExecuted()
        End Sub

        Private Sub BoldToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BoldToolStripMenuItem.Click
            ChangeFontBold()
            CommandExecuted()
        End Sub

        Private Sub ItalicsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ItalicsToolStripMenuItem.Click
            ChangeFontItalic()
            CommandExecuted()
        End Sub

        Private Sub UnderlineToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles UnderlineToolStripMenuItem.Click
            ChangeFontUnderline()
            CommandExecuted()
        End Sub

        Private Sub SuperscriptToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SuperscriptToolStripMenuItem.Click
            SelectedTextSubscriptSuperscript(False)
            CommandExecuted()
        End Sub

        Private Sub SubscriptToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SubscriptToolStripMenuItem.Click
            SelectedTextSubscriptSuperscript(True)
            CommandExecuted()
        End Sub

        Private Sub ClearFormattingToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ClearFormattingToolStripMenuItem.Click
            ClearFormatting(CurrentRichTextBox)
            CommandExecuted()
        End Sub

        Private Sub QuickSymbolsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles QuickSymbolsToolStripMenuItem.Click
            InsertSymbol()
        End Sub

        Private Sub CharacterMapToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CharacterMapToolStripMenuItem.Click
            LaunchCharacterMap()
        End Sub

#End Region

#Region " Text Context Menu Setup "

        ''' <summary>
        ''' Keeps the first 11 fixed items, removes everything after them, then appends a Synonyms
        ''' submenu and an Auto Correct submenu. Because of the trimming, repeated openings do not
        ''' pile up entries: a menu of 13 items is cut back to 11, then grows to 13 again.
        ''' </summary>
        Public Function ContextMenuStripTextItemSetup(ByVal menuStrip As ContextMenuStrip) As ContextMenuStrip

            If menuStrip.Items.Count > 11 Then
                While menuStrip.Items.Count > 11
                    menuStrip.Items.RemoveAt(11)
                End While
            End If


            ' This variable is reused for the "No suggestions" placeholders in the synonyms
            ' section and later holds the Spelling... item.
            Dim rapidSpellMenuItem As ToolStripMenuItem
            Dim menuItem As ToolStripMenuItem

            ' Create Synonyms menu
            Dim synonymsMenuItem As ToolStripMenuItem = New ToolStripMenuItem("Synonyms")

            ' Add synonyms here
            Try
                ' Suggestions come from the thesaurus for the word it currently sees. A null list,
                ' an ArgumentOutOfRangeException or a NullReferenceException all produce a single
                ' disabled-looking "No suggestions" entry instead.
                Dim list As ToolStripItem() = Me.Thesaurus1.GetSuggestionToolStripItems()
                If Not list Is Nothing Then
                    synonymsMenuItem.DropDownItems.AddRange(list)
                Else
                    rapidSpellMenuItem = New ToolStripMenuItem("No suggestions")
                    synonymsMenuItem.DropDownItems.Add(rapidSpellMenuItem)
                End If

            Catch e As ArgumentOutOfRangeException
                rapidSpellMenuItem = New ToolStripMenuItem("No suggestions")
                synonymsMenuItem.DropDownItems.Add(rapidSpellMenuItem)
            Catch e1 As NullReferenceException
                rapidSpellMenuItem = New ToolStripMenuItem("No suggestions")
                synonymsMenuItem.DropDownItems.Add(rapidSpellMenuItem)
            End Try

            ' The separator divides the suggestions from the Thesaurus... command, which is always
            ' added.
            synonymsMenuItem.DropDownItems.Add(New ToolStripSeparator())

            ' Add thesaurus menu item
            menuItem = New ToolStripMenuItem("&Thesaurus...", Nothing, AddressOf Me.ContextMenuThesaurusClick)
            menuItem.Image = My.Resources.Thesaurus16
            Try
                ' Looks up the word at the caret in the box text. An empty first element means
                ' there is no word there, and an out-of-range caret throws; both cases leave the
                ' Thesaurus... item visible but disabled.
                Dim obs() As Object = Thesaurus1.GetWord(CurrentRichTextBox.SelectionStart, CurrentRichTextBox.Text)
                If obs(0).ToString() = String.Empty Then
                    menuItem.Enabled = False
                End If
            Catch e As ArgumentOutOfRangeException
                menuItem.Enabled = False
            End Try
            synonymsMenuItem.DropDownItems.Add(menuItem)

            ' Add found synonyms to menu
            menuStrip.Items.Add(synonymsMenuItem)


            ' Spelling Menu.

            Dim spellingMenuItem As ToolStripMenuItem = New ToolStripMenuItem("Auto Correct")

            ' Add  word suggestions to menu
            Try
                ' Spelling suggestions come from the as-you-type checker. A null list or a
                ' NullReferenceException yields a "No suggestions" entry.
                Dim list As ToolStripItem() = RapidSpell1.GetSuggestionsToolStripItems()
                If Not list Is Nothing Then
                    spellingMenuItem.DropDownItems.AddRange(list)
                Else
                    Dim noSuggestionsMenuitem = New ToolStripMenuItem("No suggestions")
                    spellingMenuItem.DropDownItems.Add(noSuggestionsMenuitem)
                End If
            Catch e1 As NullReferenceException
                Dim noSuggestionsMenuitem = New ToolStripMenuItem("No suggestions")
                spellingMenuItem.DropDownItems.Add(noSuggestionsMenuitem)
            End Try

            spellingMenuItem.DropDownItems.Add(New ToolStripSeparator())

            ' Add Spelling menu item
            rapidSpellMenuItem = New ToolStripMenuItem("&Spelling...", Nothing, AddressOf Me.ContextMenuSpellingClick)
            ' The Spelling... item starts a full spell check through EventRunSpellCheck.
            rapidSpellMenuItem.Image = My.Resources.Spell_Check16
            spellingMenuItem.DropDownItems.Add(rapidSpellMenuItem)


            ' Add spellcheck to menu
            menuStrip.Items.Add(spellingMenuItem)
            Return menuStrip
        End Function

        Private Sub ContextMenuThesaurusClick(ByVal sender As Object, ByVal e As EventArgs)
            ShowThesaurus()
        End Sub

        Private Sub ContextMenuSpellingClick(ByVal sender As Object, ByVal e As EventArgs)
            EventRunSpellCheck()
        End Sub

#End Region

#Region " Insert Symbol Functions "

        ''' <summary>
        ''' Before RTF is pasted, its subscript and superscript control words are stripped from the
        ''' clipboard itself. The pasted text therefore lands on the baseline, and the clipboard
        ''' keeps the stripped RTF afterwards.
        ''' </summary>
        Private Sub PasteText()
            If ClipboardWrapper.ContainsAnyText() Then
                If ClipboardWrapper.ContainsRtf() Then
                    CleanUpClipboardRtf()
                End If
                CurrentRichTextBox.Paste()
                CommandExecuted()
            End If
        End Sub

        ''' <summary>
        ''' Inserts clipboard text without formatting by replacing the selection with plain text.
        ''' RTF is converted through a throwaway RichTextBox, whose Text property drops all
        ''' formatting; RTF it rejects with ArgumentException falls back to the clipboard's plain
        ''' text.
        ''' </summary>
        Private Sub PasteTextUnformatted()

            If ClipboardWrapper.ContainsAnyText() Then

                Dim selectedText As String = String.Empty

                If ClipboardWrapper.ContainsRtf() = True Then
                    Using dummyRichTextBox = New RichTextBox()
                        Try
                            dummyRichTextBox.Rtf = ClipboardWrapper.GetRtf()
                            selectedText = dummyRichTextBox.Text
                            ' In limited mode, text longer than 100 characters is cut. For
                            ' example, 150 characters become Substring(0, 99), which is 99
                            ' characters.
                            If MyGlobalVariables.Limited AndAlso selectedText.Length() > 100 Then
                                selectedText = selectedText.Substring(0, 99)
                            End If
                            CurrentRichTextBox.SelectedText = selectedText
                        Catch ex As ArgumentException
                            selectedText = ClipboardWrapper.GetAnyText()
                            If MyGlobalVariables.Limited AndAlso selectedText.Length() > 100 Then
                                selectedText = selectedText.Substring(0, 99)
                            End If
                            CurrentRichTextBox.SelectedText = selectedText
                        End Try
                    End Using

                Else
                    selectedText = ClipboardWrapper.GetAnyText()
                    If MyGlobalVariables.Limited AndAlso selectedText.Length() > 100 Then
                        selectedText = selectedText.Substring(0, 99)
                    End If
                    CurrentRichTextBox.SelectedText = selectedText
                End If
                CommandExecuted()
            End If
        End Sub

        Private Sub ShowThesaurus()
            ' Acts only while the current box has focus. The thesaurus is bound to that box in
            ' FocusGained.
            If CurrentRichTextBox.Focused Then

                Thesaurus1.DialogForm.StartPosition = FormStartPosition.CenterParent
                Thesaurus1.ShowDialog()
            End If
        End Sub

        Private Sub InsertSymbol()
            ' Symbols are inserted by placing them on the clipboard and pasting them, so whatever
            ' the clipboard held before is replaced. A cancelled dialog or a whitespace-only
            ' choice inserts nothing.
            If CurrentRichTextBox.Focused Then
                Using formSymbols As FSymbols = New FSymbols()
                Dim dialogResult As DialogResult = formSymbols.ShowDialog(Me)
                If dialogResult = System.Windows.Forms.DialogResult.OK Then
                    If Not (formSymbols.Symbols.Trim() = String.Empty) Then
                        ClipboardWrapper.SetText(formSymbols.Symbols)
                        CurrentRichTextBox.Paste()
                    End If
                End If
                End Using
            End If
        End Sub

        ''' <summary>
        ''' Starts the system Character Map as a separate process. If it cannot be started, the
        ''' Win32Exception becomes an information message.
        ''' </summary>
        Private Shared Sub LaunchCharacterMap()
            Try
                System.Diagnostics.Process.Start("charmap.exe")
            Catch ex As System.ComponentModel.Win32Exception
                ShowInfoMessage("Character Map utility could not be found on system.")
            End Try
        End Sub

        Private Sub ShowFontDialog()
            Using frm = New FormFontDialog()
            ' The dialog is seeded with a copy of the selection's font and its color. A mixed-font
            ' selection passes Nothing as the font.
            If Not CurrentRichTextBox.SelectionFont Is Nothing Then
                frm.MyFont = CType(CurrentRichTextBox.SelectionFont.Clone(), System.Drawing.Font)
                frm.MyColor = CurrentRichTextBox.SelectionColor
            Else
                frm.MyFont = Nothing
            End If
            If frm.ShowDialog() = DialogResult.OK Then
                ' Name, size and style are applied as three separate passes, each reading the
                ' selection as the previous pass left it. The color is set last.
                ChangeFont(frm.MyFont.Name())
                ChangeFontSize(frm.MyFont.Size)
                ApplyFontStyle(frm.MyFont.Style)
                CurrentRichTextBox.SelectionColor = frm.MyColor
            End If
            End Using
        End Sub

        ''' <summary>
        ''' Gives every selected character exactly the given style; each keeps its own font name
        ''' and size.
        ''' </summary>
        Private Sub ApplyFontStyle(ByVal style As FontStyle)
            Dim oldFont As System.Drawing.Font
            If CurrentRichTextBox Is Nothing Then
                Return
            End If
            ' With only a caret, just the typing font at the caret changes.
            If CurrentRichTextBox.SelectionLength = 0 Then
                oldFont = CurrentRichTextBox.SelectionFont
                CurrentRichTextBox.SelectionFont = FontUtilities.GetFontWithSafeStyle(oldFont.Name, oldFont.Size, style)
                Return
            End If
            ' The selection is saved here because replacing SelectedRtf below changes it; it is
            ' restored afterwards so the user keeps the same range selected.
            Dim selectionStart As Integer = CurrentRichTextBox.SelectionStart
            Dim selectionLength As Integer = CurrentRichTextBox.SelectionLength
            Using theForm = New RichTextBoxControl()
                theForm.Rtf = CurrentRichTextBox.SelectedRtf
                For index As Integer = 0 To theForm.Text.Length - 1
                    theForm.Select(index, 1)
                    oldFont = theForm.SelectionFont
                    ' A character with no font reported is skipped rather than given a new one.
                    If oldFont IsNot Nothing Then
                        theForm.SelectionFont = FontUtilities.GetFontWithSafeStyle(oldFont.Name, oldFont.Size, style)
                    End If
                Next
                theForm.SelectionStart = 0
                theForm.SelectionLength = theForm.Text.Length
                ' Replaces the selected range with the restyled copy of itself.
                CurrentRichTextBox.SelectedRtf = theForm.SelectedRtf
                CurrentRichTextBox.SelectionStart = selectionStart
                CurrentRichTextBox.SelectionLength = selectionLength
            End Using
        End Sub

#End Region

#Region " Text Format Functions"

        ''' <summary>
        ''' Toggles subscript or superscript on the selection, or on the typing font at the caret.
        ''' At a caret with offset 0 and 12pt, superscript gives size 8 and offset CInt(6) = 6,
        ''' while subscript gives size 8 and offset -CInt(3) = -3. At a caret that already has a
        ''' nonzero offset, either button restores the size (8 / 2 * 3 = 12) and sets the offset to
        ''' 0.
        ''' </summary>
        Private Sub SelectedTextSubscriptSuperscript(ByVal subscript As Boolean)
            Dim charOffset As Integer
            Dim font As System.Drawing.Font
            Dim newFontSize As Single
            Dim oldFont As System.Drawing.Font
            Dim selectionStart As Integer
            Dim selectionLength As Integer

            If CurrentRichTextBox Is Nothing Then
                Return
            End If
            If CurrentRichTextBox.SelectionLength = 0 Then
                oldFont = CurrentRichTextBox.SelectionFont
                If CurrentRichTextBox.SelectionCharOffset = 0 Then
                    newFontSize = oldFont.Size / 3 * 2
                    If subscript Then
                        charOffset = -CInt(oldFont.Size * 0.25)
                    Else
                        charOffset = CInt(oldFont.Size * 0.5)
                    End If
                Else
                    newFontSize = oldFont.Size / 2 * 3
                    charOffset = 0
                End If
                font = FontUtilities.GetFontWithSafeStyle(oldFont.Name, newFontSize, oldFont.Style)
                CurrentRichTextBox.SelectionFont = font
                CurrentRichTextBox.SelectionCharOffset = charOffset
            Else
                selectionStart = CurrentRichTextBox.SelectionStart
                selectionLength = CurrentRichTextBox.SelectionLength
                ' Multi-character path: works on a scratch copy of the selected RTF.
                Dim theForm = New RichTextBoxControl
                theForm.Rtf = CurrentRichTextBox.SelectedRtf
                Dim mustAdjustCharOffset As Boolean
                Dim applyCharOffset As Boolean

                Try
                    ' A single character cannot mix offsets, so the mixed-state check runs only
                    ' for two or more.
                    If theForm.Text.Length > 1 Then
                        mustAdjustCharOffset = GetCharOffsetForMultipleCharacters()
                    End If

                    ' When the selection mixes baseline, raised or lowered characters, every
                    ' shifted character is first restored to full size and offset 0. The toggle
                    ' below then starts from the same state for all of them. For example, "x2"
                    ' with "2" superscripted becomes plain "x2" here, and then both characters are
                    ' shifted.
                    If mustAdjustCharOffset = True Then
                        For index As Integer = 0 To theForm.Text.Length - 1
                            theForm.Select(index, 1)
                            oldFont = theForm.SelectionFont
                            If theForm.SelectionCharOffset <> 0 Then
                                newFontSize = oldFont.Size / 2 * 3
                                font = FontUtilities.GetFontWithSafeStyle(oldFont.Name, newFontSize, oldFont.Style)
                                theForm.SelectionFont = font
                                theForm.SelectionCharOffset = 0
                            End If
                        Next

                    End If

                    ' Each character is checked against the requested direction. A character
                    ' shifted the opposite way is first restored to baseline, so it can then be
                    ' shifted the requested way.
                    For index As Integer = 0 To theForm.Text.Length - 1
                        theForm.Select(index, 1)
                        oldFont = theForm.SelectionFont
                        If subscript Then
                            If theForm.SelectionCharOffset > 0 Then
                                applyCharOffset = True
                            End If
                        Else
                            If theForm.SelectionCharOffset < 0 Then
                                applyCharOffset = True
                            End If
                        End If
                        If applyCharOffset = True Then
                            newFontSize = oldFont.Size / 2 * 3
                            font = FontUtilities.GetFontWithSafeStyle(oldFont.Name, newFontSize, oldFont.Style)
                            theForm.SelectionFont = font
                            theForm.SelectionCharOffset = 0
                        End If
                        ' A baseline character is shrunk and shifted. A character already shifted
                        ' in the requested direction is restored instead, so pressing the active
                        ' button again turns the effect off.
                        If theForm.SelectionCharOffset = 0 Then
                            oldFont = theForm.SelectionFont
                            newFontSize = oldFont.Size / 3 * 2
                            If subscript Then
                                charOffset = -CInt(oldFont.Size * 0.25)
                            Else
                                charOffset = CInt(oldFont.Size * 0.5)
                            End If
                        Else
                            newFontSize = oldFont.Size / 2 * 3
                            charOffset = 0
                        End If
                        font = FontUtilities.GetFontWithSafeStyle(oldFont.Name, newFontSize, oldFont.Style)
                        theForm.SelectionFont = font
                        theForm.SelectionCharOffset = charOffset
                    Next
                    theForm.SelectionStart = 0
                    theForm.SelectionLength = theForm.Text.Length
                    ' Layout is suspended while the selection is replaced and re-selected, then
                    ' resumed.
                    CurrentRichTextBox.SuspendLayout()
                    CurrentRichTextBox.SelectedRtf = theForm.SelectedRtf
                    CurrentRichTextBox.SelectionStart = selectionStart
                    CurrentRichTextBox.SelectionLength = selectionLength
                    CurrentRichTextBox.ResumeLayout()
                Catch ex As OverflowException

                Catch ex As NullReferenceException

                End Try
                ' Runs after the Try block. If an overflow or null font aborted the loop, the
                ' visible text is left unchanged.
                theForm.Dispose()

            End If
        End Sub

        ''' <summary>
        ''' Returns True when the selected characters use at least two of the three states:
        ''' baseline, raised and lowered. For example, offsets {0, 6} or {6, -3} give True, while
        ''' {6, 6} or {0, 0} give False.
        ''' </summary>
        Private Function GetCharOffsetForMultipleCharacters() As Boolean

            Dim hasFoundMatch As Boolean
            Dim hasNegative As Boolean
            Dim hasZero As Boolean
            Dim hasPositive As Boolean
            Dim testForm = New RichTextBoxControl()
            testForm.Rtf = CurrentRichTextBox.SelectedRtf
            For index As Integer = 0 To testForm.Text.Length - 1
                testForm.Select(index, 1)
                If testForm.SelectionCharOffset = 0 Then
                    hasZero = True
                End If
                If testForm.SelectionCharOffset > 0 Then
                    hasPositive = True
                End If
                If testForm.SelectionCharOffset < 0 Then
                    hasNegative = True
                End If
            Next
            testForm.Dispose()
            ' Any two of the three flags being set means the offsets are mixed.
            If hasZero And hasPositive Then
                hasFoundMatch = True
            End If
            If hasZero And hasNegative Then
                hasFoundMatch = True
            End If
            If hasPositive And hasNegative Then
                hasFoundMatch = True
            End If
            Return hasFoundMatch
        End Function

        ''' <summary>
        ''' Resets the selection to the box's base font family and size in regular style, on the
        ''' baseline, in black. If that family cannot be created in regular style, the
        ''' ArgumentException leaves the font as it was, but the offset and color are still reset.
        ''' </summary>
        Private Shared Sub ClearFormatting(ByVal richTextBox As RichTextBox)
            Dim oldFont As System.Drawing.Font = richTextBox.Font
            Dim newFontStyle As System.Drawing.FontStyle = FontStyle.Regular

            Try
                richTextBox.SelectionFont = New System.Drawing.Font(oldFont.FontFamily, oldFont.Size, newFontStyle)
            Catch ex As ArgumentException

            End Try

            richTextBox.SelectionCharOffset = 0
            richTextBox.SelectionColor = System.Drawing.Color.Black
        End Sub

#End Region

#Region " Special Textbox Characteristics "

        Private Sub _currentRichTextBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles _currentRichTextBox.LostFocus
            FocusLost()
        End Sub

        Private Sub _currentRichTextBox_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles _currentRichTextBox.KeyUp
            ' Runs on the key release after Ctrl+V, so the subscript and superscript control words
            ' are stripped from the clipboard's RTF as well.
            If e.Control Then
                If e.KeyCode = Keys.V Then
                    CleanUpClipboardRtf()
                End If
            End If
        End Sub

        ''' <summary>
        ''' Set True by FocusGained and False by FocusLost.
        ''' </summary>
        Private m_textBoxHasFocus As Boolean

        Private Sub _currentRichTextBox_SelectionChanged(ByVal sender As Object, ByVal e As EventArgs) Handles _currentRichTextBox.SelectionChanged
            ' Skipped while the control is disposing, so a selection change then neither raises
            ' the item event nor touches toolbar items.
            If Not Me.Disposing Then
                EventItemChanged()

                UpdateTextSelectionCommandState()
            End If
        End Sub

        Private Sub _currentRichTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _currentRichTextBox.TextChanged
            ' The context menu's Undo and Redo entries follow the box's own undo and redo
            ' availability after every text change.
            If _currentRichTextBox.CanUndo Then
                ToolStripMenuItemUndo.Enabled = True
            Else
                ToolStripMenuItemUndo.Enabled = False
            End If
            If _currentRichTextBox.CanRedo Then
                ToolStripMenuItemRedo.Enabled = True
            Else
                ToolStripMenuItemRedo.Enabled = False
            End If
        End Sub

        ''' <summary>
        ''' Moves focus between the item's text boxes with the Up and Down arrows. The sender's Tag
        ''' must hold its index in GetTextBoxArray, and the array passed in is replaced by that
        ''' result. Indexes are kept within 0 to 15: Down from Tag 15 gives 16 and does nothing, and
        ''' Up from Tag 0 gives -1 and does nothing.
        ''' </summary>
        Public Sub NavigateTextBoxes(ByVal sender As Object, ByVal e As KeyEventArgs, ByVal arrayTextBox() As RichTextBoxControl)
            If e.KeyCode = Keys.Down Then
                Dim thisTextBox = CType(sender, RichTextBoxControl)
                arrayTextBox = Me.GetTextBoxArray
                Dim nextBox As Integer = CType(thisTextBox.Tag, Integer) + 1
                If nextBox < 16 Then
                    arrayTextBox(nextBox).Focus()
                End If
            End If
            If e.KeyCode = Keys.Up Then
                Dim thisTextBox = CType(sender, RichTextBoxControl)
                arrayTextBox = Me.GetTextBoxArray
                Dim nextBox As Integer = CType(thisTextBox.Tag, Integer) - 1
                If nextBox > -1 Then
                    arrayTextBox(nextBox).Focus()
                End If
            End If
        End Sub

        ''' <summary>
        ''' Removes the \sub, \super and \nosupersub control words from the clipboard RTF and writes
        ''' the result back. Later pastes from the clipboard, inside or outside this control, get
        ''' the stripped RTF.
        ''' </summary>
        Private Shared Sub CleanUpClipboardRtf()
            Dim clipboardRtf As String = String.Empty
            clipboardRtf = ClipboardWrapper.GetRtf()
            clipboardRtf = Regex.Replace(clipboardRtf, "\\sub", "")
            clipboardRtf = Regex.Replace(clipboardRtf, "\\super", "")
            clipboardRtf = Regex.Replace(clipboardRtf, "\\nosupersub", "")
            ClipboardWrapper.SetRtf(clipboardRtf)
        End Sub

        Private Sub FocusLost()
            ' Disables the format commands and unchecks the style toggles when the box loses
            ' focus.
            UpdateFormatCommands(False)
            m_textBoxHasFocus = False
        End Sub

        ''' <summary>
        ''' Public so the owner can call it when a box of this item takes focus. It enables the
        ''' format commands and points the thesaurus at the current box.
        ''' </summary>
        Public Sub FocusGained()
            UpdateFormatCommands(True)
            Me.Thesaurus1.TextBoxBase = CurrentRichTextBox
            m_textBoxHasFocus = True
        End Sub

        ''' <summary>
        ''' Enables or disables the whole set of format commands at once, and passes the same state
        ''' on to FormWorkspace. Disabling also unchecks bold, italic, underline, superscript and
        ''' subscript. Enabling leaves their checked state to UpdateTextSelectionCommandState.
        ''' </summary>
        Public Sub UpdateFormatCommands(ByVal enabled As Boolean)
            If Not Me.CommandCutText Is Nothing Then

                Me.CommandCutText.Enabled = enabled
                Me.CommandCopyText.Enabled = enabled
                Me.CommandPasteDropDown.Enabled = enabled
                Me.CommandQuickSymbols.Enabled = enabled
                Me.CommandThesaurus.Enabled = enabled
                Me.CommandFontBold.Enabled = enabled
                Me.CommandFontItalic.Enabled = enabled
                Me.CommandFontUnderline.Enabled = enabled
                Me.CommandFontSuperscript.Enabled = enabled
                Me.CommandFontSubscript.Enabled = enabled

                If enabled = False Then
                    Me.CommandFontBold.Checked = enabled
                    Me.CommandFontItalic.Checked = enabled
                    Me.CommandFontUnderline.Checked = enabled
                    Me.CommandFontSuperscript.Checked = enabled
                    Me.CommandFontSubscript.Checked = enabled
                End If

                FormWorkspace.UpdateFormatCommands(enabled)
            End If

        End Sub

#End Region

#Region " Font Change Functions "

        ''' <summary>
        ''' Changes only the font name. Each character keeps its own size and style, so mixed sizes
        ''' survive.
        ''' </summary>
        Private Sub ChangeFont(ByVal fontName As String)
            Dim oldFont As System.Drawing.Font = Nothing
            Dim newFont As System.Drawing.Font = Nothing
            Dim selectionStart As Integer
            Dim selectionLength As Integer
            If CurrentRichTextBox Is Nothing Then
                Return
            End If

            ' With only a caret, just the typing font at the caret changes.
            If CurrentRichTextBox.SelectionLength = 0 Then
                oldFont = CurrentRichTextBox.SelectionFont
                newFont = FontUtilities.GetFontWithSafeStyle(fontName, oldFont.Size, oldFont.Style)
                CurrentRichTextBox.SelectionFont = newFont
            Else
                selectionStart = CurrentRichTextBox.SelectionStart
                selectionLength = CurrentRichTextBox.SelectionLength
                Dim theForm = New RichTextBoxControl
                theForm.Rtf = CurrentRichTextBox.SelectedRtf

                Try
                    For index As Integer = 0 To theForm.Text.Length - 1
                        theForm.Select(index, 1)
                        ' A character whose font cannot be read throws NullReferenceException and
                        ' keeps its old font; the loop carries on with the next character.
                        Try
                            oldFont = theForm.SelectionFont
                            newFont = FontUtilities.GetFontWithSafeStyle(fontName, oldFont.Size, oldFont.Style)
                            theForm.SelectionFont = newFont
                        Catch ex As NullReferenceException

                        End Try
                    Next
                    theForm.SelectionStart = 0
                    theForm.SelectionLength = theForm.Text.Length
                    CurrentRichTextBox.SuspendLayout()
                    CurrentRichTextBox.SelectedRtf = theForm.SelectedRtf
                    CurrentRichTextBox.SelectionStart = selectionStart
                    CurrentRichTextBox.SelectionLength = selectionLength
                    CurrentRichTextBox.ResumeLayout()
                Catch ex As OverflowException

                End Try
                theForm.Dispose()
            End If
        End Sub

        ''' <summary>
        ''' Sets the size of the selection, or of the typing font at the caret. Shifted characters
        ''' are kept proportional: they get two-thirds of the new size, and their offset is
        ''' recomputed from the new size. For a new size of 18, baseline text becomes 18.
        ''' Superscript becomes 12 with offset CInt(9) = 9. Subscript becomes 12 with offset
        ''' -CInt(4.5) = -4, because CInt rounds halves to even.
        ''' </summary>
        Public Overrides Sub ChangeFontSize(ByVal fontSize As Single)
            Dim charOffset As Integer
            Dim newFontSize As Single
            Dim oldFont As System.Drawing.Font
            Dim selectionStart As Integer
            Dim selectionLength As Integer
            Dim newFont As System.Drawing.Font

            If CurrentRichTextBox Is Nothing Then
                Return
            End If

            ' At a caret, the size is set directly and the current offset is left as it is.
            If CurrentRichTextBox.SelectionLength = 0 Then
                oldFont = CurrentRichTextBox.SelectionFont
                newFont = FontUtilities.GetFontWithSafeStyle(oldFont.Name, fontSize, oldFont.Style)
                CurrentRichTextBox.SelectionFont = newFont
            Else
                selectionStart = CurrentRichTextBox.SelectionStart
                selectionLength = CurrentRichTextBox.SelectionLength
                Dim theForm = New RichTextBoxControl
                theForm.Rtf = CurrentRichTextBox.SelectedRtf
                Try
                    For index As Integer = 0 To theForm.Text.Length - 1
                        theForm.Select(index, 1)
                        oldFont = theForm.SelectionFont
                        If theForm.SelectionCharOffset = 0 Then
                            newFontSize = fontSize
                        Else
                            newFontSize = fontSize / 3 * 2
                            If theForm.SelectionCharOffset < 0 Then
                                charOffset = -CInt(fontSize * 0.25)
                            Else
                                charOffset = CInt(fontSize * 0.5)
                            End If
                            theForm.SelectionCharOffset = charOffset
                        End If
                        newFont = FontUtilities.GetFontWithSafeStyle(oldFont.Name, newFontSize, oldFont.Style)
                        theForm.SelectionFont = newFont
                    Next
                    theForm.SelectionStart = 0
                    theForm.SelectionLength = theForm.Text.Length
                    CurrentRichTextBox.SuspendLayout()
                    CurrentRichTextBox.SelectedRtf = theForm.SelectedRtf
                    CurrentRichTextBox.SelectionStart = selectionStart
                    CurrentRichTextBox.SelectionLength = selectionLength
                    CurrentRichTextBox.ResumeLayout()
                Catch ex As OverflowException

                End Try
                theForm.Dispose()
            End If
        End Sub

        ''' <summary>
        ''' The bold, italic and underline commands share ChangeFontStyle; each passes its own flag.
        ''' </summary>
        Private Sub ChangeFontBold()
            If CurrentRichTextBox IsNot Nothing Then
                ChangeFontStyle(FontStyle.Bold)
            End If
        End Sub

        Private Sub ChangeFontItalic()
            If CurrentRichTextBox IsNot Nothing Then
                ChangeFontStyle(FontStyle.Italic)
            End If
        End Sub

        Private Sub ChangeFontUnderline()
            If CurrentRichTextBox IsNot Nothing Then
                ChangeFontStyle(FontStyle.Underline)
            End If
        End Sub

        ''' <summary>
        ''' Toggles one style flag. At a caret, the flag is added if absent and removed if present.
        ''' For example, toggling Bold on Bold|Italic gives Italic.
        ''' </summary>
        Private Sub ChangeFontStyle(ByVal style As FontStyle)
            Dim newFont As System.Drawing.Font = Nothing
            If CurrentRichTextBox Is Nothing Then
                Return
            End If
            Dim oldFont As System.Drawing.Font = Nothing
            Dim newFontStyle As System.Drawing.FontStyle

            If CurrentRichTextBox.SelectionLength = 0 Then
                oldFont = CurrentRichTextBox.SelectionFont
                Select Case style
                    Case FontStyle.Bold
                        If oldFont.Bold = True Then
                            ' Masks out just the one flag and keeps every other style bit.
                            newFontStyle = oldFont.Style And (Not (oldFont.Style And style))
                        Else
                            newFontStyle = oldFont.Style Or style
                        End If
                    Case FontStyle.Italic
                        If oldFont.Italic = True Then
                            newFontStyle = oldFont.Style And (Not (oldFont.Style And style))
                        Else
                            newFontStyle = oldFont.Style Or style
                        End If
                    Case FontStyle.Underline
                        If oldFont.Underline = True Then
                            newFontStyle = oldFont.Style And (Not (oldFont.Style And style))
                        Else
                            newFontStyle = oldFont.Style Or style
                        End If
                End Select
                newFont = FontUtilities.GetFontWithSafeStyle(oldFont.Name, oldFont.Size, newFontStyle)
                CurrentRichTextBox.SelectionFont = newFont
            Else

                Dim selectionStart As Integer = CurrentRichTextBox.SelectionStart
                Dim selectionLength As Integer = CurrentRichTextBox.SelectionLength
                Dim testForm = New RichTextBoxControl()
                testForm.Rtf = CurrentRichTextBox.SelectedRtf

                Try
                    ' The first loop only detects whether the characters differ in their whole
                    ' style, not just in the toggled flag; it stops at the first difference.
                    Dim checkStyle As Boolean
                    Dim tempStyle As FontStyle
                    For index As Integer = 0 To testForm.Text.Length - 1
                        testForm.Select(index, 1)
                        oldFont = testForm.SelectionFont
                        If index = 0 Then
                            tempStyle = oldFont.Style
                        Else
                            If tempStyle <> oldFont.Style Then
                                checkStyle = True
                                Exit For
                            End If
                        End If
                    Next
                    ' When the styles differ, every character is first reset to Regular, so the
                    ' other style bits are lost. For example, "a" bold and "b" regular with Italic
                    ' pressed: both become Regular here, then both become Italic below.
                    If checkStyle = True Then
                        For index As Integer = 0 To testForm.Text.Length - 1
                            testForm.Select(index, 1)
                            oldFont = testForm.SelectionFont
                            newFont = FontUtilities.GetFontWithSafeStyle(oldFont.Name, oldFont.Size, FontStyle.Regular)
                            testForm.SelectionFont = newFont
                        Next
                    End If

                    ' Each character then has the requested flag flipped on its own current style.
                    For index As Integer = 0 To testForm.Text.Length - 1
                        testForm.Select(index, 1)
                        oldFont = testForm.SelectionFont
                        Select Case style
                            Case FontStyle.Bold
                                If oldFont.Bold = True Then
                                    newFontStyle = oldFont.Style And (Not (oldFont.Style And style))
                                Else
                                    newFontStyle = oldFont.Style Or style
                                End If
                            Case FontStyle.Italic
                                If oldFont.Italic = True Then
                                    newFontStyle = oldFont.Style And (Not (oldFont.Style And style))
                                Else
                                    newFontStyle = oldFont.Style Or style
                                End If
                            Case FontStyle.Underline
                                If oldFont.Underline = True Then
                                    newFontStyle = oldFont.Style And (Not (oldFont.Style And style))
                                Else
                                    newFontStyle = oldFont.Style Or style
                                End If
                        End Select
                        newFont = FontUtilities.GetFontWithSafeStyle(oldFont.Name, oldFont.Size, newFontStyle)
                        testForm.SelectionFont = newFont
                    Next
                    ' The whole scratch text is selected, copied back over the user's selection,
                    ' and the original range is selected again.
                    testForm.SelectionStart = 0
                    testForm.SelectionLength = testForm.Text.Length
                    CurrentRichTextBox.SuspendLayout()
                    CurrentRichTextBox.SelectedRtf = testForm.SelectedRtf
                    CurrentRichTextBox.SelectionStart = selectionStart
                    CurrentRichTextBox.SelectionLength = selectionLength
                    CurrentRichTextBox.ResumeLayout()
                Catch ex As OverflowException

                End Try
                testForm.Dispose()
            End If
        End Sub

#End Region

    End Class
End Namespace
