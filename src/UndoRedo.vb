' Keeps undo and redo histories of MyCommand objects in two collections used as stacks, with the
' newest entry last. AddToStack stores a DeepClone on the undo side and empties redo. Each pull
' moves the newest entry to the other stack and returns a DeepClone of it.
Namespace ZallaLor.ValraVo
Public Class UndoRedo
    Implements IDisposable

    Private _undoStack As New CommandCollection
    Private _redoStack As New CommandCollection

    Public ReadOnly Property UndoStack() As CommandCollection
        Get
            Return _undoStack
        End Get
    End Property

    Public ReadOnly Property RedoStack() As CommandCollection
        Get
            Return _redoStack
        End Get
    End Property

    Public Sub AddToStack(ByVal command As MyCommand)
        ' Recording a new action invalidates anything undone earlier, so the redo list is emptied
        ' before the command is stored.
        Me.RedoStack.Clear()

        Dim c As MyCommand = Utilities.DeepClone(command)
        Me.UndoStack.Add(c)

        Me.RemoveStackBottom()

    End Sub

    Public Function UndoPull() As MyCommand

        ' Callers must check that UndoStack has entries first, since the newest entry is read at
        ' index Count - 1.
        Dim lcom As MyCommand = UndoStack(UndoStack.Count - 1)
        RedoStack.Add(lcom)

        Dim command As MyCommand = Utilities.DeepClone(lcom)
        UndoStack.Remove(lcom)

        Return command

    End Function

    Public Function RedoPull() As MyCommand

        Dim lcom As MyCommand = RedoStack(RedoStack.Count - 1)
        UndoStack.Add(lcom)

        Dim command As MyCommand = Utilities.DeepClone(lcom)
        RedoStack.Remove(lcom)

        Return command

    End Function

    Private Sub RemoveStackBottom()

        ' Caps the undo history at ten: adding an eleventh command drops index 0, the oldest.
        If UndoStack.Count > 10 Then UndoStack.RemoveAt(0)

    End Sub

#Region "IDisposable Support"
    Private disposedValue As Boolean ' To detect redundant calls

    ' IDisposable
    Protected Overridable Overloads Sub Dispose(ByVal disposing As Boolean)
        ' Clearing and disposing run only once, and only when called through Dispose(); the flag
        ' is set either way.
        If Not Me.disposedValue Then
            If disposing Then
                _undoStack.Clear()
                _redoStack.Clear()

                If _undoStack IsNot Nothing Then _undoStack.Dispose()
                If _redoStack IsNot Nothing Then _redoStack.Dispose()
            End If

        End If
        Me.disposedValue = True
    End Sub

#Region " IDisposable Support "
    ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
    Public Overloads Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

#End Region

End Class
End Namespace
