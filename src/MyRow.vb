' Lays out a horizontal strip of cells: the sized constructor records the row's bounds and adds
' twenty 30 by 30 cells side by side, starting at its Left and sharing its Top. Draw asks each
' cell to draw itself in collection order. FSymbols stacks these rows to form its grid and reaches
' single cells through Cells.
Namespace ZallaLor.ValraVo
Public Class MyRow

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

    ''' <summary>
    ''' The property is read-only, but the collection it returns is live: callers change the cells'
    ''' Text and Background through it.
    ''' </summary>
    Private _objCells As New MyCollections.TCollection(Of MyCell)
    Public ReadOnly Property Cells() As MyCollections.TCollection(Of MyCell)
        Get
            Return _objCells
        End Get
    End Property

    ''' <summary>
    ''' Makes a row with no cells and zero bounds, so Draw paints nothing.
    ''' </summary>
    Sub New()
    End Sub

    Sub New(ByVal width As Integer, ByVal height As Integer, ByVal left As Integer, ByVal top As Integer)
        Me.Width = width
        Me.Height = height
        Me.Left = left
        Me.Top = top

        Dim intLeft As Integer = left
        Dim objCell As MyCell

        ' Cell size and count are fixed; the width and height arguments are only stored. Example:
        ' left 0, top 60 gives cells at Left 0, 30, ..., 570, all at Top 60, the last one ending
        ' at x 600.
        For x As Integer = 0 To 19 Step 1
            objCell = New MyCell(30, 30, intLeft, top)
            Me.Cells.Add(objCell)

            intLeft += 30
        Next x
    End Sub

    Public Sub Draw(ByVal objGraphics As Graphics)
        Dim objCell As MyCell

        For Each objCell In Me.Cells
            objCell.Draw(objGraphics)
        Next
    End Sub

End Class
End Namespace
