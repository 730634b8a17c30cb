Imports System.Collections.ObjectModel

Namespace ZallaLor.ValraVo

    ''' <summary>
    ''' The full-size pictures of the order editor's rows: twenty MyImage slots, one per row, made
    ''' with the collection.
    ''' </summary>
    Public Class OrderImageCollection
        Inherits Collection(Of MyImage)
        Implements IDisposable

        Public Sub New()
            For i As Integer = 0 To 19
                Add(New MyImage)
            Next
        End Sub

#Region " IDisposable Support "
        Private disposedValue As Boolean ' To detect redundant calls

        Protected Overridable Sub Dispose(ByVal disposing As Boolean)
            If Not Me.disposedValue AndAlso disposing Then
                For Each item As MyImage In Me
                    If item IsNot Nothing Then item.Dispose()
                Next
                Clear()
            End If
            Me.disposedValue = True
        End Sub

        ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
        Public Sub Dispose() Implements IDisposable.Dispose
            Dispose(True)
            GC.SuppressFinalize(Me)
        End Sub
#End Region

    End Class

End Namespace
