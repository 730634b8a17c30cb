Namespace ZallaLor.ValraVo
''' <summary>
''' Undo record for a cut. The removed items and their positions are kept in the two lists below.
''' </summary>
<Serializable()> _
Public Class CutCommand
    Inherits MyCommand

    Private _itemIndexes As New ArrayList 'for problem off multi test item model objects in testItem os single model
    Public ReadOnly Property ItemIndexes() As ArrayList
        Get
            Return _itemIndexes
        End Get
    End Property

    Private _cutItems As New TestItemCollection
    Public ReadOnly Property CutItems() As TestItemCollection
        Get
            Return _cutItems
        End Get
    End Property


End Class
End Namespace
