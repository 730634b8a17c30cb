Option Strict On

Imports System.Collections.ObjectModel
Imports System.Xml
Imports System.Xml.XPath

Namespace ZallaLor.ValraVo

    ''' <summary>
    ''' A sequence of spans in text order. Each span is a run of characters with identical font,
    ''' color and char offset.
    ''' </summary>
    <Serializable()> Public Class RichTextSpanCollection
        Inherits Collection(Of RichTextSpan)
        Implements IDisposable
        Implements ICloneable

#Region "Methods"

        ''' <summary>
        ''' Instantiates a new span collection
        ''' </summary>
        Public Sub New()
        End Sub

        ''' <summary>
        ''' Teach the collection (series of spans) how to init
        ''' </summary>
        ''' <param name="rtf">the rich text format string to process</param>
        Public Sub New(ByVal rtf As String)
            ' Splits the text into runs at every change of font, char offset or color. Example:
            ' "ab" in bold followed by "c" in regular gives two spans, "ab" and "c".
            Dim spanCharOffset As Integer
            Dim spanColor As Color
            Dim spanStart As Integer
            Dim spanFont As Font = Nothing
            Dim spanBaselineOffset As Integer
            Dim rts As RichTextSpan = Nothing

            'this temp control is used to process the rich text
            'it is not displayed
            Dim tempControl As New AYTRichTextBoxPrintControl.RichTextBoxControl

            ' The outer Try disposes the temporary control on every path, including the early Exit
            ' Sub.
            Try
                Try
                    'set the rft string to the temp rich text control
                    tempControl.Rtf = rtf
                Catch ex As ArgumentException
                    'if the rtf string is just plane text
                    'there will be an exception
                    'so set it the normal way to the temp richtext control
                    tempControl.Text = rtf
                End Try

                'if the rtf passed in is a zero length string then 
                'exit the subroutine
                If tempControl.Text.Length = 0 Then
                    ' Empty input produces no spans, and the collection stays empty.
                    Exit Sub
                End If

                ' Declared outside the loop because its value after the loop, equal to
                ' Text.Length, sets the length of the last span.
                Dim i As Integer
                For i = 0 To tempControl.Text.Length - 1

                    Try
                        ' The first character always opens the first span. Every later character
                        ' is compared against it.
                        If i = 0 Then

                            'select the first character
                            tempControl.Select(i, 1)

                            'set the span start point to zero
                            spanStart = 0

                            'capture the font            
                            spanFont = DirectCast(tempControl.SelectionFont.Clone, Font)

                            'capture the color
                            spanColor = tempControl.SelectionColor

                            'capture the char offset
                            spanCharOffset = tempControl.SelectionCharOffset

                            'This gets the amount to subtract so all
                            'characters are baselined properly
                            spanBaselineOffset = FontUtilities.GetFontBaselineOffset(spanFont)

                            'set the span
                            rts = New RichTextSpan(spanFont, spanColor, spanCharOffset, spanBaselineOffset)

                        Else

                            'select the next character
                            tempControl.Select(i, 1)

                            'if everything is the same continue
                            'else create a new span from the  current i to the span start point
                            If Not tempControl.SelectionFont.Equals(spanFont) _
                            OrElse tempControl.SelectionCharOffset <> spanCharOffset _
                            OrElse tempControl.SelectionColor <> spanColor Then

                                'everything in the selection is not the same so

                                'select this char to the start of the span
                                tempControl.Select(spanStart, i - spanStart)

                                'get the selected text and place it in the current span
                                rts.Text = tempControl.SelectedText

                                'add the span to the collection
                                Me.Add(rts)

                                'select the next character
                                tempControl.Select(i, 1)

                                'reset the span start point
                                spanStart = i

                                'recapture font, color, and char offset 
                                spanFont = DirectCast(tempControl.SelectionFont.Clone, Font)
                                ' These become the new reference values for deciding where the
                                ' next span starts.
                                spanColor = tempControl.SelectionColor
                                spanCharOffset = tempControl.SelectionCharOffset

                                'This subtracts the amount so all
                                'characters are baselined properly
                                spanBaselineOffset = FontUtilities.GetFontBaselineOffset(spanFont)

                                'set the new span
                                rts = New RichTextSpan(spanFont, spanColor, spanCharOffset, spanBaselineOffset)
                            End If
                        End If

                    Catch ex2 As NullReferenceException
                        'this can happen if the rich text
                        'just has plane text
                        'ignore
                    End Try

                Next

                'select the last sub-string
                tempControl.Select(spanStart, i - spanStart)

                'assign the text to the span
                Try
                    'make sure we don't add the first char if it is plane text
                    'and try to catch a null reference exception - bug 2113
                    rts.Text = tempControl.SelectedText
                Catch ex3 As NullReferenceException
                End Try

                'add the last span to the collection
                Me.Add(rts)

            Finally
                ' The control is used only for parsing and is never shown, so it is released here.
                If tempControl IsNot Nothing Then
                    tempControl.Dispose()
                End If
            End Try

        End Sub

        ''' <summary>
        ''' Apply a format change to the spans in the collection
        ''' </summary>
        ''' <param name="applyChangeTo">which parts of the format to change</param>
        ''' <param name="newFont">the new font</param>
        ''' <param name="newColor">the new color</param>
        Public Sub ApplyFontChange(ByVal applyChangeTo As FormatChangeInfo, ByVal newFont As Font, ByVal newColor As Color)

            ' Each span gets its own clone of newFont, so no two spans share that font object.
            For Each s As RichTextSpan In Me
                Using spanFont As Font = DirectCast(newFont.Clone, Font)
                    s.ApplyFontChange(applyChangeTo, spanFont, newColor)
                End Using
            Next

        End Sub

        ''' <summary>
        ''' Write out the saved information for this cell
        ''' </summary>
        ''' <param name="writer">an XMLTextWriter object</param>
        ''' <param name="prefix">prefix</param>
        ''' <returns>an XMLTextWriter object</returns>
        Public Function WriteProperties(ByVal writer As XmlTextWriter, ByVal prefix As String) As XmlTextWriter
            ' An empty collection writes no element. The prefix becomes the element name and must
            ' match the one later passed to ReadProperties.
            If writer IsNot Nothing AndAlso Me.Count > 0 Then
                writer.WriteStartElement(prefix, "http://www.zallalor.com")

                For Each ct As RichTextSpan In Me
                    Try
                        ' A span whose write throws NullReferenceException is left out of the
                        ' saved XML. The remaining spans are still written.
                        ct.WriteProperties(writer)
                    Catch ex As NullReferenceException
                        'ignore
                    End Try

                Next
                writer.WriteEndElement()
            End If

            Return writer
        End Function

        ''' <summary>
        ''' Loads into this object saved settings
        ''' </summary>
        ''' <param name="iterator">an xpathnodeiterator</param>
        ''' <param name="prefix">prefix</param>
        Public Sub ReadProperties(ByVal iterator As XPathNodeIterator, ByVal prefix As String)
            If iterator IsNot Nothing Then
                Dim ct As RichTextSpan = Nothing
                ' Reads only the first element named prefix, which can be the current node itself.
                ' Loaded spans are appended to any spans already present.
                Dim iterator2 As XPathNodeIterator = iterator.Current.SelectDescendants(prefix, "http://www.zallalor.com", True)
                If iterator2.Count = 0 Then Exit Sub

                iterator2.MoveNext()

                'and then loop through "child" text controls in the collection
                Dim iterator3 As XPathNodeIterator = iterator2.Current.SelectChildren(XPathNodeType.Element)
                While iterator3.MoveNext()
                    ' Each child element becomes one span, in document order.
                    ct = New RichTextSpan
                    ct.ReadProperties(iterator3)
                    Me.Add(ct)
                End While
            End If
        End Sub

        ''' <summary>
        ''' Clone object
        ''' </summary>
        ''' <returns>a clone object</returns>
        Public Overloads Function Clone() As Object Implements ICloneable.Clone
            ' Each span is cloned with its own font. An entry that throws
            ' NullReferenceException, such as Nothing, is skipped, so the clone can hold fewer
            ' items.
            Dim h As New RichTextSpanCollection()
            If Items IsNot Nothing Then
                For Each span As RichTextSpan In Items
                    Try
                        'bug 1564:crashed program.  nullreference exception.
                        h.Items.Add(DirectCast(span.Clone(), RichTextSpan))
                    Catch ex As NullReferenceException
                        'steal exception
                    End Try
                Next
            End If

            Return h
        End Function

#End Region

#Region " IDisposable Support "
        ' IDisposable 
        Protected Overridable Sub Dispose(ByVal disposing As Boolean)
            If Not Me.disposedValue Then
                If disposing Then
                    ' Each span is disposed, releasing its font, before the list is emptied.
                    For Each s As RichTextSpan In Me
                        If s IsNot Nothing Then
                            s.Dispose()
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
