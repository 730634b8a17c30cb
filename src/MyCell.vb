' Represents one square of the symbol grid, keeping its bounds, the single character it shows, a
' font, a background color and four Gridline borders. The constructor sets the bounds and derives
' every border's ends from them. Draw then paints background, centred text and borders, in that
' order, onto the Graphics it is given. MyRow creates the cells, and FSymbols sets their Text and
' Background before redrawing.
Namespace ZallaLor.ValraVo
Public Class MyCell
    Implements IDisposable

    Private _intIndex As Integer
    Public Property Index() As Integer
        Get
            Return _intIndex
        End Get
        Set(ByVal value As Integer)
            _intIndex = value
        End Set
    End Property

    Private _strKey As String = String.Empty
    Public Property Key() As String
        Get
            Return _strKey
        End Get
        Set(ByVal value As String)
            _strKey = value
        End Set
    End Property

    Private _width As Integer
    Public Property Width() As Integer
        Get
            Return _width
        End Get
        Set(ByVal value As Integer)
            _width = value
        End Set
    End Property

    Private _height As Integer
    Public Property Height() As Integer
        Get
            Return _height
        End Get
        Set(ByVal value As Integer)
            _height = value
        End Set
    End Property

    Private _left As Integer
    Public Property Left() As Integer
        Get
            Return _left
        End Get
        Set(ByVal value As Integer)
            _left = value
        End Set
    End Property

    Private _top As Integer
    Public Property Top() As Integer
        Get
            Return _top
        End Get
        Set(ByVal value As Integer)
            _top = value
        End Set
    End Property

    Private _text As String = String.Empty
    Public Property Text() As String
        Get
            Return _text
        End Get
        Set(ByVal value As String)
            _text = value
        End Set
    End Property

    Private _font As Font
    Public Property Font() As Font
        Get
            Return _font
        End Get
        Set(ByVal value As Font)
            _font = value
        End Set
    End Property

    Private _leftLine As New Gridline
    Public Property LeftLine() As Gridline
        Get
            Return _leftLine
        End Get
        Set(ByVal value As Gridline)
            _leftLine = value
        End Set
    End Property

    Private _rightLine As New Gridline
    Public Property RightLine() As Gridline
        Get
            Return _rightLine
        End Get
        Set(ByVal value As Gridline)
            _rightLine = value
        End Set
    End Property

    Private _topLine As New Gridline
    Public Property TopLine() As Gridline
        Get
            Return _topLine
        End Get
        Set(ByVal value As Gridline)
            _topLine = value
        End Set
    End Property

    Private _bottomLine As New Gridline
    Public Property BottomLine() As Gridline
        Get
            Return _bottomLine
        End Get
        Set(ByVal value As Gridline)
            _bottomLine = value
        End Set
    End Property

    ''' <summary>
    ''' White by default; FSymbols switches it to Gainsboro for the hovered cell and back to White.
    ''' </summary>
    Private _background As Color = Color.White
    Public Property Background() As Color
        Get
            Return _background
        End Get
        Set(ByVal value As Color)
            _background = value
        End Set
    End Property

    ''' <summary>
    ''' Border ends are computed only here, so later changes to Left, Top, Width or Height move the
    ''' fill and the text but not the borders.
    ''' </summary>
    Sub New(ByVal width As Integer, ByVal height As Integer, ByVal left As Integer, ByVal top As Integer)
        Me.Font = FontUtilities.GetInitialDefaultFont(14.25F)

        Me.Width = width
        Me.Height = height
        Me.Left = left
        Me.Top = top

        ' Example: width 30, height 30, left 60, top 0 gives LeftLine at x 60 from y 0 to 30,
        ' RightLine at x 90, TopLine at y 0 and BottomLine at y 30, both from x 60 to 90.
        ' Neighbouring cells share edges, so their border lines coincide.
        Me.LeftLine.X1 = Me.Left
        Me.LeftLine.X2 = Me.Left
        Me.LeftLine.Y1 = Me.Top
        Me.LeftLine.Y2 = Me.Top + Me.Height

        Me.RightLine.X1 = Me.Left + Me.Width
        Me.RightLine.X2 = Me.Left + Me.Width
        Me.RightLine.Y1 = Me.Top
        Me.RightLine.Y2 = Me.Top + Me.Height

        Me.TopLine.X1 = Me.Left
        Me.TopLine.X2 = Me.Left + Me.Width
        Me.TopLine.Y1 = Me.Top
        Me.TopLine.Y2 = Me.Top

        Me.BottomLine.X1 = Me.Left
        Me.BottomLine.X2 = Me.Left + Me.Width
        Me.BottomLine.Y1 = Me.Top + Me.Height
        Me.BottomLine.Y2 = Me.Top + Me.Height
    End Sub

    Public Sub Draw(ByVal objGraphics As Graphics)
        ' A copy of the cell's font is used for drawing and disposed at the end of each call; the
        ' cell's own Font is left alone.
        Dim objFont As New Font(Me.Font.Name, Me.Font.Size, Me.Font.Style)
        Dim objFormat As New StringFormat
        objFormat.Alignment = StringAlignment.Center
        objFormat.LineAlignment = StringAlignment.Center

        Dim objRectangleF As New RectangleF(Me.Left, Me.Top, Me.Width, Me.Height)

        Dim objBrush As New SolidBrush(Me.Background)
        ' The fill comes first so that the text and borders drawn afterwards stay visible on top
        ' of it.
        objGraphics.FillRectangle(objBrush, objRectangleF)
        objBrush.Dispose()

        objBrush = New SolidBrush(Color.Black)
        objGraphics.DrawString(Me.Text, objFont, objBrush, objRectangleF, objFormat)
        objBrush.Dispose()
        objFormat.Dispose()
        objFont.Dispose()

        ' Borders are drawn last so the fill cannot cover any edge.
        Me.LeftLine.Draw(objGraphics)
        Me.RightLine.Draw(objGraphics)
        Me.TopLine.Draw(objGraphics)
        Me.BottomLine.Draw(objGraphics)
    End Sub

#Region " IDisposable Support "
    Private disposedValue As Boolean = False        ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
            End If
        End If
        Me.disposedValue = True
    End Sub

    ' Do not change or add Overridable to these methods.
    ' Put cleanup code in Dispose(ByVal disposing As Boolean).
    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        ' Tells the runtime that no finalizer call is needed for this instance.
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class

End Namespace
