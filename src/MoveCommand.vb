' Command record with a settable current index, plus an index list and an item collection that
' start empty per instance and are filled in place through read-only references.
Namespace ZallaLor.ValraVo
<Serializable()> _
Public Class MoveCommand
    Inherits MyCommand

    ''' <summary>
    ''' Defaults to 0 until it is set.
    ''' </summary>
    Private _currentItemIndex As Integer
    Public Property CurrentItemIndex() As Integer
        Get
            Return _currentItemIndex
        End Get
        Set(ByVal value As Integer)
            _currentItemIndex = value
        End Set
    End Property

    Private _itemIndexes As New ArrayList
    Public ReadOnly Property ItemIndexes() As ArrayList
        Get
            Return _itemIndexes
        End Get
    End Property


    Private _movedItems As New TestItemCollection
    Public ReadOnly Property MovedItems() As TestItemCollection
        Get
            Return _movedItems
        End Get
    End Property

End Class
End Namespace
