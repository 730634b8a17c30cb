Imports System.IO
Imports System.Xml
Imports System.Xml.XPath
Imports System.Xml.Serialization
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.Text.RegularExpressions

Namespace ZallaLor.ValraVo
Public Module RichTextUtilities
    ''' <summary>
    ''' Every measurement in this module goes through this one hidden TextBox Graphics. That gives
    ''' all widths the same device resolution.
    ''' </summary>
    Dim MyTextBox As New TextBox
    Dim MyGraphics As Graphics = MyTextBox.CreateGraphics

#Region "Conversion - Spans to Characters and back"
    Public Function RichTextSpansToCharacters(ByVal spanCollection As RichTextSpanCollection) As RichTextCharacterCollection
        Dim foundationCharacters As New RichTextCharacterCollection

        Dim currentCharacter As RichTextCharacter
        Dim currentSpan As RichTextSpan
        Dim characterFont As Font
        Dim characterAlignment As Integer
        Dim myStringFormat As StringFormat = Nothing
        myStringFormat = StringFormat.GenericTypographic
        myStringFormat.FormatFlags = StringFormatFlags.NoClip
        myStringFormat.Alignment = StringAlignment.Near
        myStringFormat.LineAlignment = StringAlignment.Near
        ' This hint is set on the shared module Graphics and stays in effect for every later
        ' measurement, including TextToCharacters.
        MyGraphics.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias

        Try

            ' If a NullReferenceException is raised, the method returns the characters built up to
            ' that point. The collection is never Nothing.
            For spanCounter As Integer = 0 To spanCollection.Count - 1
                currentSpan = spanCollection(spanCounter)

                For charCounter As Integer = 0 To currentSpan.Text.Length - 1

                    currentCharacter = New RichTextCharacter

                    currentCharacter.Text = currentSpan.Text.Substring(charCounter, 1)

                    ' Do not set the character font = to the span font. Clone so each character
                    ' has its own font object.
                    characterFont = CType(currentSpan.Font.Clone, Font)
                    currentCharacter.Font = characterFont

                    characterAlignment = FontUtilities.GetFontBaselineOffset(characterFont)

                    currentCharacter.BaselineOffset = characterAlignment

                    currentCharacter.Color = currentSpan.Color

                    currentCharacter.CharOffset = currentSpan.CharOffset

                    ' A lone space measured with the typographic format comes out at or near zero
                    ' width, so a space takes the width of "f" instead. GetSpaceWidth uses the
                    ' same letter, so both widths agree.
                    If Asc(currentCharacter.Text) = 32 Then
                        ' CInt rounds to the nearest whole pixel, with halves going to the even
                        ' value. For example, 7.5 becomes 8 and 6.5 becomes 6. A word's width is
                        ' the sum of these rounded values.
                        currentCharacter.Width = CInt(MyGraphics.MeasureString("f", characterFont, 0, myStringFormat).Width)
                    Else
                        currentCharacter.Width = CInt(MyGraphics.MeasureString(currentCharacter.Text, characterFont, 0, myStringFormat).Width)
                    End If

                    ' Font.Height is the font's line spacing in pixels, not the glyph's drawn
                    ' height.
                    currentCharacter.Height = characterFont.Height

                    foundationCharacters.Add(currentCharacter)

                Next charCounter

            Next spanCounter

        Catch ex As NullReferenceException

        End Try

        Return foundationCharacters
    End Function

    Public Function TextSpansToRtf(ByVal spans As RichTextSpanCollection) As String

        Using displayRtf As New RichTextBox
            Dim spanCharStart As Integer
            Dim spanCounter As Integer
            ' All text is placed first so that the selection indices below point at the right
            ' characters.
            For i As Integer = 0 To spans.Count - 1
                displayRtf.Text += spans(i).Text
            Next i
            For spanCounter = 0 To spans.Count - 1
                displayRtf.SelectionStart = spanCharStart
                displayRtf.SelectionLength = spans(spanCounter).Text.Length
                displayRtf.SelectionFont = spans(spanCounter).Font ' Font
                displayRtf.SelectionColor = spans(spanCounter).Color ' Span Color
                displayRtf.SelectionCharOffset = spans(spanCounter).CharOffset

                ' Running start for the next span. For example, spans "ab" and "cde" select 0 to 2
                ' for the first and 2 to 5 for the second.
                spanCharStart += spans(spanCounter).Text.Length

            Next

            Return displayRtf.Rtf
        End Using

    End Function

    Public Function GetSpaceWidth(ByVal currentFont As Font) As Integer

        Return StringUtilities.GetNonBufferedStringWidth("f", currentFont)

    End Function

    ''' <summary>
    ''' Unlike RichTextSpansToCharacters, this method shares the one Font object across all
    ''' characters. It sets no baseline, color or offset, and measures spaces directly rather than
    ''' with "f".
    ''' </summary>
    Public Function TextToCharacters(ByVal text As String, ByVal font As Font) As RichTextCharacterCollection
        ' Font must be the clipboard font indicated by startchar and endchar of the text selection

        Dim myStringFormat As StringFormat = Nothing
        myStringFormat = StringFormat.GenericTypographic
        myStringFormat.FormatFlags = StringFormatFlags.NoClip

        Dim foundationCharacters As New RichTextCharacterCollection
        Dim newCharacter As RichTextCharacter

        For charCounter As Integer = 0 To text.Length - 1

            newCharacter = New RichTextCharacter
            newCharacter.Text = text.Substring(charCounter, 1)
            newCharacter.Font = font

            newCharacter.Width = CInt(MyGraphics.MeasureString(newCharacter.Text, font, 0, myStringFormat).Width)

            newCharacter.Height = newCharacter.Font.Height

            foundationCharacters.Add(newCharacter)

        Next charCounter

        Return foundationCharacters

    End Function

#End Region

#Region "General Conversion"
    Public Function LegacyTextToRtf(ByVal text As String, ByVal textFont As Font, ByVal textColor As Color) As String
        ' The editors' box: its RTF names the colour of text in its ForeColor, as Mono's own leaves out.
        Using rtfConvert As New AYTRichTextBoxPrintControl.RichTextBoxControl
            rtfConvert.Font = textFont
            rtfConvert.ForeColor = textColor

            rtfConvert.Text = text

            Return rtfConvert.Rtf
        End Using

    End Function

#End Region

#Region "Word Counting"
    ''' <summary>
    ''' Returns the 1-based number of the word that holds characterPosition. For "ab cd", position 3
    ''' gives 2. A position on a space counts the word before it, so position 2 gives 1. A position
    ''' past the end gives the total word count, and empty text gives 0.
    ''' </summary>
    Public Function GetWordPositionFromText(ByVal text As String, ByVal characterPosition As Integer) As Integer
        Dim currentWord As String = String.Empty
        Dim currentCharacter As String = String.Empty
        Dim wordCount As Integer

        For textCounter As Integer = 0 To text.Length - 1

            ' Adding one here turns the count of completed words into the number of the word being
            ' reached.
            If textCounter = characterPosition Then

                wordCount += 1

                Exit For

            End If

            ' Get the next character
            currentCharacter = text.Substring(textCounter, 1)

            If currentCharacter = String.Empty Then

                Continue For
            ElseIf currentCharacter = Convert.ToChar(32) Then

                ' Make sure that the current word is actually a word and not a
                ' duplicate space.
                If currentWord.Length > 0 Then

                    ' We found a word
                    wordCount += 1

                    ' Start building the next word
                    currentWord = String.Empty

                End If
            ElseIf currentCharacter = Convert.ToChar(10) Then

                ' We are at a new line character
                If currentWord.Length > 0 Then
                    wordCount += 1
                    currentWord = String.Empty
                End If
            Else
                ' Build the word


                currentWord += currentCharacter

                If textCounter = text.Length - 1 AndAlso currentWord.Length > 0 Then
                    wordCount += 1
                End If

            End If

        Next textCounter

        Return wordCount

    End Function

    ''' <summary>
    ''' Only spaces and line feeds separate words, so "a\tb" counts as one word. For example, "Hi
    ''' there\n you" counts 3.
    ''' </summary>
    Public Function GetWordCountFromText(ByVal text As String) As Integer
        Dim currentWord As String = String.Empty
        Dim currentCharacter As String = String.Empty
        Dim wordCount As Integer

        For textCounter As Integer = 0 To text.Length - 1

            ' Get the next character
            currentCharacter = text.Substring(textCounter, 1)

            If currentCharacter = String.Empty Then

                Continue For

            ElseIf currentCharacter = Convert.ToChar(32) Then

                ' Make sure that the current word is actually a word and not a
                ' duplicate space.
                If currentWord.Length > 0 Then

                    ' We found a word

                    wordCount += 1

                    ' Start building the next word
                    currentWord = String.Empty

                End If

            ElseIf currentCharacter = Convert.ToChar(10) Then

                ' We are at a new line character
                If currentWord.Length > 0 Then
                    wordCount += 1
                    currentWord = String.Empty
                End If

            Else

                ' Build the word

                currentWord += currentCharacter

                ' The last word has no trailing separator, so it is counted when its final
                ' character is reached.
                If textCounter = text.Length - 1 AndAlso currentWord.Length > 0 Then
                    wordCount += 1
                End If

            End If

        Next textCounter

        Return wordCount

    End Function
#End Region

#Region "Sub Super Script Filtering"
    Function RemoveSubscriptSuperscript(ByVal rtf As String) As String

        Dim SubSuperScriptRegex As String = "\\super|\\sub"

        ' We need to track the number of curly braces that we count.
        ' We start with 1 below because we expect that we will have to
        ' find a closing curly brace.  When we find this, we are done
        ' with this particular match.  If we find anything other than
        ' a closing curly brace, it must be an opening curly brace,
        ' which causes us to track the total opening/closing curly
        ' braces.  We will use this variable for that.
        Dim curlyBraceCounter As Integer

        ' Create a match object for our first match of subscript or
        ' superscript.
        Dim myMatch As Match = Regex.Match(rtf, SubSuperScriptRegex)

        ' Execute a loop statement statement while we still have a successful
        ' match to process.
        While myMatch.Success
            ' Set the initial curly brace count to 1.
            curlyBraceCounter = 1

            ' Loop through all of the characters that follow this one
            ' searching for an opening and/our closing curly brace.  We
            ' will start looking at the next character and move forward
            ' from there.
            For i As Integer = myMatch.Index + 2 To rtf.Length
                ' The current character we are viewing is an open curly brace.
                ' Increment the curly brace counter.
                If rtf.Chars(i) = "{"c Then
                    curlyBraceCounter += 1
                ElseIf rtf.Chars(i) = "}"c Then
                    ' Decrement the curly brace counter.
                    curlyBraceCounter -= 1
                End If

                ' If the counter is 0, remove the matched string.  Otherwise,
                ' Increment the loop counter to process the next character
                ' in the string.
                If curlyBraceCounter = 0 Then
                    ' Record the starting index for the match.
                    Dim myStartIndex As Integer = myMatch.Index

                    ' Record the length of the text using the current index - The
                    ' starting index, adding 1.
                    Dim myLength As Integer = i - myMatch.Index + 1

                    ' Begin the string removal.
                    rtf = rtf.Remove(myStartIndex, myLength)

                    ' We are done looking through this string.  Issue an exit for loop
                    ' statement.
                    Exit For
                End If
            Next i

            ' Get the next match in the string.
            myMatch = Regex.Match(rtf, SubSuperScriptRegex)

        End While    ' myMatch.Success

        ' Return the rtf string with all subscript/superscript matches removed.
        Return rtf
    End Function
#End Region

End Module


Public Class RichTextWord
    Implements IDisposable
    Private _characters As New RichTextCharacterCollection
    Private _text As String = String.Empty
    Private _font As Font
    Private _left As Integer
    Private _width As Integer
    Private _height As Integer
    Private _lineHeight As Integer
    Private _isNewLine As Boolean

#Region "Properties"
    Public ReadOnly Property Characters() As RichTextCharacterCollection
        Get
            Return _characters
        End Get
    End Property

    Public Property Text() As String
        Get
            Return _text
        End Get
        Set(ByVal value As String)
            _text = value
        End Set
    End Property

    <Browsable(True)> _
    Public Property Font() As Font
        Get
            Return _font
        End Get
        Set(ByVal value As Font)
            _font = value
        End Set
    End Property

    <Browsable(True)> _
    Public Property Left() As Integer
        Get
            Return _left
        End Get
        Set(ByVal value As Integer)
            _left = value
        End Set
    End Property

    <Browsable(True)> _
    Public Property Width() As Integer
        Get
            Return _width
        End Get
        Set(ByVal value As Integer)
            _width = value
        End Set
    End Property

    <Browsable(True)> _
    Public Property Height() As Integer
        Get
            Return _height
        End Get
        Set(ByVal value As Integer)
            _height = value
        End Set
    End Property

    Public Property LineHeight() As Integer
        Get
            Return _lineHeight
        End Get
        Set(ByVal value As Integer)
            _lineHeight = value
        End Set
    End Property

    Public Property IsNewLine() As Boolean
        Get
            Return _isNewLine
        End Get
        Set(ByVal value As Boolean)
            _isNewLine = value
        End Set
    End Property

#End Region

#Region "Methods"

    ''' <summary>
    ''' This sets the word's Left and lays the characters out end to end from there. For example,
    ''' left 10 with widths 5 and 7 puts the characters at 10 and 15.
    ''' </summary>
    Public Sub PositionX(ByVal left As Integer)
        Me.Left = left
        Dim leftStart As Integer = left
        For Each character As RichTextCharacter In Characters
            character.Left = leftStart
            leftStart += character.Width
        Next character
    End Sub

    ''' <summary>
    ''' This shifts the word and every character by the same amount, keeping their relative spacing.
    ''' </summary>
    Public Sub IncrementX(ByVal incrementedLeft As Integer)
        Me.Left += incrementedLeft
        For Each character As RichTextCharacter In Characters
            character.Left += incrementedLeft
        Next character
    End Sub

    Public Sub PositionYBaseline(ByVal baseline As Integer)
        For Each character As RichTextCharacter In Characters
            ' Top is the baseline minus each character's own offset, so mixed font sizes share one
            ' baseline. For example, baseline 100 with offset 14 gives Top 86.
            character.Top = baseline - character.BaselineOffset
        Next character
    End Sub

    Public Sub Draw(ByVal myGraphics As Graphics, ByVal zoom As Single, ByVal leftOffset As Integer, ByVal topOffset As Integer, ByVal myStringFormat As StringFormat, ByVal drawKey As Boolean)
        ' The caller's StringFormat is changed here and stays changed. On screen, each character
        ' is centred in its own measured width. DrawPdf resets the format to Near.
        myStringFormat.Alignment = StringAlignment.Center
        myStringFormat.LineAlignment = StringAlignment.Near
        Dim myForeBrush As New SolidBrush(Color.Black)
        Dim myFont As Font = Nothing
        Dim myLocation As PointF
        Dim myRectangle As RectangleF
        Dim myLeft, myTop, myHeight, myWidth As Single
        For Each character As RichTextCharacter In Characters
            myTop = character.Top
            ' CharOffset is subtracted in unscaled units before zoom, so a positive offset raises
            ' the character. The scrolling offsets are subtracted after scaling, so they are in
            ' screen pixels. For example, Left 40 at zoom 1.5 with leftOffset 10 draws at x 50.
            myTop -= character.CharOffset
            myTop = myTop * zoom - topOffset
            myLeft = character.Left * zoom - leftOffset
            myWidth = character.Width * zoom
            myHeight = character.Height * zoom
            ' The font size is scaled by zoom for each character, so the glyphs grow with the
            ' positions computed above.
            myFont = New Font(character.Font.Name, character.Font.Size * zoom, character.Font.Style)
            myLocation = New PointF(myLeft, myTop)

            ' Hidden characters are drawn in KeyColor only when drawing the answer key. Otherwise
            ' they are drawn in white.
            If character.IsHidden = True Then
                If drawKey = True Then
                    myForeBrush.Color = character.KeyColor
                Else
                    myForeBrush.Color = Color.White
                End If
            Else
                myForeBrush.Color = character.Color
            End If
            myRectangle = New RectangleF(myLocation.X, myLocation.Y, myWidth, myHeight)
            myGraphics.DrawString(character.Text, myFont, myForeBrush, myRectangle, myStringFormat)
            myFont.Dispose()

        Next character

        If myForeBrush IsNot Nothing Then
            myForeBrush.Dispose()
        End If
        If myFont IsNot Nothing Then
            myFont.Dispose()
        End If
    End Sub

    Public Sub DrawPdf(ByVal pdf As C1.C1Pdf.C1PdfDocument, ByVal objStringFormat As StringFormat, ByVal drawKey As Boolean)
        objStringFormat.LineAlignment = StringAlignment.Near
        objStringFormat.Alignment = StringAlignment.Near
        Dim myForeBrush As New SolidBrush(Color.Black)
        Dim myLeft, myTop, myHeight, myWidth As Single
        Dim myLocation As PointF
        Dim myRectangle As RectangleF
        For Each character As RichTextCharacter In Characters
            myTop = character.Top
            myTop -= character.CharOffset
            myLeft = character.Left
            ' PDF output ignores zoom and scroll offsets. Positions and sizes go through
            ' Utilities.ToPoints instead.
            myLocation = New PointF(Utilities.ToPoints(myLeft), Utilities.ToPoints(myTop))
            myWidth = Utilities.ToPoints(character.Width)
            myHeight = Utilities.ToPoints(character.Height)

            If character.IsHidden = True Then
                If drawKey = True Then
                    myForeBrush.Color = character.KeyColor
                Else
                    myForeBrush.Color = Color.White
                End If
            Else
                myForeBrush.Color = character.Color
            End If

            myRectangle = New RectangleF(myLocation.X, myLocation.Y, myWidth, myHeight)

            ' These exceptions are caught per character, so one character that fails to draw is
            ' skipped and the rest of the word is still drawn.
            Try
                pdf.DrawString(character.Text, character.Font, myForeBrush, myRectangle, objStringFormat)
            Catch ex As EndOfStreamException

            Catch ex1 As NotSupportedException

            End Try

        Next character

        If myForeBrush IsNot Nothing Then
            myForeBrush.Dispose()
        End If

    End Sub

#Region "IDisposable Support"
    ' To detect redundant calls
    Private disposedValue As Boolean

    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not disposedValue Then
            If disposing Then
                ' Dispose of the characters in this collection
                If _characters IsNot Nothing Then
                    ' The word owns its Characters collection and disposes it together with
                    ' itself.
                    _characters.Dispose()
                End If
            End If
        End If
        disposedValue = True
    End Sub

    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

#End Region

End Class

<Serializable()>
Public Class RichTextWordCollection
    Inherits Collection(Of RichTextWord)
    Implements IDisposable

#Region "Constructors"
    Public Sub New()
        MyBase.New()
    End Sub

    Public Sub New(ByVal characterCollection As RichTextCharacterCollection)

        Dim currentCharacter As RichTextCharacter
        Dim currentWord As New RichTextWord

        For Counter As Integer = 0 To characterCollection.Count - 1
            currentCharacter = characterCollection.Item(Counter)

            If currentCharacter.Text = String.Empty Then
                Continue For
            End If

            ' Test for a non printable character
            Select Case Asc((currentCharacter.Text))
                ' Codes 0 to 8 and 11 to 29 are dropped. A carriage return (13) falls in this
                ' range and vanishes, so only the line feed (10) marks a line break. A tab (9)
                ' goes to the Else branch and becomes part of a word.
                Case 0 To 8, 11 To 29

                    ' We ignore this character

                Case Else


                    ' Test for a space
                    If currentCharacter.Text = Convert.ToChar(32) Then
                        ' This is a space character.  Add this to the width of the current character.
                        ' This will handle multiple spaces.

                        currentWord.Width += currentCharacter.Width

                        currentWord.Text += currentCharacter.Text

                        currentWord.Characters.Add(currentCharacter)
                        currentWord.Font = currentCharacter.Font

                        ' The word goes into the list as soon as its space is added. So if the
                        ' text ends with a space, no separate end-of-text add is needed.
                        MyBase.Items.Add(currentWord)

                        ' Start the new word
                        currentWord = New RichTextWord


                    ElseIf currentCharacter.Text = Convert.ToChar(10) Then
                        ' This is a hard wired carriage return/line feed

                        ' Add the word to this line
                        MyBase.Items.Add(currentWord)

                        ' New word
                        currentWord = New RichTextWord
                        currentWord.IsNewLine = True
                        MyBase.Items.Add(currentWord)
                        currentWord = New RichTextWord

                    Else
                        ' Set the line height of the current word

                        If currentCharacter.Height > currentWord.Height Then
                            currentWord.Height = currentCharacter.Height
                        End If

                        ' Add this character to the current character

                        currentWord.Width += currentCharacter.Width
                        currentWord.Text += currentCharacter.Text
                        currentWord.Characters.Add(currentCharacter)



                        ' Test for the end of the character collection
                        If Counter = characterCollection.Count - 1 Then
                            MyBase.Items.Add(currentWord)
                        End If


                    End If
            End Select


        Next Counter

    End Sub
#End Region

    ''' <summary>
    ''' This method follows the same splitting rules as the constructor. It adds to whatever the
    ''' collection already holds and never clears it first.
    ''' </summary>
    Sub NewWordCombo(ByVal characterCollection As RichTextCharacterCollection)
        Dim currentCharacter As RichTextCharacter
        Dim currentWord As New RichTextWord

        For Counter As Integer = 0 To characterCollection.Count - 1
            currentCharacter = characterCollection.Item(Counter)

            If currentCharacter.Text = String.Empty Then
                Continue For
            End If

            ' Test for a non printable character
            Select Case Asc((currentCharacter.Text))
                Case 0 To 8, 11 To 29

                    ' We ignore this character

                Case Else


                    ' Test for a space
                    If currentCharacter.Text = Convert.ToChar(32) Then
                        ' This is a space character.  Add this to the wdith of the current character.
                        ' This will handle multiple spaces.

                        currentWord.Width += currentCharacter.Width
                        currentWord.Text += currentCharacter.Text


                        currentWord.Characters.Add(currentCharacter)
                        currentWord.Font = currentCharacter.Font

                        MyBase.Items.Add(currentWord)

                        ' Start the new word
                        currentWord = New RichTextWord


                    ElseIf currentCharacter.Text = Convert.ToChar(10) Then
                        ' This is a hard wired carriage return/line feed

                        ' Add the word to this line
                        MyBase.Items.Add(currentWord)

                        ' New word
                        currentWord = New RichTextWord
                        currentWord.IsNewLine = True
                        MyBase.Items.Add(currentWord)
                        currentWord = New RichTextWord

                    Else
                        ' Set the line height of the current word

                        If currentCharacter.Height > currentWord.Height Then
                            currentWord.Height = currentCharacter.Height
                        End If

                        ' Add this character to the current character

                        currentWord.Width += currentCharacter.Width
                        currentWord.Text += currentCharacter.Text
                        currentWord.Characters.Add(currentCharacter)



                        ' Test for the end of the character collection
                        If Counter = characterCollection.Count - 1 Then
                            MyBase.Items.Add(currentWord)
                        End If


                    End If
            End Select


        Next Counter


    End Sub

#Region "IDisposable Support"
    ' To detect redundant calls
    Private disposedValue As Boolean

    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not disposedValue Then
            If disposing Then

                ' Each word disposes its own characters, so this releases every character before
                ' the list is cleared. Repeat calls do nothing.
                For Each Word As RichTextWord In Me
                    If Word IsNot Nothing Then
                        Word.Dispose()
                    End If
                Next Word

                ' Clear all of the items out of the collection
                Me.Clear()
            End If
        End If
        disposedValue = True
    End Sub

    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class

Public Class BorderProperties
    Implements ICloneable

    Private _top As Boolean = True
    Private _bottom As Boolean = True
    Private _color As Color = Color.Black
    Private _lineWidth As Integer

    ''' <summary>
    ''' A memberwise copy is a full copy here because every field is a value type.
    ''' </summary>
    Public Function Clone() As Object Implements System.ICloneable.Clone
        Dim copy As BorderProperties = CType(MemberwiseClone(), BorderProperties)

        Return copy
    End Function


    <VisualHint.SmartPropertyGrid.PropertyValueDisplayedAs("", "")> _
    <Browsable(True)> _
    Public Property Top() As Boolean
        Get
            Return _top
        End Get
        Set(ByVal value As Boolean)
            _top = value
        End Set
    End Property

    <VisualHint.SmartPropertyGrid.PropertyValueDisplayedAs("", "")> _
    <Browsable(True)> _
    Public Property Bottom() As Boolean
        Get
            Return _bottom
        End Get
        Set(ByVal value As Boolean)
            _bottom = value
        End Set
    End Property

    <VisualHint.SmartPropertyGrid.ForceEditor()> _
    <Browsable(True)> _
        <Editor(GetType(PropertyEditors.EditorColorPicker), _
        GetType(System.Drawing.Design.UITypeEditor))> _
    Public Property Color() As Color
        Get
            Return _color
        End Get
        Set(ByVal value As Color)
            _color = value
        End Set
    End Property

    ''' <summary>
    ''' The setter accepts any value. The range of 1 to 5 is applied only by the grid validator, and
    ''' the field starts at 0.
    ''' </summary>
    <Browsable(True)> _
    <VisualHint.SmartPropertyGrid.PropertyValidator(GetType(VisualHint.SmartPropertyGrid.PropertyValidatorMinMax), 1, 5)> _
    Public Property LineWidth() As Integer
        Get
            Return _lineWidth
        End Get
        Set(ByVal value As Integer)
            _lineWidth = value
        End Set
    End Property

    ''' <summary>
    ''' propGrid must not be Nothing. When parentCategory is Nothing, Border becomes a root
    ''' category; otherwise it is nested under parentCategory.
    ''' </summary>
    Public Sub GetProperties(ByVal propGrid As VisualHint.SmartPropertyGrid.PropertyGrid, _
                                ByVal parentCategory As VisualHint.SmartPropertyGrid.PropertyEnumerator)

        If (propGrid Is Nothing) Then
            Throw New System.ArgumentNullException("propGrid")
        End If

        ' Begin main category creation
        Dim displayCategory As VisualHint.SmartPropertyGrid.PropertyEnumerator
        If parentCategory Is Nothing Then
            displayCategory = propGrid.AppendRootCategory(1, "Border")
        Else
            displayCategory = propGrid.AppendSubCategory(parentCategory, 1, "Border")
        End If

        displayCategory.Property.Tag = Enumerations.PropertyTagEnumeration.Category
        ' This category contains all of our sub properties
        ' End main category creation

        ' Items in the main category

        Dim propLoop As VisualHint.SmartPropertyGrid.PropertyEnumerator = Nothing

        ' Properties are bound by their name as a string, so renaming Top, Bottom, Color or
        ' LineWidth also requires changing these arguments.
        propLoop = propGrid.AppendProperty(displayCategory, 2, "Top", Me, "Top", "")
        propLoop.Property.Feel = propGrid.GetRegisteredFeel("checkbox")
        propLoop.Property.Value.Look = New VisualHint.SmartPropertyGrid.PropertyCheckboxLook
        propLoop.Property.Tag = Enumerations.PropertyTagEnumeration.Refresh
        propLoop.Property.Comment = "Indicates whether a border is visible on the top side of the item."


        propLoop = propGrid.AppendProperty(displayCategory, 2, "Bottom", Me, "Bottom", "")
        propLoop.Property.Feel = propGrid.GetRegisteredFeel("checkbox")
        propLoop.Property.Value.Look = New VisualHint.SmartPropertyGrid.PropertyCheckboxLook
        propLoop.Property.Tag = Enumerations.PropertyTagEnumeration.Refresh
        propLoop.Property.Comment = "Indicates whether a border is visible on the bottom side of the item."

        propLoop = propGrid.AppendProperty(displayCategory, 1, "Color", Me, "Color", "")
        propLoop.Property.Tag = Enumerations.PropertyTagEnumeration.Refresh
        propLoop.Property.Comment = "The color used to display the border. Press the ellipsis button to display the color selection dialog."

        ' The grid label "Width" is bound to LineWidth.
        propLoop = propGrid.AppendProperty(displayCategory, 4, "Width", Me, "LineWidth", "")
        propLoop.Property.Feel = propGrid.GetRegisteredFeel("editupdown")
        propLoop.Property.Tag = Enumerations.PropertyTagEnumeration.Refresh
        propLoop.Property.Comment = "Determines the width of the border line. Range 1 to 5."

    End Sub

    Public Function WriteProperties(ByVal writer As XmlTextWriter) As XmlTextWriter

        ' A Nothing writer is returned unchanged, and nothing is written.
        If writer IsNot Nothing Then

            writer = XmlUtilities.WriteProperties(writer, Me, "Border")
        End If
        Return writer
    End Function

    Public Function ReadProperties(ByVal iterator As XPathNodeIterator) As Boolean
        XmlUtilities.ReadProperties(iterator, Me, "Border")
        ' This always reports True, whatever the read found.
        Return True
    End Function

End Class

<Serializable()>
Public Class ChoiceItem
    Implements IDisposable
    Implements ICloneable

    Private _index As Integer
    Private _key As String = String.Empty
    Private _textString As String = String.Empty 'Option Response Text Legacy Field
    Private _textRtf As String = String.Empty 'Option Response Text RTF value
    Private _textCharacters As New RichTextCharacterCollection
    Private _textSpans As New RichTextSpanCollection
    Private _image As Image

    Private _selectedKey As Boolean
    Private _active As Integer
    Private _locked As Boolean

#Region "Properties"
    <System.ComponentModel.Browsable(True)> _
    Public Property Index() As Integer
        Get
            Return _index
        End Get
        Set(ByVal value As Integer)
            _index = value
        End Set
    End Property

    <System.ComponentModel.Browsable(True)> _
    Public Property Key() As String
        Get
            Return _key
        End Get
        Set(ByVal value As String)
            _key = value
        End Set
    End Property

    <System.ComponentModel.Browsable(True)> _
    Public Property TextString() As String
        Get
            Return _textString
        End Get
        Set(ByVal value As String)
            _textString = value
        End Set
    End Property

    <System.ComponentModel.Browsable(True)> _
    Public Property TextRtf() As String
        Get
            Return _textRtf
        End Get
        Set(ByVal value As String)
            _textRtf = value
        End Set
    End Property

    Friend Property TextCharacters() As RichTextCharacterCollection
        Get
            Return _textCharacters
        End Get
        Set(ByVal value As RichTextCharacterCollection)
            _textCharacters = value
        End Set
    End Property

    Friend Property TextSpans() As RichTextSpanCollection
        Get
            Return _textSpans
        End Get
        Set(ByVal value As RichTextSpanCollection)
            _textSpans = value
        End Set
    End Property

    <System.ComponentModel.Browsable(True)> _
    Public Property Image() As Image
        Get
            Return _image
        End Get
        Set(ByVal value As Image)
            _image = value
        End Set
    End Property

    <System.ComponentModel.Browsable(True)> _
    Public Property SelectedKey() As Boolean
        Get
            Return _selectedKey
        End Get
        Set(ByVal value As Boolean)
            _selectedKey = value
        End Set
    End Property

    <System.ComponentModel.Browsable(True)> _
    Public Property Active() As Integer
        Get
            Return _active
        End Get
        Set(ByVal value As Integer)
            _active = value
        End Set
    End Property

    <System.ComponentModel.Browsable(True)> _
    Public Property Locked() As Boolean
        Get
            Return _locked
        End Get
        Set(ByVal value As Boolean)
            _locked = value
        End Set
    End Property
#End Region

#Region "Methods"

    ''' <summary>
    ''' The RTF is made from the text in the font and color passed in. Spans are parsed from the RTF
    ''' before characters are built from the spans, so this order must stay.
    ''' </summary>
    Public Sub ImportText(ByVal text As String, ByVal textFont As Font, ByVal textColor As Color)
        TextRtf = RichTextUtilities.LegacyTextToRtf(text, textFont, textColor)
        TextString = text
        TextSpans = New RichTextSpanCollection(TextRtf)
        TextCharacters = RichTextUtilities.RichTextSpansToCharacters(TextSpans)
    End Sub

    Public Function WriteProperties(ByVal writer As XmlTextWriter) As XmlTextWriter
        writer.WriteStartElement("ChoiceItem")

        writer = XmlUtilities.WriteProperties(writer, Me, String.Empty)
        ' Only the spans carry the rich text into the XML. The characters are rebuilt from them
        ' when reading.
        writer = TextSpans.WriteProperties(writer, "TextSpans")

        writer.WriteEndElement()

        Return writer
    End Function

    Public Sub ReadProperties(ByVal iterator As XPathNodeIterator)

        If iterator IsNot Nothing Then
            XmlUtilities.ReadProperties(iterator, Me)
            TextSpans.ReadProperties(iterator, "TextSpans")
            ' The characters are rebuilt from the spans just read, so this must come after
            ' TextSpans.ReadProperties.
            TextCharacters = RichTextUtilities.RichTextSpansToCharacters(TextSpans)
        End If

    End Sub


    Public Function Clone() As Object Implements ICloneable.Clone
        ' The copy gets its own character and span collections, and its own copy of the Image
        ' object.
        Dim copy As ChoiceItem = CType(Me.MemberwiseClone, ChoiceItem)

        copy.TextCharacters = CType(Me.TextCharacters.Clone, RichTextCharacterCollection)
        copy.TextSpans = CType(Me.TextSpans.Clone, RichTextSpanCollection)
        If _image IsNot Nothing Then
            copy.Image = CType(_image.Clone, Image)
        End If

        Return copy
    End Function

#End Region

#Region "IDisposable Support"
    ' To detect redundant calls
    Private disposedValue As Boolean

    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
                If _textCharacters IsNot Nothing Then
                    _textCharacters.Dispose()
                End If

                If _textSpans IsNot Nothing Then
                    _textSpans.Dispose()
                End If

                If _image IsNot Nothing Then
                    _image.Dispose()
                End If
            End If
        End If
        Me.disposedValue = True
    End Sub

    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class

<Serializable()>
Public Class ChoiceItemCollection
    Inherits Collection(Of ChoiceItem)
    Implements IDisposable
    Implements ICloneable


    Public Function WriteProperties(ByVal writer As XmlTextWriter) As XmlTextWriter

        ' An empty collection writes no Choices element at all. ReadProperties then finds nothing
        ' and adds no items.
        If writer IsNot Nothing AndAlso Me.Count > 0 Then
            writer.WriteStartElement("Choices", "http://www.zallalor.com")


            For counter As Integer = 0 To Me.Count - 1
                Me.Item(counter).WriteProperties(writer)
            Next counter

            writer.WriteEndElement()

        End If

        Return writer
    End Function

    Public Sub ReadProperties(ByVal iterator As XPathNodeIterator)

        If iterator IsNot Nothing Then
            ' The element name and namespace here must match those written by WriteProperties.
            ' Only the first Choices element found is read.
            Dim iterChoices As XPathNodeIterator = iterator.Current.SelectDescendants("Choices", "http://www.zallalor.com", True)
            If iterChoices.Count = 0 Then
                Exit Sub
            End If
            iterChoices.MoveNext()
            ' Each child element of Choices becomes one ChoiceItem. Items are added after any that
            ' already exist.
            Dim iterChoice As XPathNodeIterator = iterChoices.Current.SelectChildren(XPathNodeType.Element)
            Dim myChoice As ChoiceItem
            While iterChoice.MoveNext
                myChoice = New ChoiceItem
                myChoice.ReadProperties(iterChoice)
                Me.Items.Add(myChoice)
            End While


        End If

    End Sub

    Public Function Clone() As Object Implements System.ICloneable.Clone
        Dim copy As New ChoiceItemCollection

        ' Each item is cloned, so the copy shares no ChoiceItem objects with the original.
        For Each Choice As ChoiceItem In Items
            copy.Items.Add(CType(Choice.Clone, ChoiceItem))
        Next Choice

        Return copy
    End Function

#Region "IDisposable Support"
    ' To detect redundant calls
    Private disposedValue As Boolean

    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
                ' The collection owns its items, so each one is disposed before the list is
                ' cleared.
                For Each Choice As ChoiceItem In Me
                    If Choice IsNot Nothing Then
                        Choice.Dispose()
                    End If
                Next Choice

                Me.Clear()
            End If
        End If
        Me.disposedValue = True
    End Sub

    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class

<Serializable()>
Public Class LeftMatchItem
    Implements IDisposable
    Implements ICloneable

    Private _textString As String = String.Empty 'Option Response Text Legacy Field
    Private _textRtf As String = String.Empty 'Option Response Text RTF value
    Private _textCharacters As New RichTextCharacterCollection
    Private _textSpans As New RichTextSpanCollection

#Region "Properties"
    <System.ComponentModel.Browsable(True)> _
    Public Property TextString() As String
        Get
            Return _textString
        End Get
        Set(ByVal value As String)
            _textString = value
        End Set
    End Property

    <System.ComponentModel.Browsable(True)> _
    Public Property TextRtf() As String
        Get
            Return _textRtf
        End Get
        Set(ByVal value As String)
            _textRtf = value
        End Set
    End Property

    Friend Property TextCharacters() As RichTextCharacterCollection
        Get
            Return _textCharacters
        End Get
        Set(ByVal value As RichTextCharacterCollection)
            _textCharacters = value
        End Set
    End Property

    Friend Property TextSpans() As RichTextSpanCollection
        Get
            Return _textSpans
        End Get
        Set(ByVal value As RichTextSpanCollection)
            _textSpans = value
        End Set
    End Property
#End Region

#Region "Methods"
    Public Function WriteProperties(ByVal writer As XmlTextWriter) As XmlTextWriter
        writer.WriteStartElement("LeftMatchItem")

        writer = XmlUtilities.WriteProperties(writer, Me, String.Empty)
        writer = TextSpans.WriteProperties(writer, "TextSpans")

        writer.WriteEndElement()

        Return writer
    End Function

    Public Sub ReadProperties(ByVal iterator As XPathNodeIterator)

        If iterator IsNot Nothing Then
            XmlUtilities.ReadProperties(iterator, Me)
            TextSpans.ReadProperties(iterator, "TextSpans")
            ' The characters are derived from the spans just read, so the spans must be read
            ' first.
            TextCharacters = RichTextUtilities.RichTextSpansToCharacters(TextSpans)
        End If

    End Sub

    Public Function Clone() As Object Implements System.ICloneable.Clone
        ' The copy gets its own character and span collections. The strings are shared, which is
        ' harmless because strings are immutable.
        Dim copy As LeftMatchItem = CType(Me.MemberwiseClone, LeftMatchItem)

        copy.TextCharacters = CType(Me.TextCharacters.Clone, RichTextCharacterCollection)
        copy.TextSpans = CType(Me.TextSpans.Clone, RichTextSpanCollection)

        Return copy
    End Function

#End Region

#Region "IDisposable Support"
    ' To detect redundant calls
    Private disposedValue As Boolean

    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
                If _textSpans IsNot Nothing Then
                    _textSpans.Dispose()
                End If

                If _textCharacters IsNot Nothing Then
                    _textCharacters.Dispose()
                End If
            End If
        End If
        Me.disposedValue = True
    End Sub

    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class

End Namespace
