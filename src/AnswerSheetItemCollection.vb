Namespace ZallaLor.ValraVo
''' <summary>
''' Owns its items: disposing the collection disposes each non-null item and then empties the list.
''' </summary>
Public Class AnswerSheetItemCollection
    Inherits ObjectModel.Collection(Of AnswerSheetItem)
    Implements IDisposable

#Region " IDisposable Support "
    Private disposedValue As Boolean = False        ' To detect redundant calls

    ' IDisposable
    Protected Overridable Overloads Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
                For Each item As AnswerSheetItem In Me
                    If Not item Is Nothing Then item.Dispose()
                Next
                Me.Clear()
            End If
        End If
        ' Set even when disposing is False, so a later Dispose call does nothing.
        Me.disposedValue = True
    End Sub

#Region " IDisposable Support "
    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Overloads Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region
#End Region
End Class
End Namespace
