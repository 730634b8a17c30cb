' A list of DocElement objects that also owns them. Disposing the list calls Dispose on each
' non-null element, then empties the list, so no released element remains reachable through it.
Namespace ZallaLor.ValraVo

    Public Class DocumentElementsCollection
        Inherits System.Collections.ObjectModel.Collection(Of DocElement)
        Implements IDisposable

#Region " Weirdness "

        Private disposedValue As Boolean = False        ' To detect redundant calls

        ' IDisposable
        Protected Overridable Sub Dispose(ByVal disposing As Boolean)
            If Not Me.disposedValue Then
                If disposing Then
                    For Each objDocElement As DocElement In Me
                        ' Null entries are allowed in a Collection(Of T) and are skipped here
                        ' rather than dereferenced.
                        If objDocElement IsNot Nothing Then
                            objDocElement.Dispose()
                        End If
                    Next
                    ' Clear runs only after the loop, because removing items inside For Each would
                    ' invalidate the enumerator.
                    Me.Clear()
                End If

            End If
            Me.disposedValue = True
        End Sub

        ' IDisposable
        Public Sub Dispose() Implements IDisposable.Dispose
            ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
            Dispose(True)
            GC.SuppressFinalize(Me)
        End Sub

#End Region

    End Class

End Namespace
