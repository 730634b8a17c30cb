' Represents one straight line segment with endpoints, color, width and visibility. It draws to a
' GDI+ surface with zoom and scroll offsets, or to a C1 PDF document. The constructors and
' SetLocation take coordinates in the order X1, X2, Y1, Y2, not as two points. Border builds its
' rectangle from four of these lines. Each draw call skips hidden lines and wraps its pen in
' Using, so the pen is disposed even if drawing throws.
Option Strict On
Option Explicit On

Imports System
Imports System.Drawing.Drawing2D
Namespace ZallaLor.ValraVo
<Serializable()> _
Public Class MyLine
    Inherits Particle

    Private _intIndex As Integer
    Private _strKey As String = String.Empty
    Private _blnVisible As Boolean = True
    Private _intX1 As Integer
    Private _intX2 As Integer
    Private _intY1 As Integer
    Private _intY2 As Integer
    Private _orientation As Integer
    ''' <summary>
    ''' A line created without a color argument is drawn dark gray and 1 unit wide.
    ''' </summary>
    Private _objColor As Color = Color.DarkGray
    Private _intWidth As Integer = 1
    Private _style As String = "Solid"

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
            Return Me._blnVisible
        End Get
        Set(ByVal Value As Boolean)
            Me._blnVisible = Value
        End Set
    End Property

    Public Property X1() As Integer
        Get
            Return Me._intX1
        End Get
        Set(ByVal Value As Integer)
            Me._intX1 = Value
        End Set
    End Property

    Public Property X2() As Integer
        Get
            Return Me._intX2
        End Get
        Set(ByVal Value As Integer)
            Me._intX2 = Value
        End Set
    End Property

    Public Property Y1() As Integer
        Get
            Return Me._intY1
        End Get
        Set(ByVal Value As Integer)
            Me._intY1 = Value
        End Set
    End Property

    Public Property Y2() As Integer
        Get
            Return Me._intY2
        End Get
        Set(ByVal Value As Integer)
            Me._intY2 = Value
        End Set
    End Property

    Public Property Orientation() As Integer
        Get
            Return Me._orientation
        End Get
        Set(ByVal Value As Integer)
            Me._orientation = Value
        End Set
    End Property

    Public Property Color() As Color
        Get
            Return Me._objColor
        End Get
        Set(ByVal Value As Color)
            Me._objColor = Value
        End Set
    End Property

    Public Property Width() As Integer
        Get
            Return Me._intWidth
        End Get
        Set(ByVal Value As Integer)
            Me._intWidth = Value
        End Set
    End Property

    Public Property Style() As String
        Get
            Return Me._style
        End Get
        Set(ByVal Value As String)
            Me._style = Value
        End Set
    End Property

    Public Sub New()
    End Sub

    ''' <summary>
    ''' The argument order is both X values, then both Y values. For example, New(10, 110, 20, 20,
    ''' 1, c) gives a horizontal line from (10,20) to (110,20).
    ''' </summary>
    Public Sub New(ByVal myX1 As Integer, ByVal myX2 As Integer, ByVal myY1 As Integer, ByVal myY2 As Integer, ByVal width As Integer, ByVal objColor As Color)

        Me.X1 = myX1
        Me.X2 = myX2
        Me.Y1 = myY1
        Me.Y2 = myY2
        Me.Width = width
        Me.Color = objColor

    End Sub

    ''' <summary>
    ''' The endpoints stay at 0 until SetLocation or the coordinate properties are set.
    ''' </summary>
    Public Sub New(ByVal width As Integer, ByVal objColor As Color)
        Me.Width = width
        Me.Color = objColor
    End Sub

    Public Sub New(ByVal objColor As Color)
        Me.Color = objColor
    End Sub

    ''' <summary>
    ''' Uses the same X1, X2, Y1, Y2 order as the constructor.
    ''' </summary>
    Public Sub SetLocation(ByVal myX1 As Integer, ByVal myX2 As Integer, ByVal myY1 As Integer, ByVal myY2 As Integer)
        Me.X1 = myX1
        Me.X2 = myX2
        Me.Y1 = myY1
        Me.Y2 = myY2
    End Sub

    ''' <summary>
    ''' Every coordinate is scaled by zoom and then shifted by its offset. For example, X1 40 at
    ''' zoom 2 with leftOffset 30 gives 50. The pen width scales with zoom too, so width 2 at zoom
    ''' 1.5 becomes 3.
    ''' </summary>
    Public Overloads Sub Draw(ByVal myGraphics As Graphics, ByVal zoom As Single, ByVal leftOffset As Integer, ByVal topOffset As Integer)

        If Me.Visible = False Then
            Exit Sub
        End If

        Dim drawWidth As Single = ((Me.Width * zoom))
        Dim drawX1 As Single = ((Me.X1 * zoom) - leftOffset)
        Dim drawX2 As Single = ((Me.X2 * zoom) - leftOffset)
        Dim drawY1 As Single = ((Me.Y1 * zoom) - topOffset)
        Dim drawY2 As Single = ((Me.Y2 * zoom) - topOffset)

        Using drawPen As New Pen(Me.Color, drawWidth)

            myGraphics.DrawLine(drawPen, drawX1, drawY1, drawX2, drawY2)
        End Using

    End Sub

    ''' <summary>
    ''' Draws exactly like the overload above. The string format, key and printer arguments do not
    ''' change the result.
    ''' </summary>
    Public Overrides Sub Draw(ByVal myGraphics As Graphics, ByVal zoom As Single, ByVal leftOffset As Integer, ByVal topOffset As Integer, ByVal objStringFormat As StringFormat, ByVal key As Boolean, ByVal drawToPrinter As Boolean)

        If Me.Visible = False Then
            Exit Sub
        End If

        Dim drawWidth As Single = ((Me.Width * zoom))
        Dim drawX1 As Single = ((Me.X1 * zoom) - leftOffset)
        Dim drawX2 As Single = ((Me.X2 * zoom) - leftOffset)
        Dim drawY1 As Single = ((Me.Y1 * zoom) - topOffset)
        Dim drawY2 As Single = ((Me.Y2 * zoom) - topOffset)

        Using drawPen As New Pen(Me.Color, drawWidth)

            myGraphics.DrawLine(drawPen, drawX1, drawY1, drawX2, drawY2)
        End Using

    End Sub

    ''' <summary>
    ''' The coordinates are converted by Utilities.ToPoints, and both Y values are moved down 1 unit
    ''' first. For example, Y1 20 is converted as 21. Width, by contrast, is passed to the pen as it
    ''' is, without conversion.
    ''' </summary>
    Public Overrides Sub DrawPdf(ByVal pdf As C1.C1Pdf.C1PdfDocument, ByVal key As Boolean, ByVal objStringFormat As StringFormat)

        If Me.Visible = False Then
            Exit Sub
        End If

        Dim drawWidth As Single = Me.Width
        Dim drawX1 As Single = Utilities.ToPoints(Me.X1)
        Dim drawX2 As Single = Utilities.ToPoints(Me.X2)
        Dim drawY1 As Single = Utilities.ToPoints(Me.Y1 + 1)
        Dim drawY2 As Single = Utilities.ToPoints(Me.Y2 + 1)

        Using drawPen As New Pen(Me.Color, drawWidth)

            pdf.DrawLine(drawPen, drawX1, drawY1, drawX2, drawY2)
        End Using

    End Sub

    ' IDisposable
    Private disposedValue As Boolean = False        ' To detect redundant calls

    ''' <summary>
    ''' A line holds no long-lived resources, because the pen is created and disposed within each
    ''' draw. Only the flag is set.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
            End If
        End If
        Me.disposedValue = True
    End Sub

End Class
End Namespace
