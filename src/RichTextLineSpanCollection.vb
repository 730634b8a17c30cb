Option Strict On
Imports System.Collections.ObjectModel

Namespace ZallaLor.ValraVo

    ''' <summary>
    ''' Owns its spans. Dispose releases each span, skipping Nothing entries, and then empties the
    ''' list.
    ''' </summary>
    <Serializable()> _
    Public Class RichTextLineSpanCollection
        Inherits Collection(Of RichTextLineSpan)
        Implements IDisposable


#Region " IDisposable Support "
        ' IDisposable 
        Protected Overridable Sub Dispose(ByVal disposing As Boolean)
            If Not Me.disposedValue Then
                If disposing Then
                    For Each s As RichTextLineSpan In Me
                        If s IsNot Nothing Then
                            s.Dispose()
                        End If
                    Next
                    Me.Clear()
                End If
            End If
            Me.disposedValue = True
        End Sub
        Private disposedValue As Boolean 
        ' To detect redundant calls 

        ' Code added by Visual Basic to correctly implement the disposable 
        ' pattern. 
        Public Sub Dispose() Implements IDisposable.Dispose
            ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above. 
            Dispose(True)
            GC.SuppressFinalize(Me)
        End Sub
#End Region

    End Class

End Namespace
