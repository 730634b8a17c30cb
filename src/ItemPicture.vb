' Represents a picture item in a test design: an optional image with a rich-text caption, built on
' TestDesignItem. The caption is held four ways: plain text, RTF, a span collection and a
' character collection. The legacy reader and the editor update rebuild them in a fixed chain,
' with spans made from the RTF and characters made from the spans. Saving writes the item's
' properties and its spans inside a Picture element, and loading reads them back and derives the
' characters. Find, replace and spell check work on the caption, and picture detection looks at
' the image.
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
<Serializable()> Public Class ItemPicture
    Inherits TestDesignItem
#Region "Properties"
    ''' <summary>
    ''' Backing field of PictureImage. It stays Nothing until an image is loaded or set from the
    ''' editor, and ItemHasPicture reports that as "No".
    ''' </summary>
    Private _pictureImage As Image
    <System.ComponentModel.Browsable(True)> _
    Public Property PictureImage() As Image
        Get
            Return _pictureImage
        End Get
        Set(ByVal Value As Image)
            _pictureImage = Value
        End Set
    End Property
#End Region
    ''' <summary>
    ''' constructor
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()
        ' The caption font is cloned from the application default, so a later change to this
        ' item's font object leaves the shared default untouched.
        MyType = "Picture"
        TextFont = CType(FormWorkspace.AppSettings.DefaultPictureCaptionsFont.Clone, Font)
    End Sub
#Region "Methods"
#Region "Properties"
    Public Overrides Function WriteProperties(ByVal writer As XmlTextWriter) As XmlTextWriter
        ' A Nothing writer is returned as it is, with nothing written, so the result can still be
        ' passed along by the caller.
        If Not writer Is Nothing Then
            writer.WriteStartElement("Picture")
            writer = XmlUtilities.WriteProperties(writer, Me, String.Empty)
            ' Spans are written after the general properties under the name TextSpans1, which is
            ' the name ReadProperties asks for when loading.
            writer = Me.TextSpans1.WriteProperties(writer, "TextSpans1")
            writer.WriteEndElement()
        End If
        Return writer
    End Function
    Public Overrides Sub ReadProperties(ByVal iterator As XPathNodeIterator)
        XmlUtilities.ReadProperties(iterator, Me)
        Me.TextSpans1.ReadProperties(iterator, "TextSpans1")
        ' The character collection is rebuilt from the spans just read, so both collections
        ' describe the same caption.
        Me.TextCharacters1 = RichTextUtilities.RichTextSpansToCharacters(Me.TextSpans1)
    End Sub
    Public Overrides Sub OpenLegacyV2(ByVal iterator As XPathNodeIterator, ByVal textFont As Font, ByVal textColor As Color)
        Dim nodeName As String = String.Empty
        ' The first attribute is never examined: MoveToFirstAttribute lands on it, and the loop
        ' condition moves past it before the body first runs. Attribute names not listed below are
        ' ignored.
        If iterator.Current.HasAttributes Then 'get attributes
            Dim attributeIterator As XPathNodeIterator = iterator.Current.SelectChildren(XPathNodeType.Element)
            attributeIterator.Current.MoveToFirstAttribute()
            While attributeIterator.Current.MoveToNextAttribute()
                Select Case attributeIterator.Current.Name
                    Case "Text"
                        Me.TextString1 = attributeIterator.Current.Value
                        ' Legacy text carries no formatting, so the given font and colour build
                        ' the RTF. Spans are then made from that RTF and characters from those
                        ' spans, so these four steps must stay in this order.
                        Me.TextRtf1 = RichTextUtilities.LegacyTextToRtf(Me.TextString1, textFont, textColor)
                        Me.TextSpans1 = New RichTextSpanCollection(Me.TextRtf1)
                        Me.TextCharacters1 = RichTextUtilities.RichTextSpansToCharacters(Me.TextSpans1)
                    Case "IsActive"
                        ' Boolean.Parse accepts only True or False, ignoring case and surrounding
                        ' spaces, and throws FormatException on any other value.
                        Me.IsActive = Boolean.Parse(attributeIterator.Current.Value)
                End Select
            End While
        End If
        If iterator.Current.HasChildren Then 'get child nodes
            ' Walks the iterator's remaining nodes. Both Picture and Image hold a Base64 image; if
            ' both occur, the later one wins.
            Do While iterator.MoveNext
                nodeName = iterator.Current.Name
                Select Case nodeName
                    Case "Picture"
                        Me.PictureImage = ImageUtilities.ImageFromBase64String(iterator.Current.Value)
                    Case "Image"
                        Me.PictureImage = ImageUtilities.ImageFromBase64String(iterator.Current.Value)
                End Select
            Loop
        End If
    End Sub
    ''' <summary>
    ''' No content is read for this format, so the item keeps its constructor defaults.
    ''' </summary>
    Public Overrides Sub OpenLegacyV1(ByVal iterator As XPathNodeIterator, ByVal textFont As Font, ByVal textColor As Color)
    End Sub
#End Region
#Region "Test Editors"
    Public Overrides Sub Update(ByVal objUTestItem As UTestItem)
        Dim objUItemPicture As UItemPicture
        Try
            ' An editor of another type makes the cast throw, and the item is then left unchanged.
            objUItemPicture = CType(objUTestItem, UItemPicture)
        Catch ex As InvalidCastException
            Return
        End Try
        ' Caption text and RTF are taken from the same editor box, then spans and characters are
        ' derived in the same chain as the legacy reader.
        Me.TextString1 = objUItemPicture.TextCaption.Text
        Me.TextRtf1 = objUItemPicture.TextCaption.Rtf
        Me.TextSpans1 = New RichTextSpanCollection(Me.TextRtf1)
        Me.TextCharacters1 = RichTextUtilities.RichTextSpansToCharacters(Me.TextSpans1)
        If Not objUItemPicture.QuestionImage Is Nothing Then
            ' A present editor image is passed through GetClonedImage rather than assigned
            ' directly; an empty one clears the picture.
            Me.PictureImage = ImageUtilities.GetClonedImage(objUItemPicture.QuestionImage)
        Else
            Me.PictureImage = Nothing
        End If
        Me.PictureAlignment = objUItemPicture.ComboBoxAlignment.Text
        ' Picture items are always kept together, whatever the editor holds.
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
            ' Replacement runs on the RTF caption. The RTF and plain text it returns both replace
            ' the stored ones, and its count of replacements is the result.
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
        ' Starts at "No" and becomes "Yes" only when an image is set. The same string is stored in
        ' HasPicture before it is returned.
        Dim HasPicture As String = "No"
        If Not Me.PictureImage Is Nothing Then
            HasPicture = "Yes"
        End If
        Me.HasPicture = HasPicture
        Return HasPicture
    End Function
#End Region
#End Region
#Region "Housekeeping"
    Public Overrides Function Clone() As Object
        ' MemberwiseClone copies fields shallowly, so the clone shares the image and other
        ' reference fields. The two caption collections are cloned so that editing the clone's
        ' spans or characters leaves the original's alone.
        Dim clonedMe As ItemPicture = DirectCast(Me.MemberwiseClone, ItemPicture)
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
