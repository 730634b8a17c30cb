' Small stand-in for the AYTRichTextBoxPrintControl library, written from the project's callers:
' they use what it inherits from the spell-checking rich text box, here with the RTF round trips
' made to behave under Mono as they do on Windows.
Imports System.Text.RegularExpressions

Namespace ZallaLor.AYTRichTextBoxPrintControl

    ''' <summary>
    ''' Evens out where Mono's rich text box differs from the Windows one in the RTF round trips
    ''' the editors make. Mono reads a value that is not RTF as RTF, reads the paragraph mark that
    ''' ends an RTF as one more line break, puts the line breaks of RTF set into a selection at the
    ''' end of the text, gives text or RTF set at the end of the text the format of the character
    ''' before it (and a last run of one character the format of the run before), reads the format
    ''' of a text's last character from the character before it unless a line break follows, reads
    ''' a run of one character that a control word ends without its format, gives text set over a
    ''' selection the format of the character before the selection, gives a deletion's format to
    ''' the last run of its line when that run is no longer than the deletion, writes a brace near
    ''' the end of a run unescaped once earlier braces or backslashes of the run were escaped,
    ''' ends a whole word only at white space and parentheses, and at no line end of a last line
    ''' that a deletion left without a line break, draws an old selection over RTF being read,
    ''' and drops the formats when the box's window is
    ''' made. So a value that is not RTF is set as plain text; RTF given out always ends with a
    ''' paragraph mark and has its braces escaped; RTF set or pasted into a selection, or set into a
    ''' box on a form, is taken without its final marks; a box on no form, used to work through a
    ''' copy of some text character by character, keeps one. RTF is read with no selection, with a
    ''' placeholder character after each such run of one character and with a final paragraph
    ''' mark; then the placeholders go, and the line break of a mark the RTF did not have. Text or
    ''' RTF set over a selection goes in while the text, read again, has a line break after it:
    ''' text after the selection, in the format of its last character, RTF in its place once it has
    ''' gone. The selection goes while as many spaces end its line, then the spaces and the line
    ''' break go. Find looks itself for a whole word.
    ''' </summary>
    Public Class RichTextBoxControl
        Inherits Keyoti.RapidSpell.AYTRichTextBox

        Private m_busy As Boolean

        Public Shadows Property Rtf As String
            Get
                If TextLength = 0 Then Return MyBase.Rtf
                ' Mono writes no colour table when all the text has the box's ForeColor, and
                ' characters above U+00FF as \'hex.
                Dim value As String = WithBracesEscaped(MyBase.Rtf)
                If Not value.Contains("\colortbl") Then value = value.Replace("{\*\generator", String.Format("{{\colortbl \red{0}\green{1}\blue{2};}}{{\*\generator", ForeColor.R, ForeColor.G, ForeColor.B))
                For Each c As Char In Text
                    If AscW(c) > 255 Then value = value.Replace("\'" & Hex(AscW(c)), "\u" & AscW(c) & "?")
                Next
                Return WithFinalParagraph(value)
            End Get
            Set(value As String)
                If value Is Nothing OrElse Not value.StartsWith("{\rtf") Then
                    Text = value
                    Return
                End If
                value = WithoutFinalParagraphs(value)
                If Parent Is Nothing Then value = WithFinalParagraph(value)
                ReadRtf(value)
                OnTextChanged(EventArgs.Empty)
            End Set
        End Property

        Public Overrides Property SelectedText As String
            Get
                Return MyBase.SelectedText
            End Get
            Set(value As String)
                ReplaceSelection(value, False)
            End Set
        End Property

        Public Shadows Property SelectedRtf As String
            Get
                Return WithBracesEscaped(MyBase.SelectedRtf)
            End Get
            Set(value As String)
                ReplaceSelection(WithoutFinalParagraphs(value), True)
            End Set
        End Property

        ''' <summary>
        ''' Mono's whole-word search ends a word only at white space and parentheses, and takes no
        ''' line end for a word's end once a deletion has left the text's last line without a line
        ''' break, so a whole word is looked for here: a match with no letter or digit on either side.
        ''' </summary>
        Public Overloads Function Find(str As String, start As Integer, options As RichTextBoxFinds) As Integer
            If (options And RichTextBoxFinds.WholeWord) = 0 Then Return MyBase.Find(str, start, options)
            Dim padded As String = " " & Text & " "
            Dim found As Integer = start - 1
            Do
                found = MyBase.Find(str, found + 1, options Xor RichTextBoxFinds.WholeWord)
            Loop While found >= 0 AndAlso (Char.IsLetterOrDigit(padded(found)) OrElse Char.IsLetterOrDigit(padded(found + str.Length + 1)))
            Return found
        End Function

        Public Overloads Function Find(str As String, options As RichTextBoxFinds) As Integer
            Return Find(str, 0, options)
        End Function

        Public Shadows Sub Paste()
            If Clipboard.ContainsText(TextDataFormat.Rtf) Then
                SelectedRtf = Clipboard.GetText(TextDataFormat.Rtf)
            Else
                MyBase.Paste()
            End If
        End Sub

        Protected Overrides Sub CreateHandle()
            Dim formatted As String = Nothing
            If TextLength > 0 Then formatted = Rtf
            MyBase.CreateHandle()
            If formatted Is Nothing Then Return
            ReadRtf(WithoutFinalParagraphs(formatted))
        End Sub

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            If Not m_busy Then MyBase.OnTextChanged(e)
        End Sub

        Protected Overrides Sub OnSelectionChanged(e As EventArgs)
            If Not m_busy Then MyBase.OnSelectionChanged(e)
        End Sub

        Private Sub ReplaceSelection(value As String, isRtf As Boolean)
            ' Mono's SelectAll selects one character past the end of the text.
            Dim start As Integer = SelectionStart
            Dim length As Integer = Math.Min(SelectionLength, TextLength - start)
            Dim lineBreak As Boolean = Not Text.EndsWith(vbLf)
            ' ReadRtf clears m_busy when it ends, so it runs first.
            If lineBreak Then ReadRtf(WithFinalParagraph(Rtf))
            m_busy = True
            Try
                Dim before As Integer = TextLength
                MyBase.[Select](start + length, 0)
                If Not isRtf Then MyBase.SelectedText = value
                ' Spaces at the end of the line keep its last run longer than the deletion.
                Dim lineEnd As Integer = (Text & vbLf).IndexOf(vbLf, start + length + TextLength - before)
                MyBase.[Select](lineEnd, 0)
                MyBase.SelectedText = New String(" "c, length)
                MyBase.[Select](start, length)
                MyBase.SelectedText = String.Empty
                MyBase.[Select](lineEnd - length, length)
                MyBase.SelectedText = String.Empty
                MyBase.[Select](start, 0)
                If isRtf Then MyBase.SelectedRtf = value
                Dim inserted As Integer = TextLength - before + length
                If lineBreak Then
                    MyBase.[Select](TextLength - 1, 1)
                    MyBase.SelectedText = String.Empty
                End If
                MyBase.[Select](start + inserted, 0)
            Finally
                m_busy = False
            End Try
            OnTextChanged(EventArgs.Empty)
            OnSelectionChanged(EventArgs.Empty)
        End Sub

        Private Sub ReadRtf(value As String)
            ' A placeholder goes after each run of one character that a control word ends.
            Dim formatted As String = WithFinalParagraph(value)
            m_busy = True
            Try
                ' Mono draws a selection made before the text is read again from the new text's lines.
                MyBase.[Select](0, 0)
                MyBase.Rtf = Regex.Replace(formatted, "((?>\\[a-z]+-?\d* ?)(?<!\\colortbl ?|\\blue\d+ ?)(?:[^\\{}\r\n]|\\[\\{}]|\\'[0-9a-f]{2}))(?=\\[a-z])", "$1\'01")
                Dim read As String = Text
                For i As Integer = read.Length - 1 To 0 Step -1
                    If read(i) = ChrW(1) Then
                        MyBase.[Select](i, 1)
                        MyBase.SelectedText = String.Empty
                    End If
                Next
                If formatted <> value Then
                    MyBase.[Select](TextLength - 1, 1)
                    MyBase.SelectedText = String.Empty
                End If
            Finally
                m_busy = False
            End Try
        End Sub

        Private Shared Function WithoutFinalParagraphs(rtf As String) As String
            Return Regex.Replace(rtf, "(\\par\s*)+}\s*$", "}")
        End Function

        Private Shared Function WithBracesEscaped(rtf As String) As String
            Return Regex.Replace(rtf, "[{}](?<=\\pard[\s\S]*?(?<!\\)(?:\\\\)*.)(?!\s*$)", "\$0")
        End Function

        Private Shared Function WithFinalParagraph(rtf As String) As String
            If Regex.IsMatch(rtf, "\\par\s*}\s*$") Then Return rtf
            Return Regex.Replace(rtf, "}\s*$", "\par" & vbLf & "}")
        End Function
    End Class
End Namespace
