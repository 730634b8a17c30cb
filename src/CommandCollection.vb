Namespace ZallaLor.ValraVo
''' <summary>
''' Owns its commands: disposing the collection disposes each command and then empties the
''' collection.
''' </summary>
<Serializable()> _
Public Class CommandCollection
    Inherits ObjectModel.Collection(Of MyCommand)
    Implements IDisposable

    Public Sub New()
        MyBase.new()
    End Sub

#Region " IDisposable Support "
    ' Do not change or add Overridable to these methods.
    ' Put cleanup code in Dispose(ByVal disposing As Boolean).
    Private disposedValue As Boolean = False        ' To detect redundant calls
    ' This code added by Visual Basic to correctly implement the disposable pattern.

    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
                ' Entries that are Nothing are skipped. Clear runs after the loop, because
                ' removing entries while For Each walks the collection would stop the enumeration.
                For Each c As MyCommand In Me
                    If c IsNot Nothing Then
                        c.Dispose()
                    End If
                Next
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
