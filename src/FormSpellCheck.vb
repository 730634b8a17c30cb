Imports System.Text.RegularExpressions
Imports Keyoti.RapidSpell

Namespace ZallaLor.ValraVo
''' <summary>
''' The spelling dialog for one text. It stops at each word that needs a decision, from the start
''' of the text on, and closes with OK at the end or with Cancel when the user stops.
''' </summary>
Public Class FormSpellCheck
    Private ReadOnly _dictionary As SpellDictionary
    ''' <summary>
    ''' Where the search for the next word goes on.
    ''' </summary>
    Private _position As Integer
    Private _word As Match

    Public Sub New(ByVal dictionary As SpellDictionary, ByVal text As String)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        _dictionary = dictionary
        CheckedText = text
    End Sub

    ''' <summary>
    ''' The text with the changes made so far.
    ''' </summary>
    Public Property CheckedText As String

    Private Sub FormSpellCheck_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Font = FormWorkspace.Font
    End Sub

    ''' <summary>
    ''' Finds the next word to stop at, making the "change all" changes on the way, and shows it with
    ''' its suggestions. False when the rest of the text needs nothing.
    ''' </summary>
    Public Function FindNextWord() As Boolean
        Do
            _word = Nothing
            For Each m As Match In SpellDictionary.FindWords(CheckedText)
                If m.Index >= _position AndAlso NeedsCheck(_dictionary, m.Value) Then
                    _word = m
                    Exit For
                End If
            Next
            If _word Is Nothing Then Return False
            Dim changeAll As ChangeAllItem = Nothing
            For Each item As ChangeAllItem In ChangeAllList
                If item.BadWord = _word.Value Then
                    changeAll = item
                    Exit For
                End If
            Next
            If changeAll Is Nothing Then Exit Do
            ReplaceWord(changeAll.NewWord)
        Loop
        TextContext.Text = CheckedText
        TextContext.Select(_word.Index, _word.Length)
        TextContext.ScrollToCaret()
        ListSuggestions.Items.Clear()
        ListSuggestions.Items.AddRange(_dictionary.Suggest(_word.Value).ToArray())
        TextChangeTo.Text = _word.Value
        If ListSuggestions.Items.Count > 0 Then ListSuggestions.SelectedIndex = 0
        Return True
    End Function

    Private Sub ReplaceWord(ByVal newWord As String)
        CheckedText = CheckedText.Remove(_word.Index, _word.Length).Insert(_word.Index, newWord)
        _position = _word.Index + newWord.Length
    End Sub

    ''' <summary>
    ''' Goes on to the next word, or closes the dialog when the text is done.
    ''' </summary>
    Private Sub GoOn()
        If Not FindNextWord() Then Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub ButtonIgnore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonIgnore.Click
        _position = _word.Index + _word.Length
        GoOn()
    End Sub

    Private Sub ButtonIgnoreAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonIgnoreAll.Click
        IgnoreList.Add(_word.Value)
        GoOn()
    End Sub

    Private Sub ButtonChange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonChange.Click
        ReplaceWord(TextChangeTo.Text)
        GoOn()
    End Sub

    Private Sub ButtonChangeAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonChangeAll.Click
        Dim changeAll As New ChangeAllItem
        changeAll.Index = ChangeAllList.Count
        changeAll.Key = _word.Value
        changeAll.BadWord = _word.Value
        changeAll.NewWord = TextChangeTo.Text
        ChangeAllList.Add(changeAll)
        ReplaceWord(TextChangeTo.Text)
        GoOn()
    End Sub

    Private Sub ListSuggestions_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListSuggestions.SelectedIndexChanged
        If ListSuggestions.SelectedItem IsNot Nothing Then TextChangeTo.Text = CStr(ListSuggestions.SelectedItem)
    End Sub

    Private Sub ListSuggestions_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListSuggestions.DoubleClick
        If ListSuggestions.SelectedItem IsNot Nothing Then ButtonChange.PerformClick()
    End Sub
End Class
End Namespace
