Namespace ZallaLor.ValraVo
''' <summary>
''' Undo record for a delete. DeletedItems holds the removed items so that the undo step can put
''' them back.
''' </summary>
<Serializable()> _
Public Class DeleteCommand
    Inherits MyCommand

    Private _itemIndexes As New ArrayList 'for problem off multi test item model objects in testItem os single model
    Public ReadOnly Property ItemIndexes() As ArrayList
        Get
            Return _itemIndexes
        End Get
    End Property

    Private _deletedItems As New TestItemCollection
    Public ReadOnly Property DeletedItems() As TestItemCollection
        Get
            Return _deletedItems
        End Get
    End Property

End Class
End Namespace
