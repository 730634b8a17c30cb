' Small stand-in for the Keyoti RapidSpell library, written from the project's callers: a rich text
' box that underlines misspelt words, the as-you-type checker, and the word-list dictionary that
' the checker, the thesaurus stand-in and the program's spelling dialog share.
Imports System.ComponentModel
Imports System.Globalization
Imports System.IO
Imports System.Text.RegularExpressions

Namespace Keyoti.RapidSpell

    ''' <summary>
    ''' A Hunspell dictionary (.dic and .aff files, read by WeCantSpell.Hunspell) plus an optional
    ''' user word list, one word a line. Each pair of files is read once and kept.
    ''' </summary>
    Public Class SpellDictionary
        Private Shared ReadOnly Loaded As New Dictionary(Of String, SpellDictionary)
        Private Shared ReadOnly WordPattern As New Regex("(?<![\p{L}\d])\p{L}+(?:['’]\p{L}+)*(?![\p{L}\d])")
        Private ReadOnly _words As WeCantSpell.Hunspell.WordList

        ''' <summary>
        ''' The dictionary opened last; the thesaurus follows its language.
        ''' </summary>
        Public Shared Property Current As SpellDictionary

        ''' <summary>
        ''' The language tag of the file name, e.g. "en_US".
        ''' </summary>
        Public ReadOnly Property Language As String

        ''' <summary>
        ''' The dictionary of the given files, read on first use; Nothing when the .dic file is missing.
        ''' </summary>
        Public Shared Function Open(ByVal dictFilePath As String, ByVal userDictFile As String) As SpellDictionary
            If String.IsNullOrEmpty(dictFilePath) OrElse Not File.Exists(dictFilePath) Then Return Nothing
            Dim key As String = dictFilePath & "|" & userDictFile
            SyncLock Loaded
                If Not Loaded.ContainsKey(key) Then Loaded(key) = New SpellDictionary(dictFilePath, userDictFile)
                Current = Loaded(key)
            End SyncLock
            Return Current
        End Function

        Private Sub New(ByVal dictFilePath As String, ByVal userDictFile As String)
            Language = Path.GetFileNameWithoutExtension(dictFilePath)
            _words = WeCantSpell.Hunspell.WordList.CreateFromFiles(dictFilePath)
            If Not String.IsNullOrEmpty(userDictFile) AndAlso File.Exists(userDictFile) Then
                For Each line As String In File.ReadLines(userDictFile)
                    If line.Trim() <> String.Empty Then _words.Add(line.Trim())
                Next
            End If
        End Sub

        ''' <summary>
        ''' True when the dictionary knows the word.
        ''' </summary>
        Public Function Check(ByVal word As String) As Boolean
            Return _words.Check(word)
        End Function

        ''' <summary>
        ''' The dictionary's suggestions for the word, the likeliest first.
        ''' </summary>
        Public Function Suggest(ByVal word As String) As List(Of String)
            Return New List(Of String)(_words.Suggest(word))
        End Function

        ''' <summary>
        ''' The words of a text: runs of letters, with inner apostrophes ("don't"); runs touching
        ''' digits are left out.
        ''' </summary>
        Public Shared Function FindWords(ByVal text As String) As IEnumerable(Of Match)
            Dim words As New List(Of Match)
            If text Is Nothing Then Return words
            For Each m As Match In WordPattern.Matches(text)
                words.Add(m)
            Next
            Return words
        End Function

        ''' <summary>
        ''' The word that holds the position or ends at it, or Nothing.
        ''' </summary>
        Public Shared Function WordAt(ByVal text As String, ByVal position As Integer) As Match
            For Each m As Match In FindWords(text)
                If m.Index <= position AndAlso position <= m.Index + m.Length Then Return m
            Next
            Return Nothing
        End Function

        ''' <summary>
        ''' Gives the new word the case of the old one when that is capitalised or upper case.
        ''' </summary>
        Public Shared Function MatchCase(ByVal oldWord As String, ByVal newWord As String) As String
            If newWord = String.Empty OrElse oldWord.Length < 1 OrElse Not Char.IsUpper(oldWord(0)) Then Return newWord
            If oldWord.Length > 1 AndAlso oldWord = oldWord.ToUpperInvariant() Then Return newWord.ToUpperInvariant()
            Return Char.ToUpperInvariant(newWord(0)) & newWord.Substring(1)
        End Function

        ''' <summary>
        ''' Replaces the word at index in the box, in the old word's case; the selection keeps its
        ''' formatting in a rich text box.
        ''' </summary>
        Public Shared Sub ReplaceWord(ByVal box As TextBoxBase, ByVal index As Integer, ByVal oldWord As String, ByVal newWord As String)
            box.[Select](index, oldWord.Length)
            box.SelectedText = MatchCase(oldWord, newWord)
        End Sub
    End Class

    ''' <summary>
    ''' A rich text box that draws a red wavy line under the words its as-you-type checker marks.
    ''' </summary>
    Public Class AYTRichTextBox
        Inherits RichTextBox

        Private Const WM_PAINT As Integer = &HF
        Friend Speller As RapidSpellAsYouType
        Friend ReadOnly Misspelt As New List(Of CharacterRange)

        Public Property ContextMenuDefault As ContextMenu
        Public Property ContextMenuStripDefault As ContextMenuStrip
        Public Property ShowCutCopyPasteContextMenu As Boolean
        Public Property ShowCutCopyPasteContextMenuStrip As Boolean
        Public Property UnderlineYOffset As Integer
        Public Property UseAccurateBaselineOffsetMethod As Boolean
        Public Property UseUndoCompatibleTextAccess As Boolean

        ''' <summary>
        ''' Marks the words the dictionary does not know, except the one being typed at the caret.
        ''' </summary>
        Friend Sub CheckSpelling()
            Dim hadMarks As Boolean = Misspelt.Count > 0
            Misspelt.Clear()
            Dim dictionary As SpellDictionary = Nothing
            If Speller IsNot Nothing AndAlso Speller.CheckAsYouType Then dictionary = Speller.Dictionary
            If dictionary IsNot Nothing Then
                For Each m As Match In SpellDictionary.FindWords(Text)
                    If (Not Focused OrElse m.Index + m.Length <> SelectionStart) AndAlso Not dictionary.Check(m.Value) Then Misspelt.Add(New CharacterRange(m.Index, m.Length))
                Next
            End If
            If hadMarks OrElse Misspelt.Count > 0 Then Invalidate()
        End Sub

        Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
            MyBase.OnTextChanged(e)
            CheckSpelling()
        End Sub

        Protected Overrides Sub OnEnter(ByVal e As EventArgs)
            MyBase.OnEnter(e)
            If Speller IsNot Nothing Then Speller.ActiveBox = Me
        End Sub

        Protected Overrides Sub OnLeave(ByVal e As EventArgs)
            MyBase.OnLeave(e)
            CheckSpelling()
        End Sub

        ''' <summary>
        ''' A right click without a selection puts the caret on the clicked word, so the context menu
        ''' offers spellings and synonyms for that word.
        ''' </summary>
        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            If Speller IsNot Nothing Then Speller.ActiveBox = Me
            If e.Button = MouseButtons.Right AndAlso SelectionLength = 0 Then [Select](GetCharIndexFromPosition(e.Location), 0)
            MyBase.OnMouseDown(e)
        End Sub

        Protected Overrides Sub WndProc(ByRef m As Message)
            MyBase.WndProc(m)
            If m.Msg <> WM_PAINT OrElse Misspelt.Count = 0 Then Return
            Using g As Graphics = CreateGraphics(), pen As New Pen(Color.Red)
                For Each range As CharacterRange In Misspelt
                    If range.First + range.Length > TextLength Then Continue For
                    Dim start As Point = GetPositionFromCharIndex(range.First)
                    Dim width As Integer = TextRenderer.MeasureText(g, Text.Substring(range.First, range.Length), Font, Size.Empty, TextFormatFlags.NoPadding).Width
                    Dim y As Integer = start.Y + Font.Height + UnderlineYOffset - 2
                    Dim points As New List(Of Point)
                    For x As Integer = start.X To start.X + width Step 2
                        If (x - start.X) Mod 4 = 0 Then
                            points.Add(New Point(x, y))
                        Else
                            points.Add(New Point(x, y - 2))
                        End If
                    Next
                    If points.Count > 1 Then g.DrawLines(pen, points.ToArray())
                Next
            End Using
        End Sub
    End Class

    ''' <summary>
    ''' Checks the registered boxes as the user types and offers suggestions for the word at the
    ''' caret of the box last entered or clicked.
    ''' </summary>
    Public Class RapidSpellAsYouType
        Inherits Component

        Private ReadOnly _boxes As New List(Of AYTRichTextBox)
        Private _dictFilePath As String = String.Empty
        Private _userDictionaryFile As String = String.Empty
        Private _checkAsYouType As Boolean = True
        Friend ActiveBox As AYTRichTextBox

        Public Property DictFilePath As String
            Get
                Return _dictFilePath
            End Get
            Set(ByVal value As String)
                _dictFilePath = value
                CheckAll()
            End Set
        End Property

        Public Property UserDictionaryFile As String
            Get
                Return _userDictionaryFile
            End Get
            Set(ByVal value As String)
                _userDictionaryFile = value
                CheckAll()
            End Set
        End Property

        Public Property CheckAsYouType As Boolean
            Get
                Return _checkAsYouType
            End Get
            Set(ByVal value As Boolean)
                _checkAsYouType = value
                CheckAll()
            End Set
        End Property

        ''' <summary>
        ''' The dictionary's language; case rules come from the dictionary itself.
        ''' </summary>
        Public Property LanguageParser As CultureInfo
        Public Property AutoCorrectEnabled As Boolean
        Public Property IgnoreIncorrectSentenceCapitalization As Boolean

        Friend ReadOnly Property Dictionary As SpellDictionary
            Get
                Return SpellDictionary.Open(_dictFilePath, _userDictionaryFile)
            End Get
        End Property

        Public Sub AddTextComponent(ByVal box As AYTRichTextBox)
            If Not _boxes.Contains(box) Then _boxes.Add(box)
            box.Speller = Me
            box.CheckSpelling()
        End Sub

        Public Sub RemoveTextComponent(ByVal box As AYTRichTextBox)
            _boxes.Remove(box)
            If ActiveBox Is box Then ActiveBox = Nothing
            box.Speller = Nothing
            box.CheckSpelling()
        End Sub

        Private Sub CheckAll()
            For Each box As AYTRichTextBox In _boxes
                box.CheckSpelling()
            Next
        End Sub

        ''' <summary>
        ''' Menu items with the suggestions for the misspelt word at the caret, each replacing it when
        ''' clicked; Nothing when the word is right or nothing is near.
        ''' </summary>
        Public Function GetSuggestionsToolStripItems() As ToolStripItem()
            Dim box As AYTRichTextBox = ActiveBox
            Dim dictionary As SpellDictionary = Me.Dictionary
            If box Is Nothing OrElse dictionary Is Nothing Then Return Nothing
            Dim word As Match = SpellDictionary.WordAt(box.Text, box.SelectionStart)
            If word Is Nothing OrElse dictionary.Check(word.Value) Then Return Nothing
            Dim items As New List(Of ToolStripItem)
            For Each suggestion As String In dictionary.Suggest(word.Value)
                items.Add(New SuggestionItem(suggestion, box, word.Index, word.Value))
            Next
            If items.Count = 0 Then Return Nothing
            Return items.ToArray()
        End Function
    End Class

    ''' <summary>
    ''' A menu item that puts its text in place of a word of a box when clicked.
    ''' </summary>
    Friend Class SuggestionItem
        Inherits ToolStripMenuItem

        Private ReadOnly _box As TextBoxBase
        Private ReadOnly _index As Integer
        Private ReadOnly _word As String

        Public Sub New(ByVal text As String, ByVal box As TextBoxBase, ByVal index As Integer, ByVal word As String)
            MyBase.New(text)
            _box = box
            _index = index
            _word = word
        End Sub

        Protected Overrides Sub OnClick(ByVal e As EventArgs)
            MyBase.OnClick(e)
            SpellDictionary.ReplaceWord(_box, _index, _word, Text)
        End Sub
    End Class
End Namespace
