Namespace ZallaLor.ValraVo
    Public Class TestDocCollection
        Inherits System.Collections.ObjectModel.Collection(Of UTestDoc)
        Implements IDisposable

#Region " IDisposable Support "
        ' To detect redundant calls
        Private disposedValue As Boolean 'False by default

        ''' <summary>
        ''' Shadows the base Add, so Index is set only when added through this type; removals and
        ''' Insert never renumber it.
        ''' </summary>
        Public Sub Add(ByVal item As UTestDoc)
            If item Is Nothing Then
                Throw New ArgumentNullException("item")
            End If
            MyBase.Add(item)
            ' Index is the zero-based position just taken, e.g. the third document gets 2.
            item.Index = Me.Count - 1
        End Sub
        ''' <summary>
        ''' Linear search by ID, not position; returns the first match on duplicate IDs, or Nothing
        ''' when none matches.
        ''' </summary>
        Default Public Overloads ReadOnly Property Item(ByVal id As Long) As UTestDoc
            Get

                Dim doc As UTestDoc
                For Each doc In Me
                    If doc.ID = id Then
                        Return doc
                    End If
                Next
                Return Nothing

            End Get
        End Property

        ' This code added by Visual Basic to correctly implement the disposable pattern.
        Protected Overridable Overloads Sub Dispose(ByVal disposing As Boolean)
            ' A second call does nothing, so documents are never disposed twice.
            If Not Me.disposedValue Then
                If disposing Then
                    Dim doc As UTestDoc
                    For Each doc In Me
                        If Not doc Is Nothing Then doc.Dispose()
                    Next
                    ' Cleared only after every document is disposed, so none stays reachable once
                    ' disposed.
                    Me.Clear()
                End If

            End If
            ' Set even when disposing is False.
            Me.disposedValue = True
        End Sub

        ' Do not change or add Overridable to these methods.
        ' Put cleanup code in Dispose(ByVal disposing As Boolean) above.
        Public Overloads Sub Dispose() Implements IDisposable.Dispose
            ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.

            Dispose(True)
            GC.SuppressFinalize(Me)

        End Sub
#End Region


    End Class
End Namespace
