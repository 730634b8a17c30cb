' Represents a section title in a test design: a rich-text heading with no image, built on
' TestDesignItem. The title is held as plain text, RTF, spans and characters. The legacy reader
' and the editor update fill them in that order, each derived from the one before. Saving writes
' the properties and spans inside a SectionTitle element, and loading reads them back and rebuilds
' the characters. Search, replace and spell check all act on this one title.
Imports System.Xml
Imports System.Xml.XPath
Imports System.Windows.Forms.RichTextBoxFinds
Imports ZallaLor.ValraVo.XmlUtilities
Imports ZallaLor.ValraVo.StringUtilities
Imports ZallaLor.ValraVo.SpellingUtilities
Imports ZallaLor.ValraVo.RichTextUtilities
Imports ZallaLor.ValraVo.DrawingUtilities
Imports ZallaLor.ValraVo.ImageUtilities
Imports ZallaLor.ValraVo.FileUtilities
Imports ZallaLor.ValraVo.TestDesignUtilities
Imports ZallaLor.ValraVo.TestAssemblyUtilities


Namespace ZallaLor.ValraVo
<Serializable()> Public Class ItemSectionTitle
    Inherits TestDesignItem
    ''' <summary>
    ''' constructor
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()
        ' Font and colour come from the application's section-title defaults. The font is cloned,
        ' so changes to this item's font leave the shared default object untouched.
        MyType = "Section Title"
        TextFont = CType(FormWorkspace.AppSettings.DefaultSectionTitlesFont.Clone, Font)
        TextColor = FormWorkspace.AppSettings.DefaultSectionTitlesColor
    End Sub
#Region "Methods"
#Region "Properties"
    Public Overrides Function WriteProperties(ByVal writer As XmlTextWriter) As XmlTextWriter
        ' A Nothing writer is returned unchanged and nothing is written.
        If Not writer Is Nothing Then
            writer.WriteStartElement("SectionTitle")
            writer = XmlUtilities.WriteProperties(writer, Me, String.Empty)
            ' The spans go under the name TextSpans1, which ReadProperties reads back.
            writer = Me.TextSpans1.WriteProperties(writer, "TextSpans1")
            writer.WriteEndElement()
        End If
        Return writer
    End Function
    Public Overrides Sub ReadProperties(ByVal iterator As XPathNodeIterator)
        XmlUtilities.ReadProperties(iterator, Me)
        Me.TextSpans1.ReadProperties(iterator, "TextSpans1")
        ' Characters are rebuilt from the freshly read spans so the two collections agree.
        Me.TextCharacters1 = RichTextUtilities.RichTextSpansToCharacters(Me.TextSpans1)
    End Sub
    Public Overrides Sub OpenLegacyV2(ByVal iterator As XPathNodeIterator, ByVal textFont As Font, ByVal textColor As Color)
        Dim nodeName As String = String.Empty
        If iterator.Current.HasAttributes Then 'get attributes
            Dim attributeIterator As XPathNodeIterator = iterator.Current.SelectChildren(XPathNodeType.Element)
            ' MoveToFirstAttribute lands on the first attribute and the loop condition moves past
            ' it before the body runs, so only the second and later attributes are matched.
            attributeIterator.Current.MoveToFirstAttribute()
            While attributeIterator.Current.MoveToNextAttribute()
                Select Case attributeIterator.Current.Name
                    Case "Text"
                        Me.TextString1 = attributeIterator.Current.Value
                        ' The plain legacy text is turned into RTF with the given font and colour.
                        ' Spans follow from the RTF and characters from the spans, so this order
                        ' must hold.
                        Me.TextRtf1 = RichTextUtilities.LegacyTextToRtf(Me.TextString1, textFont, textColor)
                        Me.TextSpans1 = New RichTextSpanCollection(Me.TextRtf1)
                        Me.TextCharacters1 = RichTextUtilities.RichTextSpansToCharacters(Me.TextSpans1)
                    ' StartNewPage is recognised but not stored, so it has no effect on the item.
                    Case "StartNewPage"
                    Case "IsActive"
                        ' Boolean.Parse throws FormatException on anything but True or False,
                        ' ignoring case and surrounding spaces.
                        Me.IsActive = Boolean.Parse(attributeIterator.Current.Value)
                End Select
            End While
        End If
        If iterator.Current.HasChildren Then 'get child nodes
            ' The remaining nodes are walked, but no child name is matched, so nothing is read
            ' from them.
            Do While iterator.MoveNext
                nodeName = iterator.Current.Name
                Select Case nodeName
                End Select
            Loop
        End If
    End Sub
    ''' <summary>
    ''' Reads nothing, so the item keeps its constructor defaults.
    ''' </summary>
    Public Overrides Sub OpenLegacyV1(ByVal iterator As XPathNodeIterator, ByVal textFont As Font, ByVal textColor As Color)
    End Sub
#End Region
#Region "Test Editors"
    Public Overrides Sub Update(ByVal objUTestItem As UTestItem)
        Dim objUItemSectionTitle As UItemSectionTitle
        Try
            ' An editor of another type makes the cast throw, and the title is then left as it
            ' was.
            objUItemSectionTitle = CType(objUTestItem, UItemSectionTitle)
        Catch ex As InvalidCastException
            Return
        End Try
        Me.TextString1 = objUItemSectionTitle.TextTitle.Text
        Me.TextRtf1 = objUItemSectionTitle.TextTitle.Rtf
        ' Spans are rebuilt from the editor's RTF and characters from those spans, keeping all
        ' four forms of the title in step.
        Me.TextSpans1 = New RichTextSpanCollection(Me.TextRtf1)
        Me.TextCharacters1 = RichTextUtilities.RichTextSpansToCharacters(Me.TextSpans1)
        ' Section titles are always kept together; the editor offers no choice here.
        Me.KeepTogether = True
    End Sub
#End Region
#Region "Find Replace"
    Public Overrides Function PreSpellCheck() As Boolean
        If SpellingUtilities.PreSpellCheck(Me.TextString1) Then
            Return True
        End If
        Return False
    End Function
    Public Overrides Function PreSearch(ByVal searchValue As String, ByVal searchOptions As RichTextBoxFinds) As Boolean
        If StringUtilities.PreSearch(searchValue, searchOptions, Me.TextString1) Then
            Return True
        End If
        Return False
    End Function
    Public Overrides Function ReplaceAll(ByVal searchValue As String, ByVal replaceValue As String, ByVal searchOptions As RichTextBoxFinds) As Integer
        Dim info As New ReplacementInfo
        Try
            ' Replacement runs on the RTF title. Its RTF and plain text replace the stored ones,
            ' and its count of replacements is returned.
            info = StringUtilities.ReplaceAll(searchValue, replaceValue, searchOptions, Me.TextRtf1)
            Me.TextRtf1 = info.RtfString
            Me.TextString1 = info.Text
            Return info.NumberOfReplacements 'return value
        Finally
            info = Nothing
        End Try
    End Function
    Public Overrides Sub ApplyFontChangeToText(ByVal applyChangeTo As FormatChangeInfo, ByVal newFont As Font, ByVal newColor As Color)
        MyBase.ApplyFontChangeToText(applyChangeTo, newFont, newColor)
    End Sub
#End Region
#Region "Test Creation"
    Public Overrides Function ItemHasPicture() As String
        ' A section title never has a picture. Unlike ItemPicture, this does not store a value in
        ' HasPicture.
        Return "No"
    End Function
#End Region
#End Region
#Region "Housekeeping"
    Public Overrides Function Clone() As Object
        ' The shallow MemberwiseClone is followed by separate clones of the span and character
        ' collections, so the copy's title formatting can change without touching the original.
        Dim clonedMe As ItemSectionTitle = DirectCast(Me.MemberwiseClone, ItemSectionTitle)
        clonedMe.TextCharacters1 = DirectCast(Me.TextCharacters1.Clone(), RichTextCharacterCollection)
        clonedMe.TextSpans1 = DirectCast(Me.TextSpans1.Clone(), RichTextSpanCollection)
        Return clonedMe
    End Function
#Region "IDisposable Support"
    Private disposedValue As Boolean ' To detect redundant calls
    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposedValue is set on every call, so the base Dispose runs at most once, and only when
        ' disposing is True.
        If Not Me.disposedValue Then
            If disposing Then
                MyBase.Dispose(disposing)
            End If
        End If
        Me.disposedValue = True
    End Sub
#End Region
#End Region
End Class
End Namespace
