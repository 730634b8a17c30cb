' Represents a circle, since width and height both come from Diameter. It is drawn to a GDI+
' surface with zoom and scroll offsets, or to a C1 PDF document in converted units. Position is
' set by SetLocation or the Left and Top properties, and colors and flags by the constructor. Each
' draw call creates its own pen and brush and disposes them before it returns.
Option Explicit On
Option Strict On

Imports System
Imports System.Drawing.Drawing2D


Namespace ZallaLor.ValraVo
Public Class MyEllipse
    Inherits Particle

    Private _top As Integer
    Private _diameter As Integer
    Private _left As Integer
    Private _filled As Boolean
    Private _color As Color = Color.Black
    ''' <summary>
    ''' The fill color defaults to red and the outline color to black.
    ''' </summary>
    Private _fillColor As Color = Color.Red
    Private _visible As Boolean = True
    Private _rowIndex As Integer

    Public Property Top() As Integer
        Get
            Return Me._top
        End Get
        Set(ByVal Value As Integer)
            Me._top = Value
        End Set
    End Property

    Public Property Diameter() As Integer
        Get
            Return Me._diameter
        End Get
        Set(ByVal Value As Integer)
            Me._diameter = Value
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

    Public Property Filled() As Boolean
        Get
            Return Me._filled
        End Get
        Set(ByVal Value As Boolean)
            Me._filled = Value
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

    Public Property FillColor() As Color
        Get
            Return Me._fillColor
        End Get
        Set(ByVal Value As Color)
            Me._fillColor = Value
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

    Public Property RowIndex() As Integer
        Get
            Return Me._rowIndex
        End Get
        Set(ByVal Value As Integer)
            Me._rowIndex = Value
        End Set
    End Property

    Public Sub New()
    End Sub

    ''' <summary>
    ''' The position is not set here, so Left and Top stay 0 until SetLocation is called.
    ''' </summary>
    Public Sub New(ByVal diameter As Integer, ByVal objColor As Color, ByVal objFillColor As Color, ByVal visible As Boolean, ByVal filled As Boolean)

        Me.Diameter = diameter
        Me.Color = objColor
        Me.FillColor = objFillColor
        Me.Visible = visible
        Me.Filled = filled

    End Sub

    Public Sub SetLocation(ByVal left As Integer, ByVal top As Integer)
        Me.Left = left
        Me.Top = top
    End Sub

    ''' <summary>
    ''' The screen position is the stored value times zoom minus the offset. For example, Left 40,
    ''' zoom 1.5 and leftOffset 10 give 50. The size is Diameter times zoom. The fill depends on key
    ''' and Filled, and the outline only on Visible, so a filled, invisible ellipse is still filled
    ''' when key is True.
    ''' </summary>
    Public Overrides Sub Draw(ByVal myGraphics As Graphics, ByVal zoom As Single, ByVal leftOffset As Integer, ByVal topOffset As Integer, ByVal objStringFormat As StringFormat, ByVal key As Boolean, ByVal drawToPrinter As Boolean)

        Dim ellipseBrush As New SolidBrush(Me._fillColor)
        Dim ellipsePen As New Pen(Me._color)
        Dim drawArea As RectangleF

        Dim drawLeft As Single = ((Me.Left * zoom) - leftOffset)
        Dim drawTop As Single = ((Me.Top * zoom) - topOffset)

        Dim drawWidth As Single = ((Me.Diameter * zoom))
        Dim drawHeight As Single = ((Me.Diameter * zoom))

        drawArea = New RectangleF(drawLeft, drawTop, drawWidth, drawHeight)

        ' The fill is painted before the outline so that the outline stays on top of it.
        If key AndAlso Me.Filled Then
            myGraphics.FillEllipse(ellipseBrush, drawArea)
        End If

        If Me.Visible Then
            myGraphics.DrawEllipse(ellipsePen, drawArea)
        End If

        ellipseBrush.Dispose()
        ellipsePen.Dispose()

    End Sub

    ''' <summary>
    ''' Zoom and offsets do not apply here. The stored values are converted by Utilities.ToPoints,
    ''' and Top is moved down 2 units before conversion. For example, Top 30 is converted as 32. The
    ''' same key and Visible rules as in Draw decide the fill and the outline.
    ''' </summary>
    Public Overrides Sub DrawPdf(ByVal pdf As C1.C1Pdf.C1PdfDocument, ByVal key As Boolean, ByVal objStringFormat As StringFormat)

        Dim ellipseBrush As New SolidBrush(Me._fillColor)
        Dim ellipsePen As New Pen(Me._color)
        Dim drawArea As RectangleF

        Dim drawLeft As Single = Utilities.ToPoints(Me._left)
        Dim drawTop As Single = Utilities.ToPoints(Me._top + 2)

        Dim drawWidth As Single = Utilities.ToPoints(Me._diameter)
        Dim drawHeight As Single = Utilities.ToPoints(Me._diameter)

        drawArea = New RectangleF(drawLeft, drawTop, drawWidth, drawHeight)

        If key AndAlso Me.Filled Then
            pdf.FillEllipse(ellipseBrush, drawArea)
        End If

        If Me.Visible Then
            pdf.DrawEllipse(ellipsePen, drawArea)
        End If

        ellipseBrush.Dispose()
        ellipsePen.Dispose()

    End Sub

    ' IDisposable
    Private disposedValue As Boolean = False        ' To detect redundant calls

    ''' <summary>
    ''' The ellipse holds no long-lived resources, so only the flag is set.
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
