Namespace ZallaLor.ValraVo
''' <summary>
''' Owns its items. Dispose disposes every non-null item, then empties the collection.
''' </summary>
Public Class DocumentItemCollection
  Inherits ObjectModel.Collection(Of DocumentItem)
  Implements IDisposable

#Region "IDisposable Support"
  Private disposedValue As Boolean ' To detect redundant calls

  ' IDisposable
  Protected Overridable Sub Dispose(ByVal disposing As Boolean)
    If Not Me.disposedValue Then
      If disposing Then
        For Each item As DocumentItem In Me
          If item IsNot Nothing Then
            item.Dispose()
          End If
        Next
        Me.Clear()
      End If
    End If
    Me.disposedValue = True
  End Sub

#Region " IDisposable Support "
  ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
  Public Sub Dispose() Implements IDisposable.Dispose
    Dispose(True)
    GC.SuppressFinalize(Me)
  End Sub
#End Region
#End Region
End Class
End Namespace
