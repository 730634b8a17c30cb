' Draws a rectangular outline as four separate line segments, one for each edge, to either a GDI+
' Graphics surface or a C1 PDF document. The constructor sets the geometry, color and width of all
' four lines once. Draw and DrawPdf then hand each edge the same arguments in the same order: top,
' left, right, bottom. The border owns the four MyLine instances, and Dispose releases them.
Option Strict On
Option Explicit On

Namespace ZallaLor.ValraVo
Public Class Border
    Implements IDisposable

    ''' <summary>
    ''' Each edge is created together with the border and stays owned by it. The constructor only
    ''' fills in the fields, and Dispose frees the objects.
    ''' </summary>
    Private m_borderTop As New MyLine
    Private m_borderRight As New MyLine
    Private m_borderBottom As New MyLine
    Private m_borderLeft As New MyLine

    ''' <summary>
    ''' Each edge runs between the corners (left, top) and (left + width, top + height). For
    ''' example, left 10, top 20, width 100 and height 50 give a top edge from (10,20) to (110,20)
    ''' and a right edge from (110,20) to (110,70). All four edges share the same color and line
    ''' width.
    ''' </summary>
    Public Sub New(ByVal left As Integer, ByVal top As Integer, ByVal width As Integer, ByVal height As Integer, ByVal color As Color, ByVal lineWidth As Integer)

        m_borderTop.X1 = left
        m_borderTop.X2 = left + width
        m_borderTop.Y1 = top
        m_borderTop.Y2 = top
        m_borderTop.Color = color
        m_borderTop.Width = lineWidth

        m_borderLeft.X1 = left
        m_borderLeft.X2 = left
        m_borderLeft.Y1 = top
        m_borderLeft.Y2 = top + height
        m_borderLeft.Color = color
        m_borderLeft.Width = lineWidth

        m_borderRight.X1 = left + width
        m_borderRight.X2 = left + width
        m_borderRight.Y1 = top
        m_borderRight.Y2 = top + height
        m_borderRight.Color = color
        m_borderRight.Width = lineWidth

        m_borderBottom.X1 = left
        m_borderBottom.X2 = left + width
        m_borderBottom.Y1 = top + height
        m_borderBottom.Y2 = top + height
        m_borderBottom.Color = color
        m_borderBottom.Width = lineWidth

    End Sub

    ''' <summary>
    ''' Zoom and offsets are passed unchanged to every edge, so the four lines scale and scroll as
    ''' one rectangle. Each MyLine checks its own Visible flag.
    ''' </summary>
    Public Sub Draw(ByVal objGraphics As Graphics, ByVal zoom As Single, ByVal leftOffset As Integer, ByVal topOffset As Integer)
        m_borderTop.Draw(objGraphics, zoom, leftOffset, topOffset)
        m_borderLeft.Draw(objGraphics, zoom, leftOffset, topOffset)
        m_borderRight.Draw(objGraphics, zoom, leftOffset, topOffset)
        m_borderBottom.Draw(objGraphics, zoom, leftOffset, topOffset)
    End Sub

    ''' <summary>
    ''' No zoom or offsets apply here, because each MyLine converts its own stored coordinates for
    ''' the PDF.
    ''' </summary>
    Public Sub DrawPdf(ByVal pdf As C1.C1Pdf.C1PdfDocument, ByVal drawKey As Boolean, ByVal objStringFormat As StringFormat)
        m_borderTop.DrawPdf(pdf, drawKey, objStringFormat)
        m_borderLeft.DrawPdf(pdf, drawKey, objStringFormat)
        m_borderRight.DrawPdf(pdf, drawKey, objStringFormat)
        m_borderBottom.DrawPdf(pdf, drawKey, objStringFormat)
    End Sub

    ' IDisposable
    Private disposedValue As Boolean = False        ' To detect redundant calls

    ''' <summary>
    ''' The flag is set even when disposing is False, so any later call does nothing.
    ''' </summary>
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
                If Me.m_borderBottom IsNot Nothing Then
                    Me.m_borderBottom.Dispose()
                End If
                If Me.m_borderLeft IsNot Nothing Then
                    Me.m_borderLeft.Dispose()
                End If
                If Me.m_borderRight IsNot Nothing Then
                    Me.m_borderRight.Dispose()
                End If
                If Me.m_borderTop IsNot Nothing Then
                    Me.m_borderTop.Dispose()
                End If
            End If
        End If
        Me.disposedValue = True
    End Sub

#Region " IDisposable Support "
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
End Namespace
