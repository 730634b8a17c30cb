Option Strict On
Imports System.Collections.ObjectModel
Imports System.Xml
Imports System.Xml.XPath

Namespace ZallaLor.ValraVo

    ''' <summary>
    ''' Characters are stored in text order. ProcessHiddenText depends on that order to find
    ''' adjacent braces.
    ''' </summary>
    <Serializable()> Public Class RichTextCharacterCollection
        Inherits Collection(Of RichTextCharacter)
        Implements IDisposable
        Implements ICloneable

#Region "Methods"

        ''' <summary>
        ''' changes the color for all the characters in this collection
        ''' </summary>
        ''' <param name="color">a color value</param>
        Public Sub ChangeColor(ByVal color As Color)
            For Each c As RichTextCharacter In Me
                c.Color = color
            Next
        End Sub

        ''' <summary>
        ''' changes the specific color in this collection to a new color
        ''' </summary>
        ''' <param name="oldColor">old color</param>
        ''' <param name="newColor">new color</param>
        Public Sub ChangeSpecifiedColor(ByVal oldColor As Color, ByVal newColor As Color)
            For Each c As RichTextCharacter In Me
                If c.Color = oldColor Then
                    c.Color = newColor
                End If
            Next
        End Sub
     
        ''' <summary>
        ''' Find the hidden text in this character collection
        ''' </summary>
        ''' <param name="keyColor">an optional key color</param>
        Public Sub ProcessHiddenText(ByVal keyColor As Color)
            ' Marks every run written as "{{...}}" as hidden, including all four braces, and gives
            ' it keyColor. Example: in "a{{b}}c" indices 1 to 5 are hidden and "a" and "c" are
            ' not. A "{{" with no closing "}}" hides nothing.
            Dim beginIsOneToggle As Boolean = False
            Dim endIsOneToggle As Boolean = False
            Dim isHidden As Boolean
            Dim endHiddenText As Integer
            Dim beginSecondSet As Boolean
            Dim beginHiddenText As Integer
            For i As Integer = 0 To Me.Count - 1

                ' A "{" only opens a marker while no "{{" is already open, so braces inside the
                ' hidden text do not move the start index.
                If Me(i).Text = "{" AndAlso Not beginIsOneToggle AndAlso Not beginSecondSet Then
                    'found the first begin hidden text marker
                    beginIsOneToggle = True
                    beginHiddenText = i

                ElseIf beginIsOneToggle AndAlso Me(i).Text = "{" AndAlso i = beginHiddenText + 1 AndAlso Not beginSecondSet Then
                    'found the start of a second set of text
                    beginSecondSet = True
                Else
                    'this is normal text
                    beginIsOneToggle = False
                End If

                ' A "}" is only considered after a "{{" has been seen. Closing braces before that
                ' stay plain text.
                If Me(i).Text = "}" AndAlso Not endIsOneToggle AndAlso beginSecondSet <> False Then
                    'found the first end hidden text marker
                    endIsOneToggle = True
                    endHiddenText = i
                ElseIf endIsOneToggle AndAlso Me(i).Text = "}" AndAlso i = endHiddenText + 1 Then
                    'found the end hidden text marker
                    isHidden = True
                    ' Moves the end index onto the second "}" so both closing braces are hidden
                    ' along with the text.
                    endHiddenText = endHiddenText + 1
                    'hidden text found!
                    If beginSecondSet And isHidden Then
                        For j As Integer = beginHiddenText To endHiddenText
                            Me(j).IsHidden = True
                            Me(j).KeyColor = keyColor
                        Next
                    End If
                    'reset the toggles
                    beginSecondSet = False
                    isHidden = False
                Else
                    endIsOneToggle = False
                End If
            Next
        End Sub

        ''' <summary>
        ''' Writes properties to Xml
        ''' </summary>
        ''' <param name="writer">an xmlwriter object</param>
        ''' <returns>an xmlwriter object</returns>
        Public Function WriteProperties(ByVal writer As XmlTextWriter) As XmlTextWriter
            If writer IsNot Nothing Then
                If Me.Count > 0 Then
                    ' An empty collection writes no element. ReadProperties then finds no
                    ' "Characters" element and adds nothing.
                    writer.WriteStartElement("Characters", "http://www.zallalor.com")
                    For Each c As RichTextCharacter In Me
                        Try
                            ' A character whose write throws NullReferenceException is left out of
                            ' the saved XML. The rest are still written.
                            c.WriteProperties(writer)
                        Catch ex As NullReferenceException
                            'ignore
                        End Try

                    Next
                    writer.WriteEndElement()
                End If
            End If
            Return writer
        End Function

        ''' <summary>
        ''' Loads into this object saved settings.
        ''' </summary>
        ''' <param name="iterator">an xpathnodeiterator</param>
        Public Sub ReadProperties(ByVal iterator As XPathNodeIterator)
            If iterator IsNot Nothing Then
                Dim c As RichTextCharacter = Nothing
                ' Only the first "Characters" element is read. Because matchSelf is True, the
                ' current node itself can be that element.
                Dim iterator2 As XPathNodeIterator = iterator.Current.SelectDescendants("Characters", "http://www.zallalor.com", True)
                ' Existing items are never cleared. Loaded characters are appended after them.
                If iterator2.Count = 0 Then Exit Sub

                iterator2.MoveNext()

                'and then loop through "child" text controls in the characters
                Dim iterator3 As XPathNodeIterator = iterator2.Current.SelectChildren(XPathNodeType.Element)
                While iterator3.MoveNext()
                    c = New RichTextCharacter
                    c.ReadProperties(iterator3)
                    Me.Add(c)
                End While
            End If
        End Sub

        ''' <summary>
        ''' Clone object
        ''' </summary>
        ''' <returns>a clone object</returns>
        Public Overloads Function Clone() As Object Implements ICloneable.Clone
            ' The list is new, and each character is a shallow clone with its own copy of the
            ' original's Font.
            Dim c As New RichTextCharacterCollection()
            For Each i As RichTextCharacter In Me.Items
                c.Items.Add(DirectCast(i.Clone(), RichTextCharacter))
            Next
            Return c
        End Function

#End Region

#Region " IDisposable Support "
        ' IDisposable 
        Protected Overridable Sub Dispose(ByVal disposing As Boolean)
            If Not Me.disposedValue Then
                If disposing Then
                    ' Each character is disposed, which releases its Font, and then the list is
                    ' emptied.
                    For Each c As RichTextCharacter In Me
                        If c IsNot Nothing Then
                            c.Dispose()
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
