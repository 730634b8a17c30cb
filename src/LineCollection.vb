' A Collection(Of MyLine) that disposes each line and then clears itself when disposed. No other
' members are added to the base collection.
Option Explicit On
Option Strict On

Imports System.Collections.ObjectModel

Namespace ZallaLor.ValraVo
<Serializable()> _
Public Class LineCollection
    Inherits Collection(Of MyLine)
    Implements IDisposable

    Private disposedValue As Boolean

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Each element is disposed before Clear, so the lines are released while they are still
    ''' reachable.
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
