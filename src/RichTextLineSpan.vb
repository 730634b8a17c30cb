Option Strict On

Imports C1.C1Pdf

Namespace ZallaLor.ValraVo

    ''' <summary>
    ''' represents a span of text within a line.
    ''' </summary>
    Public Class RichTextLineSpan : Implements IDisposable

#Region "fields"

        ''' <summary>
        ''' Owned and disposed with the span. DrawPdf draws these characters one at a time; the
        ''' screen Draw uses Text instead.
        ''' </summary>
        Private _characters As New RichTextCharacterCollection
        ''' <summary>
        ''' Draw sends this whole string to the screen in a single DrawString call.
        ''' </summary>
        Private _text As String = String.Empty
        Private _font As Font
        Private _left As Integer
        Private _top As Integer
        Private _charOffset As Integer
        Private _width As Integer
        Private _height As Integer
        Private _color As Color
        Private _keyColor As Color
        Private _isHidden As Boolean

#End Region

#Region "properties"

        Public ReadOnly Property Characters() As RichTextCharacterCollection
            Get
                Return _characters
            End Get
        End Property

        ''' <summary>
        ''' Gets or sets the text
        ''' </summary>
        ''' <value>a string value</value>
        ''' <returns>a string value</returns>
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
        ''' <value>a Font object</value>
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
        ''' Gets or sets the left
        ''' </summary>
        ''' <value>an integer value</value>
        ''' <returns>an integer value</returns>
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
        ''' <value>an integer value</value>
        ''' <returns>an integer value</returns>
        <ComponentModel.Browsable(True)> _
        Public Property Top() As Integer
            Get
                Return _top
            End Get
            Set(ByVal value As Integer)
                _top = value
            End Set
        End Property

        ''' <summary>
        ''' Gets or sets the char offset
        ''' </summary>
        ''' <value>an integer value</value>
        ''' <returns>an integer value</returns>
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
        ''' Gets or sets the width
        ''' </summary>
        ''' <value>an integer value</value>
        ''' <returns>an integer value</returns>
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
        ''' <value>an integer value</value>
        ''' <returns>an integer value</returns>
        <ComponentModel.Browsable(True)> _
        Public Property Height() As Integer
            Get
                Return _height
            End Get
            Set(ByVal value As Integer)
                _height = value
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

#End Region

#Region "methods"

        ''' <summary>
        ''' Draws the text span
        ''' </summary>
        Public Sub Draw(ByVal myGraphics As Graphics, ByVal zoom As Single, ByVal leftOffset As Integer, ByVal topOffset As Integer, ByVal myStringFormat As StringFormat, ByVal drawKey As Boolean)

            'set up the string format
            myStringFormat.Alignment = StringAlignment.Center
            ' This changes the caller's StringFormat, which keeps Center/Near alignment after the
            ' call returns. Font must not be Nothing, because a scaled copy is made from it.
            myStringFormat.LineAlignment = StringAlignment.Near

            'set up the font
            Dim myFont As Font = Nothing

            'set up the brush
            Dim myBrush As New SolidBrush(Color.Black)

            Dim myPoint As PointF

            Dim myRectF As RectangleF
            
            Dim w As Single
            Dim h As Single

            ' Zoom is applied before the offsets, so topOffset and leftOffset are in zoomed units.
            ' Example: Top 100, CharOffset 5, zoom 1.5 and topOffset 20 give (100 - 5) * 1.5 - 20
            ' = 122.5.
            Dim y As Single = Me.Top

            'account for the char offset
            y -= Me.CharOffset

            'adjust by zoom and offset
            y *= zoom
            y -= topOffset

            ' Left follows the same rule as Top: scaled first, then shifted by leftOffset.
            Dim x As Single = Me.Left
            'adjust by zoom and offset
            x *= zoom
            x -= leftOffset

            'get the width and height
            w = Me.Width * zoom
            ' The bounding box is scaled by the same zoom as the font so the text fits the same
            ' space at any zoom level.
            h = Me.Height * zoom

            'create a new font based on our display zoom
            'eg create a new font that is the same as our window zoom level
            myFont = New Font(Me.Font.Name, Me.Font.Size * zoom, Me.Font.Style)

            'get the position
            myPoint = New PointF(x, y)

            'if the character is hidden, set the color to the key color and the drawKey boolean value
            'else set the drawKey boolean value to false
            If Me.IsHidden Then
                ' Hidden answer text is drawn in white unless the key is being drawn. The text
                ' still takes up its space on the page.
                If drawKey Then
                    myBrush.Color = Me.KeyColor
                Else
                    myBrush.Color = Color.White
                End If
            Else
                myBrush.Color = Me.Color
            End If

            'get the bounding rect
            myRectF = New RectangleF(myPoint.X, myPoint.Y, w, h)

            'hack to display spaces in front of bulleted text.
            If Me.Text = " " Then
                myGraphics.DrawString(" ", myFont, myBrush, myRectF, myStringFormat)
            Else
                'draw the text
                myGraphics.DrawString(Me.Text, myFont, myBrush, myRectF, myStringFormat)
            End If

            'clean up resources
            If myBrush IsNot Nothing Then
                myBrush.Dispose()
            End If
            ' Only the zoom-scaled font made for this call is released. Me.Font stays with the
            ' span.
            If myFont IsNot Nothing Then
                myFont.Dispose()
            End If

        End Sub

        ''' <summary>
        ''' Draws the text span to a pdf
        ''' </summary>
        ''' <param name="pdf">a C1PdfDocument object</param>
        ''' <param name="objStringFormat">a stringformat object</param>
        ''' <param name="drawKey">whether the key is being drawn</param>
        Public Sub DrawPdf(ByVal pdf As C1PdfDocument, ByVal objStringFormat As StringFormat, ByVal drawKey As Boolean)

            ' PDF output uses Near alignment on both axes, unlike the centered screen drawing.
            ' This also changes the caller's StringFormat.
            objStringFormat.LineAlignment = StringAlignment.Near   'top
            objStringFormat.Alignment = StringAlignment.Near 'left

            'set up the brush
            Dim myBrush As New SolidBrush(Color.Black)
            Dim myRectF As RectangleF
            Dim w As Single
            Dim h As Single
            Dim p As PointF
            Dim x As Single
            Dim y As Single
            ' Each character is drawn at its own stored position and in its own unscaled font.
            ' Zoom and the screen offsets do not apply to PDF output.
            For Each c As RichTextCharacter In Me.Characters
                y = c.Top
                y -= c.CharOffset
                x = c.Left
                p = New PointF(Utilities.ToPoints(x), Utilities.ToPoints(y))
                w = Utilities.ToPoints(c.Width)
                h = Utilities.ToPoints(c.Height)
                'get the bounding rect
                myRectF = New RectangleF(p.X, p.Y, w, h)
                'set the color
                If c.IsHidden Then
                    If drawKey Then
                        myBrush.Color = c.KeyColor
                    Else
                        myBrush.Color = Color.White
                    End If
                Else
                    myBrush.Color = c.Color
                End If
                'draw the text
                pdf.DrawString(c.Text, c.Font, myBrush, myRectF, objStringFormat)
            Next

            ' One brush is reused for every character and released once after the loop.
            If myBrush IsNot Nothing Then
                myBrush.Dispose()
            End If

        End Sub

#End Region

#Region " IDisposable Support "
        ' IDisposable 
        Protected Overridable Sub Dispose(ByVal disposing As Boolean)
            If Not Me.disposedValue Then
                If disposing Then
                    ' Disposing the span disposes its characters and their fonts.
                    If _characters IsNot Nothing Then
                        _characters.Dispose()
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
