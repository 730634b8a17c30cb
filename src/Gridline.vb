' Holds one straight segment from (X1, Y1) to (X2, Y2) and draws it with a 1-pixel dark gray pen.
' MyCell keeps four of these as its borders and sets their ends after construction. Index and Key
' are only stored; no shown code reads them.
Namespace ZallaLor.ValraVo
Public Class Gridline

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

    Private _intX1 As Integer
    Public Property X1() As Integer
        Get
            Return _intX1
        End Get
        Set(ByVal value As Integer)
            _intX1 = value
        End Set
    End Property

    Private _intX2 As Integer
    Public Property X2() As Integer
        Get
            Return _intX2
        End Get
        Set(ByVal value As Integer)
            _intX2 = value
        End Set
    End Property

    Private _intY1 As Integer
    Public Property Y1() As Integer
        Get
            Return _intY1
        End Get
        Set(ByVal value As Integer)
            _intY1 = value
        End Set
    End Property

    Private _intY2 As Integer
    Public Property Y2() As Integer
        Get
            Return _intY2
        End Get
        Set(ByVal value As Integer)
            _intY2 = value
        End Set
    End Property

    ''' <summary>
    ''' All coordinates stay 0 until set, so drawing now would give a zero-length segment at the
    ''' origin.
    ''' </summary>
    Sub New()
    End Sub

    Sub New(ByVal myX1 As Integer, ByVal myX2 As Integer, ByVal myY1 As Integer, ByVal myY2 As Integer)
        Me.X1 = myX1
        Me.X2 = myX2
        Me.Y1 = myY1
        Me.Y2 = myY2
    End Sub

    Public Sub Draw(ByVal objGraphics As Graphics)
        ' A new pen is made and released on each call, so nothing is held between draws.
        Using objPen As New Pen(Color.DarkGray, 1)

            objGraphics.DrawLine(objPen, Me.X1, Me.Y1, Me.X2, Me.Y2)
        End Using
    End Sub
End Class
End Namespace
