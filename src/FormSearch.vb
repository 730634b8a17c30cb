Imports ZallaLor.AYTRichTextBoxPrintControl

Namespace ZallaLor.ValraVo
''' <summary>
''' Modeless find and replace over the text boxes of the design view's item editors. Find Next
''' searches the current editor from the last match on, then the following items (wrapping round),
''' and selects the match in its box. Replace and Replace All edit the editors' boxes, so the
''' items are written back through their own Update like any other edit, and a replacement that
''' would make a box longer than its MaxLength is not made.
''' </summary>
Public Class FormSearch

    Private m_view As UDesignView

    ' The editor, box index and text position where the next search starts.
    Private m_editor As UTestItem
    Private m_boxIndex As Integer
    Private m_position As Integer

    Public Sub New(ByVal view As UDesignView)

        InitializeComponent()
        m_view = view

    End Sub

    Private Sub FormSearch_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Font = FormWorkspace.Font
        With FormWorkspace.AppSettings.SearchDialog
            ' A saved place that is off every screen falls back to the centre of the owner.
            If SystemInformation.VirtualScreen.Contains(.Left, .Top) Then
                Me.Location = New Point(.Left, .Top)
            ElseIf Me.Owner IsNot Nothing Then
                Me.Location = New Point(Owner.Left + (Owner.Width - Me.Width) \ 2, Owner.Top + (Owner.Height - Me.Height) \ 2)
            End If
            CheckBoxMatchCase.Checked = .MatchCase
            CheckBoxMatchWord.Checked = .MatchWord
        End With
        UpdateButtons()
    End Sub

    Private Sub FormSearch_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        With FormWorkspace.AppSettings.SearchDialog
            .Left = Me.Left
            .Top = Me.Top
            .MatchCase = CheckBoxMatchCase.Checked
            .MatchWord = CheckBoxMatchWord.Checked
        End With
    End Sub

    Private Sub UpdateButtons()
        Dim hasText As Boolean = TextBoxFind.Text <> String.Empty
        ButtonFindNext.Enabled = hasText
        ButtonReplace.Enabled = hasText
        ButtonReplaceAll.Enabled = hasText
    End Sub

    Private Sub TextBoxFind_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxFind.TextChanged
        UpdateButtons()
    End Sub

    Private Function GetFindOptions() As RichTextBoxFinds
        Dim options As RichTextBoxFinds = RichTextBoxFinds.None
        If CheckBoxMatchCase.Checked Then options = options Or RichTextBoxFinds.MatchCase
        If CheckBoxMatchWord.Checked Then options = options Or RichTextBoxFinds.WholeWord
        Return options
    End Function

    ''' <summary>
    ''' True while the design view still holds items to search.
    ''' </summary>
    Private Function ViewHasItems() As Boolean
        Return m_view IsNot Nothing AndAlso Not m_view.IsDisposed AndAlso m_view.TestItems IsNot Nothing _
            AndAlso m_view.TestItems.Count > 0 AndAlso m_view.CurrentUTestItem IsNot Nothing
    End Function

#Region " Find "

    Private Sub FindNext()
        If Not ViewHasItems() Then Return
        Dim options As RichTextBoxFinds = GetFindOptions()

        ' Pending edits go into the item first, so PreSearch sees the text on screen.
        m_view.UpdateCurrentUTestItem()
        If m_view.CurrentUTestItem IsNot m_editor Then SetSearchStart()
        If FindInEditor(options) Then Return

        ' The last round comes back to the starting item and searches it from its first box.
        Dim start As Integer = m_view.CurrentDataItemIndex
        Dim count As Integer = m_view.TestItems.Count
        For n As Integer = 1 To count
            Dim index As Integer = (start + n) Mod count
            Dim item As TestItem = m_view.TestItems(index)
            If item IsNot Nothing AndAlso item.PreSearch(TextBoxFind.Text, options) Then
                If index <> m_view.CurrentDataItemIndex Then m_view.MoveTo(index)
                SetSearchStart()
                If FindInEditor(options) Then Return
            End If
        Next

        SetSearchStart()
        ShowInfoMessage(Me, "The search text was not found.")
    End Sub

    Private Sub SetSearchStart()
        m_editor = m_view.CurrentUTestItem
        m_boxIndex = 0
        m_position = 0
    End Sub

    ''' <summary>
    ''' Looks for the next match in the current editor from the saved box and position, and
    ''' selects it. The selection stays visible while this window has the focus.
    ''' </summary>
    Private Function FindInEditor(ByVal options As RichTextBoxFinds) As Boolean
        Dim boxes() As RichTextBoxControl = m_editor.GetTextBoxArray()
        If boxes Is Nothing Then Return False

        For i As Integer = m_boxIndex To boxes.Length - 1
            Dim box As RichTextBoxControl = boxes(i)
            Dim start As Integer = 0
            If i = m_boxIndex Then start = m_position
            If box IsNot Nothing AndAlso start <= box.TextLength Then
                Dim found As Integer = box.Find(TextBoxFind.Text, start, options)
                If found >= 0 Then
                    box.HideSelection = False
                    box.Select(found, TextBoxFind.Text.Length)
                    box.ScrollToCaret()
                    m_boxIndex = i
                    m_position = found + TextBoxFind.Text.Length
                    Return True
                End If
            End If
        Next

        m_boxIndex = boxes.Length
        Return False
    End Function

    Private Sub ButtonFindNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonFindNext.Click
        FindNext()
    End Sub

#End Region

#Region " Replace "

    ''' <summary>
    ''' The box holding the match that Find Next selected, if its selection is still that text.
    ''' </summary>
    Private Function CurrentMatchBox() As RichTextBoxControl
        If Not ViewHasItems() OrElse m_editor IsNot m_view.CurrentUTestItem Then Return Nothing
        Dim boxes() As RichTextBoxControl = m_editor.GetTextBoxArray()
        If boxes Is Nothing OrElse m_boxIndex >= boxes.Length OrElse boxes(m_boxIndex) Is Nothing Then Return Nothing

        Dim box As RichTextBoxControl = boxes(m_boxIndex)
        If box.SelectionLength > 0 AndAlso String.Compare(box.SelectedText, TextBoxFind.Text, Not CheckBoxMatchCase.Checked) = 0 Then
            Return box
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' Replaces the selected match, unless the box would then hold more than its MaxLength.
    ''' </summary>
    Private Function ReplaceSelection(ByVal box As RichTextBoxControl) As Boolean
        If box.TextLength - box.SelectionLength + TextBoxReplace.Text.Length > box.MaxLength Then Return False
        box.SelectedText = TextBoxReplace.Text
        Return True
    End Function

    Private Sub ButtonReplace_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonReplace.Click
        Dim box As RichTextBoxControl = CurrentMatchBox()
        If box IsNot Nothing Then
            If Not ReplaceSelection(box) Then
                ShowInfoMessage(Me, "The text would be longer than this box allows, so it was not replaced.")
                Return
            End If
            m_position = box.SelectionStart
            m_editor.EventItemChanged()
        End If
        FindNext()
    End Sub

    ''' <summary>
    ''' Visits every item whose text holds the search text, replaces in its editor, and returns to
    ''' the starting item. Each MoveTo writes the item just edited back into the test.
    ''' </summary>
    Private Sub ButtonReplaceAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonReplaceAll.Click
        If Not ViewHasItems() Then Return
        Dim options As RichTextBoxFinds = GetFindOptions()
        Dim replaced, skipped As Integer

        Cursor.Current = Cursors.WaitCursor
        m_view.UpdateCurrentUTestItem()
        Dim start As Integer = m_view.CurrentDataItemIndex
        For i As Integer = 0 To m_view.TestItems.Count - 1
            Dim item As TestItem = m_view.TestItems(i)
            If item IsNot Nothing AndAlso item.PreSearch(TextBoxFind.Text, options) Then
                If i <> m_view.CurrentDataItemIndex Then m_view.MoveTo(i)
                Dim editorReplaced As Integer = ReplaceAllInEditor(m_view.CurrentUTestItem, options, skipped)
                If editorReplaced > 0 Then m_view.CurrentUTestItem.EventItemChanged()
                replaced += editorReplaced
            End If
        Next
        m_view.MoveTo(start)
        SetSearchStart()
        Cursor.Current = Cursors.Default

        Dim message As String = String.Format("{0} replacement(s) made.", replaced)
        If skipped > 0 Then message &= String.Format(" {0} not made, because the text would be longer than its box allows.", skipped)
        ShowInfoMessage(Me, message)
    End Sub

    Private Function ReplaceAllInEditor(ByVal editor As UTestItem, ByVal options As RichTextBoxFinds, ByRef skipped As Integer) As Integer
        Dim boxes() As RichTextBoxControl = editor.GetTextBoxArray()
        If boxes Is Nothing Then Return 0
        Dim replaced As Integer

        For Each box As RichTextBoxControl In boxes
            Dim position As Integer = 0
            Do While box IsNot Nothing AndAlso position <= box.TextLength
                Dim found As Integer = box.Find(TextBoxFind.Text, position, options)
                If found < 0 Then Exit Do
                box.Select(found, TextBoxFind.Text.Length)
                If ReplaceSelection(box) Then
                    replaced += 1
                    ' The search goes on after the inserted text, so it is never matched again.
                    position = found + TextBoxReplace.Text.Length
                Else
                    skipped += 1
                    position = found + TextBoxFind.Text.Length
                End If
            Loop
        Next

        Return replaced
    End Function

#End Region

    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

End Class
End Namespace
