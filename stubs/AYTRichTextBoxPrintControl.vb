' Small stand-in for the AYTRichTextBoxPrintControl library, written from the project's callers:
' they use what it inherits from the spell-checking rich text box, here with the RTF round trips
' made to behave under Mono as they do on Windows.
Imports System.Text.RegularExpressions

Namespace ZallaLor.AYTRichTextBoxPrintControl

    ''' <summary>
    ''' Evens out where Mono's rich text box differs from the Windows one in the RTF round trips
    ''' the editors make. Mono reads the paragraph mark that ends an RTF as one more line break,
    ''' puts the line breaks of RTF set into a selection at the end of the text, gives RTF set at
    ''' the end of the text the format of the character before it, reads the format of a text's
    ''' last character from the character before it unless a line break follows, reads a run of one
    ''' character that a control word ends without its format, gives text set over a selection the
    ''' format of the character before the selection, and drops the formats when the box's window
    ''' is made. So RTF given out always ends with a paragraph mark; RTF set or pasted into a
    ''' selection, or set into a box on a form, is taken without its final marks; a box on no form,
    ''' used to work through a copy of some text character by character, keeps one. RTF is read with
    ''' a placeholder character after each such run of one character and with a final paragraph
    ''' mark; then the placeholders go, and the line break of a mark the RTF did not have. Text set
    ''' over a selection goes in after it, in the format of its last character, then the selection
    ''' goes.
    ''' </summary>
    Public Class RichTextBoxControl
        Inherits Keyoti.RapidSpell.AYTRichTextBox

        Private m_busy As Boolean

        Public Shadows Property Rtf As String
            Get
                If TextLength = 0 Then Return MyBase.Rtf
                ' Mono writes no colour table when all the text has the box's ForeColor, and
                ' characters above U+00FF as \'hex.
                Dim value As String = MyBase.Rtf
                If Not value.Contains("\colortbl") Then value = value.Replace("{\*\generator", String.Format("{{\colortbl \red{0}\green{1}\blue{2};}}{{\*\generator", ForeColor.R, ForeColor.G, ForeColor.B))
                For Each c As Char In Text
                    If AscW(c) > 255 Then value = value.Replace("\'" & Hex(AscW(c)), "\u" & AscW(c) & "?")
                Next
                Return WithFinalParagraph(value)
            End Get
            Set(value As String)
                value = WithoutFinalParagraphs(value)
                If Parent Is Nothing Then value = WithFinalParagraph(value)
                ReadRtf(value)
                OnTextChanged(EventArgs.Empty)
            End Set
        End Property

        Public Shadows Property SelectedText As String
            Get
                Return MyBase.SelectedText
            End Get
            Set(value As String)
                ' Mono's SelectAll selects one character past the end of the text.
                Dim start As Integer = SelectionStart
                Dim length As Integer = Math.Min(SelectionLength, TextLength - start)
                m_busy = True
                Try
                    MyBase.[Select](start + length, 0)
                    MyBase.SelectedText = value
                    MyBase.[Select](start, length)
                    MyBase.SelectedText = String.Empty
                    MyBase.[Select](start + value.Length, 0)
                Finally
                    m_busy = False
                End Try
                OnTextChanged(EventArgs.Empty)
            End Set
        End Property

        Public Shadows Property SelectedRtf As String
            Get
                Return MyBase.SelectedRtf
            End Get
            Set(value As String)
                value = WithoutFinalParagraphs(value)
                If SelectionStart + SelectionLength < TextLength Then
                    MyBase.SelectedRtf = value
                    Return
                End If
                Dim start As Integer = SelectionStart
                Dim length As Integer = SelectionLength
                m_busy = True
                Try
                    AppendText(vbLf)
                    MyBase.[Select](start, length)
                    MyBase.SelectedRtf = value
                    MyBase.[Select](TextLength - 1, 1)
                    MyBase.SelectedText = String.Empty
                Finally
                    m_busy = False
                End Try
                OnTextChanged(EventArgs.Empty)
            End Set
        End Property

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

        Private Sub ReadRtf(value As String)
            ' A placeholder goes after each run of one character that a control word ends.
            Dim formatted As String = WithFinalParagraph(value)
            m_busy = True
            Try
                MyBase.Rtf = Regex.Replace(formatted, "((?>\\[a-z]+-?\d*) ?(?:[^\\{};\s]|\\'[0-9a-f]{2}))(?=\\[a-z])", "$1\'01")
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

        Private Shared Function WithFinalParagraph(rtf As String) As String
            If Regex.IsMatch(rtf, "\\par\s*}\s*$") Then Return rtf
            Return Regex.Replace(rtf, "}\s*$", "\par" & vbLf & "}")
        End Function
    End Class
End Namespace
