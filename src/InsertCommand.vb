' Command record pairing an index list with an item collection; each instance starts both empty,
' and callers fill them through the fixed read-only references.
Namespace ZallaLor.ValraVo
<Serializable()> _
Public Class InsertCommand
    Inherits MyCommand

    Private _itemIndexes As New ArrayList
    Public ReadOnly Property ItemIndexes() As ArrayList
        Get
            Return _itemIndexes
        End Get
    End Property


    Private _items As New TestItemCollection
    Public ReadOnly Property Items() As TestItemCollection
        Get
            Return _items
        End Get
    End Property


End Class
End Namespace
