Namespace ZallaLor.ValraVo
    Public Class DocumentPageCollection
        Inherits ObjectModel.Collection(Of DocumentPage)
        Implements IDisposable


        ''' <summary>
        ''' Rejects Nothing and numbers each page by its zero-based position. The index is set after
        ''' adding, so Count already includes the item and the first page gets 0.
        ''' </summary>
        Public Overloads Sub Add(item As DocumentPage)

            If item Is Nothing Then
                Throw New ArgumentNullException("item")
            Else
                MyBase.Add(item)

                ' Give the page an index.
                item.Index = Count - 1

            End If
        End Sub


#Region "IDisposable Support"
        ' To detect redundant calls
        Private disposedValue As Boolean

        ' IDisposable
        Protected Overridable Sub Dispose(disposing As Boolean)
            If Not Me.disposedValue Then
                If disposing Then
                    ' Disposes every page first, then empties the list.
                    For Each item As DocumentPage In Me

                        If item IsNot Nothing Then
                            item.Dispose()
                        End If

                    Next

                    Me.Clear()
                End If
            End If
            Me.disposedValue = True
        End Sub

        ' This code added by Visual Basic to correctly implement the disposable pattern.
        Public Sub Dispose() Implements IDisposable.Dispose
            ' Do not change this code.  Put cleanup code in Dispose(disposing As Boolean) above.
            Dispose(True)
            GC.SuppressFinalize(Me)
        End Sub
#End Region
    End Class
End Namespace
