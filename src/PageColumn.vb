Imports System.Drawing.Printing
Imports C1.C1Pdf

Namespace ZallaLor.ValraVo

   ''' <summary>
   ''' A column on a printed page.
   ''' </summary>
   Public Class PageColumn
      Implements IDisposable

#Region "Variables"

      ''' <summary>
      ''' Layout cursor and content for one column. Its position is set once, then CurrentXPosition
      ''' and CurrentYPosition advance as elements are placed.
      ''' </summary>
      Private _index As Integer
      Private _pageIndex As Integer
      Private _numberOfColumns As Integer
      Private _particles As New ParticleCollection
      Private _verticalLine As New MyLine
      Private _top As Integer
      Private _height As Integer
      Private _width As Integer
      Private _innerWidth As Integer
      Private _innerHeight As Integer
      Private _left As Integer
      Private _paddedLeft As Integer
      Private _paddedRight As Integer
      Private _paddedTop As Integer
      Private _currentXPosition As Integer
      Private _currentYPosition As Integer
      Private _indent As Integer
      Private _spaceRemaining As Integer
      Private _elementSpacing As Integer
      Private _marksPadding As Integer

#End Region

#Region "Constructors"

      ''' <summary>
      ''' Leaves every value at 0. SpaceRemaining stays 0 until CurrentYPosition is assigned.
      ''' </summary>
      Public Sub New()
         'do nothing
      End Sub

      Public Sub New(ByVal left As Integer, ByVal top As Integer, ByVal width As Integer, ByVal height As Integer, ByVal leftPadding As Integer, ByVal rightPadding As Integer, ByVal topPadding As Integer, ByVal bottomPadding As Integer, ByVal lineVisible As Boolean, ByVal lineColor As Color, ByVal elementSpacing As Integer, ByVal numberOfColumns As Integer)
         ' Example: left 100, width 300, padding 20 each side gives PaddedLeft 120, PaddedRight
         ' 380 and InnerWidth 260.
         Me.Left = left
         Me.PaddedLeft = left + leftPadding
         Me.PaddedRight = left + width - rightPadding
         ' PaddedTop and InnerHeight must be assigned before CurrentYPosition, because its setter
         ' computes SpaceRemaining from them. Example: top 50, height 700, top padding 30, bottom
         ' padding 20 gives InnerHeight 650, Y 80 and SpaceRemaining 650.
         Me.Top = top
         Me.PaddedTop = top + topPadding
         Me.Width = width
         Me.InnerWidth = width - leftPadding - rightPadding
         Me.Height = height
         Me.InnerHeight = height - topPadding - bottomPadding
         Me.CurrentYPosition = top + topPadding
         Me.CurrentXPosition = left + leftPadding
         Me.ElementSpacing = elementSpacing
         Me.NumberOfColumns = numberOfColumns
         ' Only CreateLine sets the vertical line Visible in this class. Without it, Draw and
         ' DrawPdf skip the line.
         If lineVisible Then
            Me.CreateLine(lineColor)
         End If
      End Sub

#End Region

#Region "Create Line"

      ''' <summary>
      ''' The line runs down the column's right edge, Left + Width, for the full Height including
      ''' padding.
      ''' </summary>
      Private Sub CreateLine(ByVal lineColor As System.Drawing.Color)
         Me.VerticalLine.X1 = Me.Left + Me.Width
         Me.VerticalLine.X2 = Me.Left + Me.Width
         Me.VerticalLine.Y1 = Me.Top
         Me.VerticalLine.Y2 = Me.Top + Me.Height
         Me.VerticalLine.Color = lineColor
         Me.VerticalLine.Visible = True
      End Sub

#End Region

#Region "Draw Methods"

      ''' <summary>
      ''' Particles are drawn first, so the vertical line lands on top of any content that reaches
      ''' the edge.
      ''' </summary>
      Public Sub Draw(ByVal objGraphics As Graphics, ByVal zoom As Single, ByVal leftOffset As Integer, ByVal topOffset As Integer, ByVal objStringFormat As StringFormat, ByVal key As Boolean, ByVal drawToPrinter As Boolean)
         Me.Particles.Draw(objGraphics, zoom, leftOffset, topOffset, objStringFormat, key, drawToPrinter)
         If Me.VerticalLine.Visible = True Then
            Me.VerticalLine.Draw(objGraphics, zoom, leftOffset, topOffset, objStringFormat, key, drawToPrinter)
         End If
      End Sub

      ''' <summary>
      ''' Draw to PDF
      ''' </summary>
      ''' <param name="pdf"></param>
      ''' <param name="drawKey"></param>
      ''' <remarks>changed to public for C1Pdf version 2002 SP2 Build 2002.7.753</remarks>
      Public Sub DrawPdf(ByVal pdf As C1PdfDocument, ByVal drawKey As Boolean, ByVal myStringFormat As StringFormat)
         Me.Particles.DrawPdf(pdf, drawKey, myStringFormat)
         If Me.VerticalLine.Visible Then
            Me.VerticalLine.DrawPdf(pdf, drawKey, myStringFormat)
         End If
      End Sub

#End Region

#Region "Properties"
      Public Property Index() As Integer
         Get
            Return (_index)
         End Get
         Set(ByVal Value As Integer)
            _index = Value
         End Set
      End Property

      Public Property PageIndex() As Integer
         Get
            Return (_pageIndex)
         End Get
         Set(ByVal Value As Integer)
            _pageIndex = Value
         End Set
      End Property

      Public Property NumberOfColumns() As Integer
         Get
            Return (_numberOfColumns)
         End Get
         Set(ByVal Value As Integer)
            _numberOfColumns = Value
         End Set
      End Property

      Public ReadOnly Property Particles() As ParticleCollection
         Get
            Return (_particles)
         End Get
      End Property

      Public Property VerticalLine() As MyLine
         Get
            Return (_verticalLine)
         End Get
         Set(ByVal Value As MyLine)
            _verticalLine = Value
         End Set
      End Property

      ''' <summary>
      ''' 
      ''' </summary>
      ''' <value></value>
      ''' <returns></returns>
      ''' <remarks>The y coordinate of the top of the column on
      ''' a page</remarks>
      Public Property Top() As Integer
         Get
            Return (_top)
         End Get
         Set(ByVal Value As Integer)
            _top = Value
         End Set
      End Property

      ''' <summary>
      ''' 
      ''' </summary>
      ''' <value></value>
      ''' <returns></returns>
      ''' <remarks>The height of the column on a page</remarks>
      Public Property Height() As Integer
         Get
            Return (_height)
         End Get
         Set(ByVal Value As Integer)
            _height = Value
         End Set
      End Property

      ''' <summary>
      ''' 
      ''' </summary>
      ''' <value></value>
      ''' <returns></returns>
      ''' <remarks>The width of the column</remarks>
      Public Property Width() As Integer
         Get
            Return (_width)
         End Get
         Set(ByVal Value As Integer)
            _width = Value
         End Set
      End Property

      ''' <summary>
      ''' 
      ''' </summary>
      ''' <value></value>
      ''' <returns></returns>
      ''' <remarks>The width minus any left or right padding</remarks>
      Public Property InnerWidth() As Integer
         Get
            Return (_innerWidth)
         End Get
         Set(ByVal Value As Integer)
            _innerWidth = Value
         End Set
      End Property

      ''' <summary>
      ''' 
      ''' </summary>
      ''' <value></value>
      ''' <returns></returns>
      ''' <remarks>The height minus any top or bottom padding</remarks>
      Public Property InnerHeight() As Integer
         Get
            Return (_innerHeight)
         End Get
         Set(ByVal Value As Integer)
            _innerHeight = Value
         End Set
      End Property

      ''' <summary>
      ''' 
      ''' </summary>
      ''' <value></value>
      ''' <returns></returns>
      ''' <remarks>The x coordinate for the left side of the column on a page</remarks>
      Public Property Left() As Integer
         Get
            Return (_left)
         End Get
         Set(ByVal Value As Integer)
            _left = Value
         End Set
      End Property

      Public Property PaddedLeft() As Integer
         Get
            Return (_paddedLeft)
         End Get
         Set(ByVal Value As Integer)
            _paddedLeft = Value
         End Set
      End Property

      Public Property PaddedRight() As Integer
         Get
            Return (_paddedRight)
         End Get
         Set(ByVal Value As Integer)
            _paddedRight = Value
         End Set
      End Property

      ''' <summary>
      ''' 
      ''' </summary>
      ''' <value></value>
      ''' <returns></returns>
      ''' <remarks>This is used when an element is positioned and laid out on a page.</remarks>
      Public Property PaddedTop() As Integer
         Get
            Return (_paddedTop)
         End Get
         Set(ByVal Value As Integer)
            _paddedTop = Value
         End Set
      End Property

      Public Property CurrentXPosition() As Integer
         Get
            Return _currentXPosition
         End Get
         Set(ByVal Value As Integer)
            _currentXPosition = Value
         End Set
      End Property

      ''' <summary>
      ''' 
      ''' </summary>
      ''' <value></value>
      ''' <returns></returns>
      ''' <remarks>The current y position is incremented as a page element is 
      ''' positioned and laid out on a page.  The initial value is PaddedTop.</remarks>
      Public Property CurrentYPosition() As Integer
         Get
            Return _currentYPosition
         End Get
         Set(ByVal Value As Integer)
            _currentYPosition = Value
            ' SpaceRemaining is rewritten on every Y change. A value set directly through
            ' SpaceRemaining lasts only until the next Y change.
            _spaceRemaining = _innerHeight - (_currentYPosition - _paddedTop)
         End Set
      End Property

      ''' <summary>
      ''' Often Indent is set to 0.  However, sometimes a paragraph is indented before the first line
      ''' is printed.  When a paragraph is begun on a column of a page, the indent is added to the CurrentXPosition and 
      ''' the Indent is saved for any Wordwraps.
      ''' </summary>
      ''' <value></value>
      ''' <returns></returns>
      ''' <remarks></remarks>
      Public Property Indent() As Integer
         Get
            Return (_indent)
         End Get
         Set(ByVal Value As Integer)
            _indent = Value
         End Set
      End Property

      Public Property SpaceRemaining() As Integer
         Get
            Return (_spaceRemaining)
         End Get
         Set(ByVal Value As Integer)
            _spaceRemaining = Value
         End Set
      End Property

      Public Property ElementSpacing() As Integer
         Get
            Return (_elementSpacing)
         End Get
         Set(ByVal Value As Integer)
            _elementSpacing = Value
         End Set
      End Property

      Public Property MarksPadding() As Integer
         Get
            Return (_marksPadding)
         End Get
         Set(ByVal Value As Integer)
            _marksPadding = Value
         End Set
      End Property
#End Region

#Region "Interfaces"
#Region "IDisposable Support"
      Private disposedValue As Boolean = False        ' To detect redundant calls

      ' IDisposable
      Protected Overridable Sub Dispose(ByVal disposing As Boolean)
         ' Disposes the vertical line and the particle collection, which in turn disposes every
         ' particle placed here.
         If Not Me.disposedValue Then
            If disposing Then
               If Not Me._verticalLine Is Nothing Then
                  Me._verticalLine.Dispose()
               End If
               If Not Me._particles Is Nothing Then
                  Me._particles.Dispose()
               End If
            End If
         End If
         Me.disposedValue = True
      End Sub

      ' This code added by Visual Basic to correctly implement the disposable pattern.
      Public Sub Dispose() Implements IDisposable.Dispose
         ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
         Dispose(True)
         GC.SuppressFinalize(Me)
      End Sub
#End Region
#End Region

   End Class
End Namespace
