Namespace ZallaLor.ValraVo
    ''' <summary>
    ''' The laid-out pages of an answer sheet, indexed from zero. Each page keeps the one-based
    ''' number it was built with in its Index.
    ''' </summary>
    Public Class AnswerSheetPageCollection
        Inherits ObjectModel.Collection(Of AnswerSheetPage)
        Implements IDisposable

#Region "IDisposable Support"
        ' To detect redundant calls
        Private disposedValue As Boolean

        ' IDisposable
        Protected Overridable Sub Dispose(disposing As Boolean)
            If Not Me.disposedValue Then
                If disposing Then
                    ' Disposes every page first, then empties the list.
                    For Each item As AnswerSheetPage In Me
                        If item IsNot Nothing Then item.Dispose()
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
