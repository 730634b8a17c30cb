' Holds MyEllipse items in a Collection(Of MyEllipse). It reports the diameter of the first item
' and disposes every item when the collection is disposed.
Option Explicit On
Option Strict On

Imports System.Collections.ObjectModel

Namespace ZallaLor.ValraVo
Public Class EllipseCollection
    Inherits Collection(Of MyEllipse)
    Implements IDisposable

    Private disposedValue As Boolean

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Only item 0 is read, so this value stands for all items only if every ellipse has the same
    ''' size. An empty collection returns 0 instead of throwing.
    ''' </summary>
    Public Function AcquireFirstEllipseDiameter() As Integer
        If Me.Items.Count > 0 Then
            Return Me.Items(0).Diameter
        Else
            Return 0
        End If
    End Function

    ''' <summary>
    ''' Each ellipse is disposed and the list is then cleared, so the collection holds no disposed
    ''' items afterward.
    ''' </summary>
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
                For Each element As IDisposable In Me
                    If element IsNot Nothing Then
                        element.Dispose()
                    End If
                Next
                Me.Clear()
            End If
        End If
        Me.disposedValue = True
    End Sub

#Region " IDisposable Support "
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
End Namespace
