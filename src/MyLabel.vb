' Represents a text label with a position, a size, a font, a color and alignment settings. It
' draws itself to a GDI+ surface with zoom and scroll offsets, or to a C1 PDF document. The
' constructors choose the size in one of three ways: measured on a single line, measured and
' capped at a maximum width with a wrapped height, or given directly. Every draw call copies the
' caller's StringFormat, applies the label's own alignment to the copy, draws, and disposes the
' copy, so the caller's format is never changed. The label owns its font and disposes it.
Option Strict On
Option Explicit On

Imports System
Imports System.Drawing.Drawing2D

Namespace ZallaLor.ValraVo
<Serializable()> _
Public Class MyLabel
    Inherits Particle

    ''' <summary>
    ''' Set by LabelCollection.Add(item) to the label's position in that collection.
    ''' </summary>
    Private _intIndex As Integer
    ''' <summary>
    ''' Set by LabelCollection.Add(item, key) and compared by the collection's string indexer.
    ''' </summary>
    Private _strKey As String = String.Empty

    Private _visible As Boolean = True
    Private _text As String = String.Empty
    Private _top As Integer
    Private _height As Integer
    Private _width As Integer
    Private _left As Integer
    Private _myFont As Font
    Private _color As Color = Color.Black
    ''' <summary>
    ''' When True, text is laid out inside the Width by Height rectangle. Otherwise it is placed at
    ''' the Left/Top point and no box is used.
    ''' </summary>
    Private _drawInRectangle As Boolean
    ''' <summary>
    ''' Both alignments are copied onto the cloned StringFormat on every draw.
    ''' </summary>
    Private _alignment As StringAlignment = StringAlignment.Near
    Private _lineAlignment As StringAlignment = StringAlignment.Near

    Public Property Index() As Integer
        Get
            Return Me._intIndex
        End Get
        Set(ByVal Value As Integer)
            Me._intIndex = Value
        End Set
    End Property

    Public Property Key() As String
        Get
            Return Me._strKey
        End Get
        Set(ByVal Value As String)
            Me._strKey = Value
        End Set
    End Property

    Public Property Visible() As Boolean
        Get
            Return Me._visible
        End Get
        Set(ByVal Value As Boolean)
            Me._visible = Value
        End Set
    End Property

    Public Property Text() As String
        Get
            Return Me._text
        End Get
        Set(ByVal Value As String)
            Me._text = Value
        End Set
    End Property

    Public Property Top() As Integer
        Get
            Return Me._top
        End Get
        Set(ByVal Value As Integer)
            Me._top = Value
        End Set
    End Property

    Public Property Height() As Integer
        Get
            Return Me._height
        End Get
        Set(ByVal Value As Integer)
            Me._height = Value
        End Set
    End Property

    Public Property Width() As Integer
        Get
            Return Me._width
        End Get
        Set(ByVal Value As Integer)
            Me._width = Value
        End Set
    End Property

    Public Property Left() As Integer
        Get
            Return Me._left
        End Get
        Set(ByVal Value As Integer)
            Me._left = Value
        End Set
    End Property

    Public Property MyFont() As Font
        Get
            Return Me._myFont
        End Get
        Set(ByVal Value As Font)
            Me._myFont = Value
        End Set
    End Property

    Public Property Color() As Color
        Get
            Return Me._color
        End Get
        Set(ByVal Value As Color)
            Me._color = Value
        End Set
    End Property

    Public Property DrawInRectangle() As Boolean
        Get
            Return Me._drawInRectangle
        End Get
        Set(ByVal Value As Boolean)
            Me._drawInRectangle = Value
        End Set
    End Property

    Public Property Alignment() As StringAlignment
        Get
            Return Me._alignment
        End Get
        Set(ByVal Value As StringAlignment)
            Me._alignment = Value
        End Set
    End Property

    Public Property LineAlignment() As StringAlignment
        Get
            Return Me._lineAlignment
        End Get
        Set(ByVal Value As StringAlignment)
            Me._lineAlignment = Value
        End Set
    End Property

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Width and height come from StringUtilities measurements of this text in this font. The size
    ''' therefore fits one unwrapped line of the text.
    ''' </summary>
    Public Sub New(ByVal text As String, ByVal objFont As Font, ByVal objColor As Color)

        Dim myWidth As Integer

        Me.MyFont = objFont
        Me.Text = text
        Me.Color = objColor
        myWidth = StringUtilities.GetNonBufferedStringWidth(Me.Text, Me.MyFont)
        Me.Width = myWidth
        Me.Height = StringUtilities.GetSingleLineStringHeight(Me.Text, Me.MyFont)

    End Sub

    ''' <summary>
    ''' The width is the smaller of the measured width and maximumWidth, and the height is measured
    ''' for that width. For example, text measuring 300 with a maximum of 200 gets width 200 and a
    ''' multi-line height. Text measuring 150 keeps width 150.
    ''' </summary>
    Public Sub New(ByVal text As String, ByVal objFont As Font, ByVal objColor As Color, ByVal maximumWidth As Integer)

        Dim textWidth As Integer

        Me.MyFont = objFont
        Me.Text = text
        Me.Color = objColor

        textWidth = StringUtilities.GetNonBufferedStringWidth(Me.Text, Me.MyFont)
        If (textWidth > maximumWidth) Then
            Me.Width = maximumWidth
        Else
            Me.Width = textWidth
        End If

        Me.Height = StringUtilities.GetMultiLineStringHeight(Me.Text, Me.MyFont, Me.Width)

    End Sub

    ''' <summary>
    ''' The size is taken as given and no measurement is made. Text that does not fit the size is
    ''' not resized here.
    ''' </summary>
    Public Sub New(ByVal text As String, ByVal width As Integer, ByVal height As Integer, ByVal objFont As Font, ByVal objColor As Color)

        Me.MyFont = objFont
        Me.Text = text
        Me.Color = objColor
        Me.Width = width
        Me.Height = height

    End Sub

    ''' <summary>
    ''' The position and size are the stored values times zoom minus the offsets. A new font is
    ''' built at the stored size times zoom, so a 10-point font at zoom 1.5 becomes 15 points. When
    ''' MyFont is Nothing, a size-9 default font is used. The scaled font, the brush and the cloned
    ''' format are all disposed before the method returns. MyFont itself is left untouched.
    ''' </summary>
    Public Overloads Sub Draw(ByVal myGraphics As Graphics, ByVal zoom As Single, ByVal leftOffset As Integer, ByVal topOffset As Integer, ByVal objStringFormat As StringFormat)

        Dim drawLeft As Single
        Dim drawTop As Single
        Dim drawWidth As Single
        Dim drawHeight As Single
        Dim drawBrush As SolidBrush
        Dim drawFont As Font = Nothing
        Dim drawStringFormat As StringFormat
        Dim drawRect As RectangleF

        ' A hidden label returns before any GDI+ objects are created.
        If Me.Visible = False Then
            Exit Sub
        End If

        drawLeft = ((Me.Left * zoom) - leftOffset)
        drawTop = ((Me.Top * zoom) - topOffset)
        drawWidth = ((Me.Width * zoom))
        drawHeight = ((Me.Height * zoom))

        If Me.MyFont IsNot Nothing Then
            Try
                drawFont = New Font(Me.MyFont.Name, Me.MyFont.Size * zoom, Me.MyFont.Style)
            Catch ex As NullReferenceException
                drawFont = FontUtilities.GetInitialDefaultFont(9)
            End Try
        Else
            drawFont = FontUtilities.GetInitialDefaultFont(9)
        End If

        drawBrush = New SolidBrush(Me.Color)
        drawRect = New RectangleF(drawLeft, drawTop, drawWidth, drawHeight)
        ' The clone lets the label's alignment be applied without changing the StringFormat that
        ' the caller passes to other elements.
        drawStringFormat = CType(objStringFormat.Clone(), StringFormat)
        drawStringFormat.Alignment = Me.Alignment
        drawStringFormat.LineAlignment = Me.LineAlignment

        If Me.DrawInRectangle Then
            ' With a RectangleF, GDI+ wraps and aligns the text within the rectangle in both
            ' directions. The point overload below aligns the text relative to a single point.
            myGraphics.DrawString(Me.Text, drawFont, drawBrush, drawRect, drawStringFormat)
        Else
            myGraphics.DrawString(Me.Text, drawFont, drawBrush, drawLeft, drawTop, drawStringFormat)
        End If
        drawStringFormat.Dispose()

        If drawBrush IsNot Nothing Then
            drawBrush.Dispose()
        End If

        If drawFont IsNot Nothing Then
            drawFont.Dispose()
        End If

    End Sub

    ''' <summary>
    ''' This override behaves like the overload above, but it has no explicit check for a missing
    ''' font. A Nothing MyFont raises NullReferenceException, which is caught and replaced by the
    ''' size-9 default font.
    ''' </summary>
    Public Overrides Sub Draw(ByVal myGraphics As Graphics, ByVal zoom As Single, ByVal leftOffset As Integer, ByVal topOffset As Integer, ByVal objStringFormat As StringFormat, ByVal key As Boolean, ByVal drawToPrinter As Boolean)

        Dim drawLeft As Single
        Dim drawTop As Single
        Dim drawWidth As Single
        Dim drawHeight As Single
        Dim drawBrush As SolidBrush
        Dim drawFont As Font = Nothing
        Dim drawStringFormat As StringFormat
        Dim drawRect As RectangleF

        If Me.Visible = False Then
            Exit Sub
        End If

        drawLeft = ((Me.Left * zoom) - leftOffset)
        drawTop = ((Me.Top * zoom) - topOffset)
        drawWidth = ((Me.Width * zoom))
        drawHeight = ((Me.Height * zoom))

        Try
            drawFont = New Font(Me.MyFont.Name, Me.MyFont.Size * zoom, Me.MyFont.Style)
        Catch ex As NullReferenceException
            drawFont = FontUtilities.GetInitialDefaultFont(9)
        End Try
        drawBrush = New SolidBrush(Me.Color)
        drawRect = New RectangleF(drawLeft, drawTop, drawWidth, drawHeight)
        drawStringFormat = CType(objStringFormat.Clone(), StringFormat)
        drawStringFormat.Alignment = Me.Alignment
        drawStringFormat.LineAlignment = Me.LineAlignment

        If Me.DrawInRectangle Then
            myGraphics.DrawString(Me.Text, drawFont, drawBrush, drawRect, drawStringFormat)
        Else
            myGraphics.DrawString(Me.Text, drawFont, drawBrush, drawLeft, drawTop, drawStringFormat)
        End If
        drawStringFormat.Dispose()

        If drawBrush IsNot Nothing Then
            drawBrush.Dispose()
        End If

        If drawFont IsNot Nothing Then
            drawFont.Dispose()
        End If

    End Sub

    ''' <summary>
    ''' The PDF output uses the stored values converted by Utilities.ToPoints, with no zoom or
    ''' offsets. The text is drawn with MyFont itself rather than a scaled copy.
    ''' </summary>
    Public Overrides Sub DrawPdf(ByVal pdf As C1.C1Pdf.C1PdfDocument, ByVal key As Boolean, ByVal objStringFormat As StringFormat)

        If Me.Visible = False Then
            Exit Sub
        End If

        Dim drawLeft As Single
        Dim drawTop As Single
        Dim drawWidth As Single
        Dim drawHeight As Single
        Dim drawBrush As SolidBrush
        Dim drawStringFormat As StringFormat
        Dim drawPoint As PointF
        Dim drawRect As RectangleF
        Dim drawSize As SizeF

        drawBrush = New SolidBrush(Me.Color)

        drawLeft = Utilities.ToPoints(Me.Left)
        drawTop = Utilities.ToPoints(Me.Top)
        drawWidth = Utilities.ToPoints(Me.Width)
        drawHeight = Utilities.ToPoints(Me.Height)

        drawPoint = New PointF(drawLeft, drawTop)

        drawSize = New SizeF(drawWidth, drawHeight)
        drawRect = New RectangleF(drawPoint, drawSize)

        drawStringFormat = CType(objStringFormat.Clone(), StringFormat)
        drawStringFormat.Alignment = Me.Alignment
        drawStringFormat.LineAlignment = Me.LineAlignment

        ' If DrawString throws IndexOutOfRangeException or NotSupportedException, the label is
        ' left out of the PDF and the method still disposes its format and brush.
        Try
            If Me.DrawInRectangle Then
                pdf.DrawString(Me.Text, Me.MyFont, drawBrush, drawRect, drawStringFormat)
            Else
                pdf.DrawString(Me.Text, Me.MyFont, drawBrush, drawPoint, drawStringFormat)
            End If

        Catch ex As System.IndexOutOfRangeException
        Catch ex2 As NotSupportedException
        End Try
        drawStringFormat.Dispose()

        If drawBrush IsNot Nothing Then
            drawBrush.Dispose()
        End If

    End Sub

    ' IDisposable
    Private disposedValue As Boolean = False        ' To detect redundant calls

    ''' <summary>
    ''' The base class is disposed first, and then the font owned by this label is disposed. A font
    ''' passed to a constructor or assigned through MyFont is therefore disposed with the label.
    ''' </summary>
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
        If Not Me.disposedValue Then
            If disposing Then
                If Me._myFont IsNot Nothing Then
                    Me._myFont.Dispose()
                End If

            End If
        End If
        Me.disposedValue = True
    End Sub

End Class

End Namespace
