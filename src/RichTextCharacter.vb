Option Strict On
Imports System.Xml

Namespace ZallaLor.ValraVo

    ''' <summary>
    ''' represents a single character
    ''' </summary>
    <Serializable()> _
    Public Class RichTextCharacter
        Implements ICloneable
        Implements IDisposable

#Region "Fields"

        ''' <summary>
        ''' Holds a single character. ProcessHiddenText compares the whole string to "{" and "}", so
        ''' a value with more than one character never counts as a marker.
        ''' </summary>
        Private _text As String = String.Empty
        ''' <summary>
        ''' Subtracted from Top when drawing, so a positive value raises the character and a
        ''' negative value lowers it.
        ''' </summary>
        Private _charOffset As Integer
        ''' <summary>
        ''' RichTextLine.PositionY uses the largest value on a line as the shared baseline for every
        ''' word on that line.
        ''' </summary>
        Private _baselineOffset As Integer
        Private _font As Font
        Private _color As Color
        ''' <summary>
        ''' Used instead of Color only when IsHidden is set and the answer key is being drawn.
        ''' ProcessHiddenText sets it.
        ''' </summary>
        Private _keyColor As Color
        ''' <summary>
        ''' When set and the key is not being drawn, the character is drawn in white. It keeps its
        ''' space but does not show on a white background.
        ''' </summary>
        Private _isHidden As Boolean
        ''' <summary>
        ''' Left, Top, Width and Height are unzoomed layout values. Screen drawing multiplies them
        ''' by zoom; PDF drawing converts them with Utilities.ToPoints.
        ''' </summary>
        Private _left As Integer
        Private _top As Integer
        Private _width As Integer
        Private _height As Integer

#End Region

#Region "Properties"

        ''' <summary>
        ''' Get or set the text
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
        ''' Get or set the offset of the character from the baseline
        ''' </summary>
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
        ''' Get or set this character's baseline offset
        ''' </summary>
        Public Property BaselineOffset() As Integer
            Get
                Return _baselineOffset
            End Get
            Set(ByVal value As Integer)
                _baselineOffset = value
            End Set
        End Property

        ''' <summary>
        ''' Get or set the font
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
        ''' Gets or sets the text color on the key
        ''' </summary>
        ''' <value>a color object</value>
        ''' <returns>a color object</returns>
        Public Property KeyColor() As Color
            Get
                Return _keyColor
            End Get
            Set(ByVal value As Color)
                _keyColor = value
            End Set
        End Property

        ''' <summary>
        ''' Gets or sets whether this item is to be drawn hidden
        ''' </summary>
        ''' <value>a boolean value</value>
        ''' <returns>a boolean value</returns>
        Public Property IsHidden() As Boolean
            Get
                Return _isHidden
            End Get
            Set(ByVal value As Boolean)
                _isHidden = value
            End Set
        End Property

        ''' <summary>
        ''' Gets or sets the left
        ''' </summary>
        ''' <value>an integer</value>
        ''' <returns>an integer</returns>
        <ComponentModel.Browsable(True)> _
        Public Property Left() As Integer
            Get
                Return _left
            End Get
            Set(ByVal value As Integer)
                _left = value
            End Set
        End Property

        ''' <summary>
        ''' Gets or sets the top
        ''' </summary>
        ''' <value>an integer</value>
        ''' <returns>an integer</returns>
        <ComponentModel.Browsable(True)> _
        Property Top() As Integer
            Get
                Return _top
            End Get
            Set(ByVal value As Integer)
                _top = value
            End Set
        End Property

        ''' <summary>
        ''' Gets or sets the width
        ''' </summary>
        ''' <value>an integer</value>
        ''' <returns>an integer</returns>
        <ComponentModel.Browsable(True)> _
        Public Property Width() As Integer
            Get
                Return _width
            End Get
            Set(ByVal value As Integer)
                _width = value
            End Set
        End Property

        ''' <summary>
        ''' Gets or sets the height
        ''' </summary>
        ''' <value>an integer</value>
        ''' <returns>an integer</returns>
        <ComponentModel.Browsable(True)> _
        Public Property Height() As Integer
            Get
                Return _height
            End Get
            Set(ByVal value As Integer)
                _height = value
            End Set
        End Property

#End Region

#Region "Methods"

        ''' <summary>
        ''' writes this object's properties
        ''' </summary>
        ''' <param name="writer">an xmlwriter</param>
        ''' <returns>an xmlwriter</returns>
        Public Function WriteProperties(ByVal writer As XmlTextWriter) As XmlTextWriter
            ' With no writer nothing is written and Nothing is returned. Otherwise this writes one
            ' "Character" element for this object.
            If writer IsNot Nothing Then
                writer = XmlUtilities.WriteProperties(writer, Me, "Character")
            End If
            Return writer
        End Function

        ''' <summary>
        ''' Loads into this object saved settings
        ''' </summary>
        ''' <param name="iterator">an xpathnodeiterator</param>
        Public Sub ReadProperties(ByVal iterator As Xml.XPath.XPathNodeIterator)
            ' With no iterator the character keeps its current values.
            If iterator IsNot Nothing Then
                XmlUtilities.ReadProperties(iterator, Me)
            End If
        End Sub
        ''' <summary>
        ''' This is a shallow copy, except that the clone holds its own copy of the Font object.
        ''' </summary>
        Public Function Clone() As Object Implements ICloneable.Clone
            Dim c As RichTextCharacter = DirectCast(MemberwiseClone(), RichTextCharacter)
            If _font IsNot Nothing Then c._font = DirectCast(_font.Clone(), Font)
            Return c
        End Function
#End Region

#Region " IDisposable Support "
        ' IDisposable 
        Protected Overridable Sub Dispose(ByVal disposing As Boolean)
            ' This character treats its Font as its own and releases it. A second call does
            ' nothing because disposedValue is already set.
            If Not Me.disposedValue Then
                If disposing Then
                    If _font IsNot Nothing Then
                        _font.Dispose()
                        _font = Nothing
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
