Namespace ZallaLor.ValraVo
''' <summary>
''' Owns its items: Dispose disposes each one and then empties the collection.
''' </summary>
<Serializable()> _
Public Class TestItemCollection
    Inherits ObjectModel.Collection(Of TestItem)
    Implements IDisposable
    Implements ICloneable
    Public Sub New()
        MyBase.new()

    End Sub

    Private _currentItemIndex As Integer
    Public Property CurrentItemIndex() As Integer
        Get
            Return _currentItemIndex
        End Get
        Set(ByVal value As Integer)
            _currentItemIndex = value
        End Set
    End Property

    ''' <summary>
    ''' An index outside 0 to Count - 1 is ignored without error. After a removal, every remaining
    ''' item is renumbered.
    ''' </summary>
    Public Sub Remove(ByVal index As Integer)
        'takes Essay level collection

        If index > Me.Count - 1 Or index < 0 Then
            Exit Sub
        End If
        MyBase.RemoveAt(index)
        Me.ResetIndexing()
    End Sub
    Private Sub ResetIndexing()
        'reassign index number as if newly created
        'called after each add and delete passing collection to run reset on incomplete list
        'as these are used to manage this collection's firthered relationships
        'in undoRedoList, treeviews and propertyList
        If Me.Count <= 0 Then
            Exit Sub
        End If

        Dim index As Integer
        'looks for each type level and resets its index numbers - not part of but calls higher method
        For Each item As TestItem In Me

            ' Only items whose exact type is ItemMultipleChoice get Index set, and subclasses are
            ' not matched. The counter still moves for every item, so Index is the place in the
            ' whole list; e.g. a multiple-choice item third in the list gets 2.
            Select Case item.GetType
                Case GetType(ItemMultipleChoice)
                    item.Index = index
            End Select
            index = index + 1 'at this level 1 2 3 etc
        Next

    End Sub

    ''' <summary>
    ''' CurrentItemIndex is copied and each item is cloned through its own Clone. An item whose
    ''' Clone returns Nothing becomes a Nothing entry.
    ''' </summary>
    Public Function Clone() As Object Implements System.ICloneable.Clone

        Dim newTestItemCollection As New TestItemCollection
        newTestItemCollection.CurrentItemIndex = Me.CurrentItemIndex

        For Each item As TestItem In Me
            newTestItemCollection.Add(DirectCast(item.Clone, TestItem))

        Next

        Return newTestItemCollection

    End Function

#Region " IDisposable Support "
    ' Do not change or add Overridable to these methods.
    ' Put cleanup code in Dispose(ByVal disposing As Boolean).
    Private disposedValue As Boolean = False        ' To detect redundant calls

    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then

                ''dispose of all the items in the collection
                ''then clear the collection
                ''firstly because not automatic
                ''then since collection is destroyed the disposal of items 
                ''is unreachable by any other means
                For Each obj As TestItem In Me
                    If obj IsNot Nothing Then
                        obj.Dispose()
                    End If
                Next
                ' Clear runs after the loop, since removing items during For Each would stop the
                ' enumeration.
                Me.Clear()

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

End Class
End Namespace
