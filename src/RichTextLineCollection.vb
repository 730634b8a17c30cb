Option Strict On
Imports System.Collections.ObjectModel

Namespace ZallaLor.ValraVo

    ''' <summary>
    ''' Holds the lines of one rich text cell, in top-to-bottom order, together with any extra blank
    ''' lines.
    ''' </summary>
    <Serializable()> _
    Public Class RichTextLineCollection
        Inherits Collection(Of RichTextLine)
        Implements IDisposable

#Region "Methods"

        ''' <summary>
        ''' Creates the lines of richtext that will be contained in a richtext cell
        ''' </summary>
        ''' <param name="characterCollection">a collection of characters.</param>
        ''' <param name="width">an integer that reflects the width of the richtext line</param>
        ''' <param name="isShowOnKey">a boolean value</param>
        ''' <param name="isHideOnKey">a boolean value</param>
        ''' <param name="lineSpacing">the linespacing for this cell</param>
        ''' <param name="extraLines">the number of extra lines</param>
        ''' <returns>
        ''' returns an integer value for positioning the next cell
        ''' </returns>
        Public Function CreateRichTextLines(ByVal characterCollection As RichTextCharacterCollection, ByVal width As Integer, ByVal isShowOnKey As Boolean, ByVal isHideOnKey As Boolean, ByVal lineSpacing As Integer, ByVal extraLines As Integer) As Integer
            ' maxWidth is the width still free on the current line. It is reset to the full width
            ' after each break.
            Dim maxWidth As Integer
            Dim x As Integer
            Dim prevHeight As Integer
            Dim paddedHeight As Integer
            Dim top As Integer

            'build out the array of words.
            Dim words As New RichTextWordCollection(characterCollection)

            'holds them until we get things alll together
            If words.Count > 0 Then

                'set the width
                maxWidth = width

                'holds the line until we get things alll together
                Dim line As New RichTextLine
                line.LineSpacing = lineSpacing
                line.IsShowOnKey = isShowOnKey
                line.IsHideOnKey = isHideOnKey

                'loops through the words
                For i As Integer = 0 To words.Count - 1

                    ' A word starts a new line when it is a newline, or when it is wider than the
                    ' remaining space and the line already holds something (maxWidth < width). A
                    ' single word wider than the whole cell stays on its own line instead of
                    ' breaking again.
                    Dim w As RichTextWord = words(i)

                    'if we are at the end of our width is need for the next character or is a carriage return char
                    If w.IsNewLine _
                    Or (maxWidth < w.Width And maxWidth < width) Then
                        'end of the line so write it out!
                        ' A word that wraps goes on the next line, so it leaves this line's height alone.
                        If w.IsNewLine AndAlso w.Height > paddedHeight Then paddedHeight = w.Height + lineSpacing
                        ' When the words have no measured height, the line takes the previous
                        ' line's height.
                        If paddedHeight = 0 Then
                            line.Height = prevHeight
                            paddedHeight = prevHeight
                        Else
                            line.Height = paddedHeight
                            prevHeight = paddedHeight
                        End If
                        ' Only these lines get a Top. The extra lines added below keep their
                        ' default Top.
                        line.Top = top
                        Me.Items.Add(line)
                        line = New RichTextLine()
                        line.IsShowOnKey = isShowOnKey
                        line.IsHideOnKey = isHideOnKey
                        line.LineSpacing = lineSpacing
                        'increment the top
                        top += paddedHeight
                        paddedHeight = 0
                        x = 0 'reset the x
                        'reset the max width
                        maxWidth = width
                    End If

                    ' The word that caused the break goes on the new line. Example: word height 20
                    ' and lineSpacing 4 give a padded height of 24.
                    If w.Height > 0 AndAlso w.Height + lineSpacing > paddedHeight Then paddedHeight = w.Height + lineSpacing
                    'position the current word
                    w.PositionX(x)

                    'add this word to the line
                    line.NumberOfCharacters += w.Characters.Count
                    line.Words.Add(w)

                    Dim spaceWidth As Integer = RichTextUtilities.GetSpaceWidth(w.Font)

                    'increment the x
                    x += w.Width
                    line.Width += w.Width

                    'decrement the width maxWidth available for the next word
                    maxWidth -= w.Width

                Next

                'add one more time to write out the last line if nothing was carriage returned on the last char
                'save the paddedHeight
                line.Height = paddedHeight

                ' When there were words, the last line is always added, even without a closing
                ' newline.
                line.Top = top
                Me.Items.Add(line)
                top += paddedHeight
            End If

            ' An empty cell still gets one extra line so it keeps some height.
            If Me.Items.Count = 0 Then
                extraLines += 1
            End If

            Dim newLine As RichTextLine
            'now we need to add extra lines, if requested
            For i As Integer = 0 To extraLines - 1
                newLine = New RichTextLine
                newLine.IsExtraLine = True
                newLine.IsShowOnKey = isShowOnKey
                newLine.IsHideOnKey = isHideOnKey
                newLine.LineSpacing = lineSpacing
                ' With no measured height, the first extra line gets height 15 + lineSpacing but
                ' advances top by 30 + lineSpacing. Later extra lines advance by 15 + lineSpacing.
                ' Example: an empty cell with lineSpacing 0 and no extra lines returns 30.
                If paddedHeight = 0 Then
                    paddedHeight = 15 + lineSpacing
                    top += 30 + lineSpacing
                Else
                    top += paddedHeight
                End If
                newLine.Height = paddedHeight
                Me.Items.Add(newLine)
            Next

            'return the top
            Return top

        End Function

#End Region

#Region " IDisposable Support "
        ' IDisposable 
        Protected Overridable Sub Dispose(ByVal disposing As Boolean)
            If Not Me.disposedValue Then
                If disposing Then
                    ' Each line is disposed, and with it its words, before the list is emptied.
                    For Each l As RichTextLine In Me
                        If l IsNot Nothing Then
                            l.Dispose()
                        End If
                    Next
                    Me.Clear()
                End If
            End If
            Me.disposedValue = True
        End Sub
        Private disposedValue As Boolean 
        ' To detect redundant calls 

        ' Code added by Visual Basic to correctly implement the disposable 
        ' pattern. 
        Public Sub Dispose() Implements IDisposable.Dispose
            ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above. 
            Dispose(True)
            GC.SuppressFinalize(Me)
        End Sub
#End Region

    End Class

End Namespace
