Option Explicit On
Imports System.Resources
Imports System.Collections.ObjectModel

Namespace ZallaLor.ValraVo
Public Class MultipleChoiceImageCollection
    Inherits Collection(Of MyImage)
    Implements IDisposable

#Region "Constructor"
    Public Sub New()
        Dim newImage As MyImage = Nothing
        ' This adds fifteen distinct MyImage objects at indices 0 to 14, so Count is 15 before any
        ' caller adds.
        For i As Integer = 0 To 14
            newImage = New MyImage
            Me.Add(newImage)
        Next
    End Sub
#End Region

#Region "IDisposable Support"
    Private disposedValue As Boolean ' To detect redundant calls

    ' IDisposable
    Protected Overridable Shadows Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
                For Each item As MyImage In Me.Items
                    ' Entries set to Nothing are skipped.
                    If Not item Is Nothing Then item.Dispose()
                Next

                ' Emptying after disposing leaves no disposed objects reachable, and Count becomes
                ' 0.
                Me.Clear()

            End If
        End If
        Me.disposedValue = True
    End Sub

#Region " IDisposable Support "
    ' Do not change or add Overridable to these methods.
    ' Put cleanup code in Dispose(ByVal disposing As Boolean) above.
    Public Shadows Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region
#End Region

End Class
End Namespace
