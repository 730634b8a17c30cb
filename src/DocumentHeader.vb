Imports System.Drawing.Drawing2D
Imports C1.C1Pdf

Namespace ZallaLor.ValraVo

  ''' <summary>
  ''' Lays out three labels (left, centre and right) starting at the given top, with an optional
  ''' line below them. Height tells how much vertical space the header takes.
  ''' </summary>
  Public Class DocumentHeader

    Implements IDisposable

#Region " Declarations "

    Private m_labels As New LabelCollection
    Private m_myLine As New MyLine
    Private m_visible As Boolean

    Private _height As Integer
    Public Property Height() As Integer
      Get
        Return _height
      End Get
      Set(ByVal value As Integer)
        _height = value
      End Set
    End Property

    Private _startPage As Integer
    Public Property StartPage() As Integer
      Get
        Return _startPage
      End Get
      Set(ByVal value As Integer)
        _startPage = value
      End Set
    End Property

    Private _field1 As String = String.Empty
    Public Property Field1() As String
      Get
        Return _field1
      End Get
      Set(ByVal value As String)
        _field1 = value
      End Set
    End Property

    Private _field2 As String = String.Empty
    Public Property Field2() As String
      Get
        Return _field2
      End Get
      Set(ByVal value As String)
        _field2 = value
      End Set
    End Property

    Private _field3 As String = String.Empty
    Public Property Field3() As String
      Get
        Return _field3
      End Get
      Set(ByVal value As String)
        _field3 = value
      End Set
    End Property

#End Region

#Region " Methods "

    ''' <summary>
    ''' Leaves the header hidden with no labels, so drawing does nothing.
    ''' </summary>
    Public Sub New()

    End Sub

    'Calculates the dimensions of the header labels based on the passed dimensions
    Public Sub New(ByVal left As Integer, _
                   ByVal top As Integer, _
                   ByVal width As Integer, _
                   ByVal myProperties As DocumentHeaderProperties, _
                   ByVal pageNumber As Integer)

      If myProperties Is Nothing Then Throw New ArgumentNullException("myProperties")

      Dim lab As MyLabel
      Dim colEnum As Integer
      Dim lineHeight As Integer
      Dim hasText As Boolean

      'Set teh start page
      Me.StartPage = myProperties.StartPage

      ' The fields are copied before the visibility check, so they stay readable while the header
      ' is hidden.
      Field1 = myProperties.Fields.Field1
      Field2 = myProperties.Fields.Field2
      Field3 = myProperties.Fields.Field3

      'Check to see whether the header is visible
      If Not myProperties.Visible Then
        ' Returns before any layout, so Height stays 0.
        m_visible = False
        Exit Sub
      End If

      m_visible = True

      'Clear the labels collection
      m_labels.Clear()

      'Create the three labels to be displayed in the header

      For myValue As Integer = 0 To 2

        'Create teh label based on the settings
        lab = New MyLabel
        ' Each label gets its own Font instance rather than sharing FieldFont.
        lab.MyFont = New Font(myProperties.Fields.FieldFont.Name, myProperties.Fields.FieldFont.Size, myProperties.Fields.FieldFont.Style)
        lab.Color = myProperties.Fields.FieldColor

        Select Case myValue

          Case 0
            lab.Text = myProperties.Fields.Field1
          Case 1
            lab.Text = myProperties.Fields.Field2
          Case 2
            lab.Text = myProperties.Fields.Field3

        End Select

        m_labels.Add(lab)

      Next

      'Add in the page number and date values
      StringUtilities.InsertPageNumber(pageNumber, Me.m_labels)
      ' Tokens are replaced before measuring, so the widths match the final text.
      StringUtilities.InsertDate("D", "<D>", Me.m_labels)
      StringUtilities.InsertDate("d", "<d>", Me.m_labels)

      'Check to see if any of the labels have text so that space
      'for a label can be inserted
      For Each lab In m_labels
        If lab.Text.Trim <> String.Empty Then
          hasText = True
        End If
      Next

      'If any of the labels have text then figure out the height, otherwise height is zero
      If hasText Then
        ' The font is shared by all three labels, so one measurement is enough. If every label is
        ' blank, the header takes no text height.
        lineHeight = StringUtilities.GetSingleLineStringHeight("A", m_labels(0).MyFont)
      Else
        lineHeight = 0
      End If

      'Set the height and positon of the label based on the elements previously calculated
      colEnum = 0
      For Each lab In Me.m_labels
        lab.Width = StringUtilities.GetBufferedStringWidth(lab.Text, lab.MyFont)
        ' For example, with left=50, width=500 and a label 100 wide, the labels start at 50, 250
        ' and 450.
        Select Case colEnum

          Case 0
            lab.Left = left

          Case 1
            lab.Left = left + (width - lab.Width) \ 2

          Case 2
            lab.Left = left + width - lab.Width

        End Select
        lab.Height = lineHeight
        lab.Top = top

        colEnum += 1

      Next

      'Create the header's line
      m_myLine.Visible = myProperties.Line.Visible
      m_myLine.Width = myProperties.Line.LineWidth
      m_myLine.Color = myProperties.Line.LineColor
      m_myLine.X1 = left
      m_myLine.X2 = left + width
      ' The stroke is pushed down by half its width, so it begins LinePadding below the text. For
      ' example, top=40, lineHeight=20, width 2 and padding 4 give Y=65.
      m_myLine.Y1 = top + lineHeight + m_myLine.Width \ 2 + myProperties.Line.LinePadding
      m_myLine.Y2 = top + lineHeight + m_myLine.Width \ 2 + myProperties.Line.LinePadding

      'Figure out the height, note even if not visible, must have the height for the top padding
      Dim myHeight As Integer
      If m_myLine.Visible = True Then
        myHeight = CInt(m_myLine.Width)
      Else
        myHeight = 0
      End If
      ' LinePadding counts even when the line is hidden. For example, 20+2+5+4=31.
      Me.Height = lineHeight + myHeight + myProperties.Padding + myProperties.Line.LinePadding

    End Sub

    Public Sub Draw(ByVal myGraphics As Graphics, _
                    ByVal zoom As Single, _
                    ByVal leftOffset As Integer, _
                    ByVal topOffset As Integer, _
                    ByVal stringFormat As StringFormat)

      ' The null check runs before the visibility test, so a hidden header still throws.
      If myGraphics Is Nothing Then Throw New ArgumentNullException("myGraphics")

      'Draw the header only if it is visible
      If Me.m_visible = False Then Exit Sub

      'Draw all labels
      Dim lab As MyLabel
      For Each lab In Me.m_labels
        lab.Draw(myGraphics, zoom, leftOffset, topOffset, stringFormat)
      Next

      'Draw the line if it should be visibile
      If m_myLine.Visible = True Then
        m_myLine.Draw(myGraphics, zoom, leftOffset, topOffset)
      End If

    End Sub

    Public Sub DrawPdf(ByVal pdf As C1PdfDocument, _
                      ByVal drawKey As Boolean, _
                      ByVal myStringFormat As StringFormat)

      'Draw the header only if it is visible
      If Me.m_visible = False Then Exit Sub

      'Draw all labels
      Dim lab As MyLabel
      For Each lab In Me.m_labels
        lab.DrawPdf(pdf, drawKey, myStringFormat)
      Next

      'Draw the line if it should be visibile
      If m_myLine.Visible = True Then
        m_myLine.DrawPdf(pdf, drawKey, myStringFormat)
      End If

    End Sub

#End Region

#Region " IDisposable "

    Private disposedValue As Boolean = False        ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
      If Not Me.disposedValue Then
        If disposing Then
          ' Releases the labels and the line that this header created.
          If m_labels IsNot Nothing Then
            Me.m_labels.Dispose()
          End If
          If m_myLine IsNot Nothing Then
            Me.m_myLine.Dispose()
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

#End Region

  End Class

End Namespace
