' Small stand-in for the Keyoti Thesaurus library, written from the project's callers: synonyms
' for the word at the caret, from the MyThes thesaurus of the spelling dictionary's language
' (Debian package mythes-en-us for English).
Imports System.ComponentModel
Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions
Imports Keyoti.RapidSpell

Namespace Keyoti.Thesaurus.Windows

    Public Class DefaultDialogFormProvider
    End Class

    Public Class DefaultThesaurusControlProvider
    End Class

    ''' <summary>
    ''' Looks up synonyms of the word at the caret of TextBoxBase, in a dialog or as menu items,
    ''' and puts the chosen one in its place.
    ''' </summary>
    Public Class Thesaurus
        Inherits Component

        Private Const ThesaurusFolder As String = "/usr/share/mythes"
        Private Shared _indexFile As String
        Private Shared _index As Dictionary(Of String, Long)
        Private ReadOnly _dialogForm As New Form
        Private ReadOnly _labelWord As New Label
        Private ReadOnly _listSynonyms As New ListBox

        Public Property TextBoxBase As TextBoxBase
        Public Property TextBoxBases As TextBoxBase()
        Public Property ThirdPartyTextComponent As Object
        Public Property ThirdPartyTextComponents As Object()
        Public Property DialogFormProvider As DefaultDialogFormProvider
        Public Property ThesaurusControlProvider As DefaultThesaurusControlProvider

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
            Dim buttonReplace As New Button
            buttonReplace.Text = "&Replace"
            buttonReplace.DialogResult = DialogResult.OK
            Dim buttonCancel As New Button
            buttonCancel.Text = "Cancel"
            buttonCancel.DialogResult = DialogResult.Cancel
            Dim buttons As New FlowLayoutPanel
            buttons.Dock = DockStyle.Bottom
            buttons.FlowDirection = FlowDirection.RightToLeft
            buttons.AutoSize = True
            buttons.Controls.AddRange(New Control() {buttonCancel, buttonReplace})
            _labelWord.Dock = DockStyle.Top
            _listSynonyms.Dock = DockStyle.Fill
            AddHandler _listSynonyms.DoubleClick, AddressOf ListSynonyms_DoubleClick
            With _dialogForm
                .Text = "Thesaurus"
                .ClientSize = New Size(320, 300)
                .FormBorderStyle = FormBorderStyle.SizableToolWindow
                .ShowInTaskbar = False
                .AcceptButton = buttonReplace
                .CancelButton = buttonCancel
                .Controls.AddRange(New Control() {_listSynonyms, _labelWord, buttons})
            End With
        End Sub

        Public ReadOnly Property DialogForm As Form
            Get
                Return _dialogForm
            End Get
        End Property

        ''' <summary>
        ''' Element 0 is the word that holds the position or ends at it ("" when there is none),
        ''' element 1 its start.
        ''' </summary>
        Public Function GetWord(ByVal position As Integer, ByVal text As String) As Object()
            If position < 0 OrElse position > text.Length Then Throw New ArgumentOutOfRangeException("position")
            Dim word As Match = SpellDictionary.WordAt(text, position)
            If word Is Nothing Then Return New Object() {String.Empty, position}
            Return New Object() {word.Value, word.Index}
        End Function

        ''' <summary>
        ''' Shows the synonyms of the word at the caret and puts the chosen one in its place.
        ''' </summary>
        Public Sub ShowDialog()
            Dim box As TextBoxBase = TextBoxBase
            Dim found As Object() = GetWord(box.SelectionStart, box.Text)
            Dim word As String = CStr(found(0))
            _listSynonyms.Items.Clear()
            _listSynonyms.Items.AddRange(Lookup(word).ToArray())
            If _listSynonyms.Items.Count > 0 Then _listSynonyms.SelectedIndex = 0
            If word = String.Empty Then
                _labelWord.Text = "No word at the caret."
            ElseIf _listSynonyms.Items.Count = 0 Then
                _labelWord.Text = "No synonyms for """ & word & """."
            Else
                _labelWord.Text = "Synonyms for """ & word & """:"
            End If
            If _dialogForm.ShowDialog(box.FindForm()) = DialogResult.OK AndAlso _listSynonyms.SelectedItem IsNot Nothing Then
                SpellDictionary.ReplaceWord(box, CInt(found(1)), word, CStr(_listSynonyms.SelectedItem))
            End If
        End Sub

        Private Sub ListSynonyms_DoubleClick(ByVal sender As Object, ByVal e As EventArgs)
            If _listSynonyms.SelectedItem IsNot Nothing Then _dialogForm.DialogResult = DialogResult.OK
        End Sub

        ''' <summary>
        ''' Menu items with the synonyms of the word at the caret (at most fifteen), each replacing
        ''' it when clicked; Nothing when there are none.
        ''' </summary>
        Public Function GetSuggestionToolStripItems() As ToolStripItem()
            Dim box As TextBoxBase = TextBoxBase
            Dim found As Object() = GetWord(box.SelectionStart, box.Text)
            Dim word As String = CStr(found(0))
            Dim items As New List(Of ToolStripItem)
            For Each synonym As String In Lookup(word)
                If items.Count = 15 Then Exit For
                items.Add(New SuggestionItem(synonym, box, CInt(found(1)), word))
            Next
            If items.Count = 0 Then Return Nothing
            Return items.ToArray()
        End Function

        ''' <summary>
        ''' The synonyms of all meanings of a word, in the thesaurus's order, without antonyms,
        ''' notes such as "(generic term)" and repeats.
        ''' </summary>
        Private Shared Function Lookup(ByVal word As String) As List(Of String)
            Dim result As New List(Of String)
            Dim offset As Long
            If word = String.Empty OrElse Not LoadIndex() OrElse Not (_index.TryGetValue(word, offset) OrElse _index.TryGetValue(word.ToLowerInvariant(), offset)) Then Return result
            ' A .dat entry is "word|count" followed by count lines "(part of speech)|synonym|...".
            Using reader As New StreamReader(New FileStream(Path.ChangeExtension(_indexFile, ".dat"), FileMode.Open, FileAccess.Read), Encoding.UTF8)
                reader.BaseStream.Seek(offset, SeekOrigin.Begin)
                Dim count As Integer = CInt(reader.ReadLine().Split("|"c)(1))
                For i As Integer = 1 To count
                    Dim fields As String() = reader.ReadLine().Split("|"c)
                    For f As Integer = 1 To fields.Length - 1
                        Dim synonym As String = fields(f)
                        If synonym.Contains("(antonym)") Then Continue For
                        synonym = Regex.Replace(synonym, "\s*\([^)]*\)", String.Empty).Trim()
                        If synonym <> String.Empty AndAlso Not synonym.Equals(word, StringComparison.OrdinalIgnoreCase) AndAlso Not result.Contains(synonym) Then result.Add(synonym)
                    Next
                Next
            End Using
            Return result
        End Function

        ''' <summary>
        ''' Reads the .idx file ("word|byte offset into the .dat file" after two header lines) of the
        ''' spelling dictionary's language, or of any installed thesaurus; False when there is none.
        ''' </summary>
        Private Shared Function LoadIndex() As Boolean
            Dim language As String = "en_US"
            If SpellDictionary.Current IsNot Nothing Then language = SpellDictionary.Current.Language
            Dim indexFile As String = Path.Combine(ThesaurusFolder, "th_" & language & "_v2.idx")
            If Not File.Exists(indexFile) Then
                indexFile = Nothing
                If Directory.Exists(ThesaurusFolder) Then
                    For Each found As String In Directory.GetFiles(ThesaurusFolder, "th_*.idx")
                        If indexFile Is Nothing Then indexFile = found
                    Next
                End If
            End If
            If indexFile Is Nothing Then Return False
            If indexFile <> _indexFile Then
                Dim index As New Dictionary(Of String, Long)
                Dim lines As String() = File.ReadAllLines(indexFile, Encoding.UTF8)
                For l As Integer = 2 To lines.Length - 1
                    Dim line As String = lines(l)
                    Dim bar As Integer = line.LastIndexOf("|"c)
                    If bar > 0 Then index(line.Substring(0, bar)) = CLng(line.Substring(bar + 1))
                Next
                _index = index
                _indexFile = indexFile
            End If
            Return True
        End Function

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then _dialogForm.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class
End Namespace
