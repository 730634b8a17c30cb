Imports System.Globalization
Imports System.IO
Imports Keyoti.RapidSpell

Namespace ZallaLor.ValraVo
''' <summary>
''' Spelling: the dictionary named in the preferences (one of the Hunspell dictionaries installed
''' in the system folder below) and the interactive check of one text.
''' </summary>
Public Module SpellingUtilities
    Private Const DictionaryFolder As String = "/usr/share/hunspell"
    Private _installedDictionaries As Dictionary(Of String, String)

    ''' <summary>
    ''' The "change all" choices and "ignore all" words of a spell-check run. They are kept across
    ''' the texts and items of the run; the design view clears both when a run starts.
    ''' </summary>
    Public ReadOnly ChangeAllList As New List(Of ChangeAllItem)
    Public ReadOnly IgnoreList As New List(Of String)

    ''' <summary>
    ''' The dictionary file of the preferred dictionary. An unknown name (such as the first-run
    ''' default) falls back to U.S. English, or else the first dictionary installed.
    ''' </summary>
    Public ReadOnly Property DictionaryFilePath As String
        Get
            Dim dictionaries As Dictionary(Of String, String) = InstalledDictionaries()
            Dim name As String = FormWorkspace.AppSettings.SpellingDictionaryName
            If name IsNot Nothing AndAlso dictionaries.ContainsKey(name) Then Return dictionaries(name)
            For Each file As String In dictionaries.Values
                If Path.GetFileName(file) = "en_US.dic" Then Return file
            Next
            For Each file As String In dictionaries.Values
                Return file
            Next
            Return String.Empty
        End Get
    End Property

    ''' <summary>
    ''' The user's own word list, one word a line, in the application data folder.
    ''' </summary>
    Public ReadOnly Property UserDictionaryFilePath As String
        Get
            Return Path.Combine(FileUtilities.AcquireApplicationDataPath(), "userdictionary.txt")
        End Get
    End Property

    Public ReadOnly Property LanguageType As CultureInfo
        Get
            Return CultureOf(DictionaryFilePath)
        End Get
    End Property

    ''' <summary>
    ''' The names of the installed dictionaries, e.g. "English (United States)" for en_US.dic.
    ''' </summary>
    Public Function GetAvailableSpellCheckDictionaries() As ArrayList
        Return New ArrayList(InstalledDictionaries().Keys)
    End Function

    Public Function IsValidDictionary(ByVal dictionaryName As String) As Boolean
        Return dictionaryName IsNot Nothing AndAlso InstalledDictionaries().ContainsKey(dictionaryName)
    End Function

    ''' <summary>
    ''' Reads the preferred dictionary into memory, so the first check does not wait for it.
    ''' </summary>
    Public Sub LoadSpellCheckDictionary()
        CurrentDictionary()
    End Sub

    Friend Function CurrentDictionary() As SpellDictionary
        Return SpellDictionary.Open(DictionaryFilePath, UserDictionaryFilePath)
    End Function

    Private Function InstalledDictionaries() As Dictionary(Of String, String)
        If _installedDictionaries Is Nothing Then
            _installedDictionaries = New Dictionary(Of String, String)
            If Directory.Exists(DictionaryFolder) Then
                Dim files As String() = Directory.GetFiles(DictionaryFolder, "*.dic")
                Array.Sort(files)
                For Each file As String In files
                    Dim culture As CultureInfo = CultureOf(file)
                    If culture Is CultureInfo.InvariantCulture Then
                        _installedDictionaries(Path.GetFileNameWithoutExtension(file)) = file
                    Else
                        _installedDictionaries(culture.EnglishName) = file
                    End If
                Next
            End If
        End If
        Return _installedDictionaries
    End Function

    ''' <summary>
    ''' The culture of a dictionary file named by its language tag (en_US.dic is en-US); the
    ''' invariant culture for other names.
    ''' </summary>
    Private Function CultureOf(ByVal dictionaryFile As String) As CultureInfo
        Try
            Return CultureInfo.GetCultureInfo(Path.GetFileNameWithoutExtension(dictionaryFile).Replace("_"c, "-"c))
        Catch ex As ArgumentException
            Return CultureInfo.InvariantCulture
        End Try
    End Function

    ''' <summary>
    ''' True when the text holds a word the check would stop at: one the dictionary does not know
    ''' and that is not on the ignore list (in any case). False for text without words.
    ''' </summary>
    Public Function PreSpellCheck(ByVal text As String) As Boolean
        Dim dictionary As SpellDictionary = CurrentDictionary()
        If dictionary Is Nothing Then Return False
        For Each m As System.Text.RegularExpressions.Match In SpellDictionary.FindWords(text)
            If NeedsCheck(dictionary, m.Value) Then Return True
        Next
        Return False
    End Function

    Friend Function NeedsCheck(ByVal dictionary As SpellDictionary, ByVal word As String) As Boolean
        For Each ignored As String In IgnoreList
            If String.Equals(ignored, word, StringComparison.OrdinalIgnoreCase) Then Return False
        Next
        Return Not dictionary.Check(word)
    End Function

    ''' <summary>
    ''' Checks the text word by word in the spelling dialog, which shows only when a word needs a
    ''' decision. CheckedText holds the text with the changes made, also after a cancel.
    ''' </summary>
    Public Function SpellCheckItem(ByVal text As String) As SpellCheckResult
        Dim result As New SpellCheckResult
        result.CheckedText = text
        Dim dictionary As SpellDictionary = CurrentDictionary()
        If dictionary Is Nothing Then Return result
        Using form As New FormSpellCheck(dictionary, text)
            If form.FindNextWord() Then result.Canceled = (form.ShowDialog() = DialogResult.Cancel)
            result.CheckedText = form.CheckedText
        End Using
        Return result
    End Function
End Module
End Namespace
