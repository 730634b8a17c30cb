Option Strict On

Imports System.Xml
Imports System.Xml.XPath

Namespace ZallaLor.ValraVo

    ''' <summary>
    ''' a single piece of text with a consitent font, color and position
    ''' </summary>
    <Serializable()> _
    Public Class RichTextSpan
        Implements ICloneable
        Implements IDisposable

#Region "Fields"

        ''' <summary>
        ''' Holds a run of characters that share one font, color and char offset, as split by
        ''' RichTextSpanCollection.
        ''' </summary>
        Private _text As String = String.Empty
        ''' <summary>
        ''' Owned by the span and disposed with it.
        ''' </summary>
        Private _font As Font
        Private _color As Color
        Private _charOffset As Integer
        ''' <summary>
        ''' Set from FontUtilities.GetFontBaselineOffset when the span is built from RTF.
        ''' </summary>
        Private _baselineOffset As Integer

#End Region

#Region "Properties"

        ''' <summary>
        ''' Get or set text
        ''' </summary>
        ''' <value>a string</value>
        ''' <returns>a string</returns>
        <ComponentModel.Browsable(True)> _
        Public Property Text() As String
            Get
                Return _text
            End Get
            Set(ByVal value As String)
                _text = value
            End Set
        End Property

        ''' <summary>
        ''' Gets or sets the font
        ''' </summary>
        ''' <value>a font object</value>
        ''' <returns>a font object</returns>
        <ComponentModel.Browsable(True)> _
        Public Property Font() As Font
            Get
                Return _font
            End Get
            Set(ByVal value As Font)
                _font = value
            End Set
        End Property

        ''' <summary>
        ''' Gets or sets the text color
        ''' </summary>
        ''' <value>a color object</value>
        ''' <returns>a color object</returns>
        <ComponentModel.Browsable(True)> _
        Public Property Color() As Color
            Get
                Return _color
            End Get
            Set(ByVal value As Color)
                _color = value
            End Set
        End Property

        ''' <summary>
        ''' Get or set the character offset
        ''' </summary>
        ''' <value>a int</value>
        ''' <returns>a int</returns>
        <ComponentModel.Browsable(True)> _
        Public Property CharOffset() As Integer
            Get
                Return _charOffset
            End Get
            Set(ByVal value As Integer)
                _charOffset = value
            End Set
        End Property

        ''' <summary>
        ''' Gets or sets baseline offset
        ''' </summary>
        ''' <value>a int</value>
        ''' <returns>a int</returns>
        <ComponentModel.Browsable(True)> _
        Public Property BaselineOffset() As Integer
            Get
                Return _baselineOffset
            End Get
            Set(ByVal value As Integer)
                _baselineOffset = value
            End Set
        End Property

#End Region

#Region "Methods"

        ''' <summary>
        ''' Instantiates a new span
        ''' </summary>
        Public Sub New()
        End Sub

        ''' <summary>
        ''' Teach the span how to init
        ''' </summary>
        ''' <param name="spanFont">the font of the span</param>
        ''' <param name="spanColor">the color of the span</param>
        ''' <param name="spanCharOffset">the char offset of the span</param>
        ''' <param name="spanBaselineOffset">the baseline offset of the span</param>
        Sub New(ByVal spanFont As Font, ByVal spanColor As Color, ByVal spanCharOffset As Integer, ByVal spanBaselineOffset As Integer)
            ' The font is stored as given, not copied, and this span disposes it later.
            ' RichTextSpanCollection passes in a clone for this reason.
            Me.Font = spanFont
            Me.Color = spanColor
            Me.CharOffset = spanCharOffset
            Me.BaselineOffset = spanBaselineOffset
        End Sub

        ''' <summary>
        ''' Applies a format change to the span
        ''' </summary>
        ''' <param name="applyChangeTo">which parts of the format to change</param>
        ''' <param name="newFont">the new font</param>
        ''' <param name="newColor">the new color</param>
        Public Sub ApplyFontChange(ByVal applyChangeTo As FormatChangeInfo, ByVal newFont As Font, ByVal newColor As Color)
            ' Exactly one of the eight flag combinations matches. Face, size and style are each
            ' taken from newFont when its flag is set, otherwise from the current Font. Example:
            ' face only gives newFont's family with the current size and style. The current Font
            ' is needed whenever any part is kept.
            Dim clonedFont As Font = Nothing
            Try
                If applyChangeTo.ApplyFontFace AndAlso applyChangeTo.ApplyFontSize AndAlso applyChangeTo.ApplyFontStyle Then clonedFont = New Font(newFont.FontFamily, newFont.Size, newFont.Style)
                If applyChangeTo.ApplyFontFace AndAlso Not applyChangeTo.ApplyFontSize AndAlso applyChangeTo.ApplyFontStyle Then clonedFont = New Font(newFont.FontFamily, Font.Size, newFont.Style)
                If applyChangeTo.ApplyFontFace AndAlso applyChangeTo.ApplyFontSize AndAlso Not applyChangeTo.ApplyFontStyle Then clonedFont = New Font(newFont.FontFamily, newFont.Size, Font.Style)
                If applyChangeTo.ApplyFontFace AndAlso Not applyChangeTo.ApplyFontSize AndAlso Not applyChangeTo.ApplyFontStyle Then clonedFont = New Font(newFont.FontFamily, Font.Size, Font.Style)

                If Not applyChangeTo.ApplyFontFace AndAlso applyChangeTo.ApplyFontSize AndAlso applyChangeTo.ApplyFontStyle Then clonedFont = New Font(Font.FontFamily, newFont.Size, newFont.Style)
                If Not applyChangeTo.ApplyFontFace AndAlso Not applyChangeTo.ApplyFontSize AndAlso applyChangeTo.ApplyFontStyle Then clonedFont = New Font(Font.FontFamily, Font.Size, newFont.Style)
                If Not applyChangeTo.ApplyFontFace AndAlso applyChangeTo.ApplyFontSize AndAlso Not applyChangeTo.ApplyFontStyle Then clonedFont = New Font(Font.FontFamily, newFont.Size, Font.Style)
                If Not applyChangeTo.ApplyFontFace AndAlso Not applyChangeTo.ApplyFontSize AndAlso Not applyChangeTo.ApplyFontStyle Then clonedFont = New Font(Font.FontFamily, Font.Size, Font.Style)

                ' The span receives a clone, and the temporary font is released in Finally, so the
                ' span never holds the disposed object.
                Dim oldFont As Font = Me.Font
                Me.Font = DirectCast(clonedFont.Clone(), Font)
                If oldFont IsNot Nothing Then oldFont.Dispose()
                'only change the color if we are supposed to
                If applyChangeTo.ApplyColor Then Me.Color = newColor
            Finally
                If clonedFont IsNot Nothing Then clonedFont.Dispose()
            End Try
        End Sub

        ''' <summary>
        ''' Write out the saved information for this change
        ''' </summary>
        ''' <param name="writer">an XMLTextWriter object</param>
        ''' <returns>an XMLTextWriter object</returns>
        Public Function WriteProperties(ByVal writer As XmlTextWriter) As XmlTextWriter
            If writer IsNot Nothing Then
                ' Writes one "Span" element for this span.
                writer = XmlUtilities.WriteProperties(writer, Me, "Span")
            End If
            Return writer
        End Function

        ''' <summary>
        ''' Loads into this object saved settings
        ''' </summary>
        ''' <param name="iterator">an xpathnodeiterator</param>
        Public Sub ReadProperties(ByVal iterator As XPathNodeIterator)
            If iterator IsNot Nothing Then
                XmlUtilities.ReadProperties(iterator, Me)
            End If
        End Sub

        Public Function Clone() As Object Implements ICloneable.Clone
            ' This is a shallow copy, except that the clone holds its own copy of the Font object.
            Dim h As RichTextSpan = DirectCast(MemberwiseClone(), RichTextSpan)
            If _font IsNot Nothing Then h._font = DirectCast(_font.Clone(), Font)
            Return h
        End Function

#End Region

#Region " IDisposable Support "
        ' IDisposable 
        Protected Overridable Sub Dispose(ByVal disposing As Boolean)
            If Not Me.disposedValue Then
                If disposing Then
                    ' Releases the font held by the span. A second call does nothing.
                    If Font IsNot Nothing Then
                        Font.Dispose()
                    End If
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
