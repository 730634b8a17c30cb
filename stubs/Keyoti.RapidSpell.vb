' Small stand-in for the Keyoti RapidSpell library, written from the project's callers: a rich text
' box that underlines misspelt words, the as-you-type checker, and the word-list dictionary that
' the checker, the thesaurus stand-in and the program's spelling dialog share.
Imports System.ComponentModel
Imports System.Globalization
Imports System.IO
Imports System.Text.RegularExpressions

Namespace Keyoti.RapidSpell

    ''' <summary>
    ''' A Hunspell dictionary (.dic word list expanded by the prefix and suffix rules of its .aff file,
    ''' single-character flags) plus an optional user word list, one word a line. Each pair of files is
    ''' read once and kept.
    ''' </summary>
    Public Class SpellDictionary
        Private Shared ReadOnly Loaded As New Dictionary(Of String, SpellDictionary)
        Private Shared ReadOnly WordPattern As New Regex("(?<![\p{L}\d])\p{L}+(?:['’]\p{L}+)*(?![\p{L}\d])")
        Private ReadOnly _words As New HashSet(Of String)

        Private Structure AffixRule
            Public Prefix As Boolean
            Public Cross As Boolean
            Public Strip As String
            Public Append As String
            Public Condition As Regex
        End Structure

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
            Dim rules As Dictionary(Of Char, List(Of AffixRule)) = ReadAffixRules(Path.ChangeExtension(dictFilePath, ".aff"))
            ' The first line of a .dic file is the entry count; an entry is "word/FLAGS" with optional
            ' fields after a tab.
            For Each line As String In File.ReadLines(dictFilePath).Skip(1)
                Dim entry As String() = line.Split(ControlChars.Tab)(0).Trim().Split(New Char() {"/"c}, 2)
                If entry(0) = String.Empty Then Continue For
                _words.Add(entry(0))
                Dim applicable As New List(Of AffixRule)
                If entry.Length > 1 Then
                    For Each flag As Char In entry(1)
                        If rules.ContainsKey(flag) Then applicable.AddRange(rules(flag))
                    Next
                End If
                ' Suffixes first; a prefix goes on the stem and on the suffixed forms whose rules
                ' both allow combining.
                Dim crossForms As New List(Of String) From {entry(0)}
                For Each rule As AffixRule In applicable.Where(Function(r) Not r.Prefix)
                    Dim form As String = ApplyRule(rule, entry(0))
                    If form IsNot Nothing AndAlso _words.Add(form) AndAlso rule.Cross Then crossForms.Add(form)
                Next
                For Each rule As AffixRule In applicable.Where(Function(r) r.Prefix)
                    For Each baseForm As String In If(rule.Cross, crossForms, crossForms.Take(1))
                        Dim form As String = ApplyRule(rule, baseForm)
                        If form IsNot Nothing Then _words.Add(form)
                    Next
                Next
            Next
            If Not String.IsNullOrEmpty(userDictFile) AndAlso File.Exists(userDictFile) Then
                For Each line As String In File.ReadLines(userDictFile)
                    If line.Trim() <> String.Empty Then _words.Add(line.Trim())
                Next
            End If
        End Sub

        Private Shared Function ReadAffixRules(ByVal affPath As String) As Dictionary(Of Char, List(Of AffixRule))
            Dim rules As New Dictionary(Of Char, List(Of AffixRule))
            Dim cross As New Dictionary(Of Char, Boolean)
            If Not File.Exists(affPath) Then Return rules
            For Each line As String In File.ReadLines(affPath)
                Dim f As String() = line.Split(New Char() {" "c, ControlChars.Tab}, StringSplitOptions.RemoveEmptyEntries)
                If f.Length < 4 OrElse (f(0) <> "PFX" AndAlso f(0) <> "SFX") OrElse f(1).Length <> 1 Then Continue For
                Dim flag As Char = f(1)(0)
                If f.Length = 4 Then
                    ' Header: "SFX flag Y|N count".
                    cross(flag) = (f(2) = "Y")
                    rules(flag) = New List(Of AffixRule)
                ElseIf rules.ContainsKey(flag) Then
                    ' Rule: "SFX flag strip append condition", "0" meaning nothing.
                    Dim isPrefix As Boolean = (f(0) = "PFX")
                    rules(flag).Add(New AffixRule With {
                        .Prefix = isPrefix, .Cross = cross(flag),
                        .Strip = If(f(2) = "0", String.Empty, f(2)),
                        .Append = If(f(3).Split("/"c)(0) = "0", String.Empty, f(3).Split("/"c)(0)),
                        .Condition = New Regex(If(isPrefix, "^" & f(4), f(4) & "$"))})
                End If
            Next
            Return rules
        End Function

        Private Shared Function ApplyRule(ByVal rule As AffixRule, ByVal word As String) As String
            If Not rule.Condition.IsMatch(word) Then Return Nothing
            If rule.Prefix Then
                If Not word.StartsWith(rule.Strip, StringComparison.Ordinal) Then Return Nothing
                Return rule.Append & word.Substring(rule.Strip.Length)
            End If
            If Not word.EndsWith(rule.Strip, StringComparison.Ordinal) Then Return Nothing
            Return word.Substring(0, word.Length - rule.Strip.Length) & rule.Append
        End Function

        ''' <summary>
        ''' True when the dictionary knows the word. A capitalised or upper-case word is also right
        ''' when its lower-case or capitalised form is listed ("Hello", "HELLO", "PARIS").
        ''' </summary>
        Public Function Check(ByVal word As String) As Boolean
            word = word.Replace("’"c, "'"c)
            If _words.Contains(word) Then Return True
            Dim lower As String = word.ToLowerInvariant()
            Dim title As String = Char.ToUpperInvariant(lower(0)) & lower.Substring(1)
            If word <> title AndAlso word <> word.ToUpperInvariant() Then Return False
            Return _words.Contains(lower) OrElse _words.Contains(title)
        End Function

        ''' <summary>
        ''' Up to eight known words within two edits (insert, delete, change or swap of letters, case
        ''' ignored), the likeliest first.
        ''' </summary>
        Public Function Suggest(ByVal word As String) As List(Of String)
            Dim a As String = word.Replace("’"c, "'"c).ToLowerInvariant()
            Dim d(a.Length, a.Length + 2) As Integer
            Dim found As New List(Of Tuple(Of Integer, String))
            For Each candidate As String In _words
                If Math.Abs(candidate.Length - a.Length) > 2 Then Continue For
                Dim b As String = candidate.ToLowerInvariant()
                For i As Integer = 0 To a.Length : d(i, 0) = i : Next
                For j As Integer = 0 To b.Length : d(0, j) = j : Next
                For i As Integer = 1 To a.Length
                    For j As Integer = 1 To b.Length
                        Dim v As Integer = Math.Min(Math.Min(d(i - 1, j), d(i, j - 1)) + 1, d(i - 1, j - 1) + If(a(i - 1) = b(j - 1), 0, 1))
                        If i > 1 AndAlso j > 1 AndAlso a(i - 1) = b(j - 2) AndAlso a(i - 2) = b(j - 1) Then v = Math.Min(v, d(i - 2, j - 2) + 1)
                        d(i, j) = v
                    Next
                Next
                If d(a.Length, b.Length) > 2 OrElse candidate = word Then Continue For
                ' Nearest first; among equals, words holding every letter of the misspelling
                ' ("hello" for "helo", "the" for "teh"), then the nearest length, the same first
                ' letter, and a case that fits the word (no proper nouns for a lower-case word).
                Dim rest As New List(Of Char)(b)
                Dim holdsAll As Boolean = a.All(Function(c) rest.Remove(c))
                Dim caseFits As Boolean = Char.IsUpper(word(0)) OrElse candidate = b
                found.Add(Tuple.Create(d(a.Length, b.Length) * 32 + If(holdsAll, 0, 16) + Math.Abs(b.Length - a.Length) * 4 + If(b(0) = a(0), 0, 2) + If(caseFits, 0, 1), candidate))
            Next
            Return found.OrderBy(Function(t) t.Item1).ThenBy(Function(t) t.Item2, StringComparer.Ordinal).
                Select(Function(t) MatchCase(word, t.Item2)).Distinct().Take(8).ToList()
        End Function

        ''' <summary>
        ''' The words of a text: runs of letters, with inner apostrophes ("don't"); runs touching
        ''' digits are left out.
        ''' </summary>
        Public Shared Function FindWords(ByVal text As String) As IEnumerable(Of Match)
            Return WordPattern.Matches(If(text, String.Empty)).Cast(Of Match)()
        End Function

        ''' <summary>
        ''' The word that holds the position or ends at it, or Nothing.
        ''' </summary>
        Public Shared Function WordAt(ByVal text As String, ByVal position As Integer) As Match
            Return FindWords(text).FirstOrDefault(Function(m) m.Index <= position AndAlso position <= m.Index + m.Length)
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
            box.Select(index, oldWord.Length)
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
            Dim dictionary As SpellDictionary = If(Speller IsNot Nothing AndAlso Speller.CheckAsYouType, Speller.Dictionary, Nothing)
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
                        points.Add(New Point(x, If((x - start.X) Mod 4 = 0, y, y - 2)))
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
            Dim items As ToolStripItem() = dictionary.Suggest(word.Value).Select(Function(s) CType(New ToolStripMenuItem(s, Nothing, Sub() SpellDictionary.ReplaceWord(box, word.Index, word.Value, s)), ToolStripItem)).ToArray()
            Return If(items.Length = 0, Nothing, items)
        End Function
    End Class
End Namespace
