Imports System.Collections.ObjectModel

Namespace ZallaLor.ValraVo
<Serializable()> _
Public Class MyItemIndexCollection
    Inherits Collection(Of MyItemIndex)
    Implements ICloneable, IDisposable

    ''' <summary>
    ''' Every new instance already holds the 26 letters, with "a" at position 0 and "z" at 25.
    ''' ItemMatching relies on position k naming right row k.
    ''' </summary>
    Public Sub New()
        'populate collection with 26 items ( 0-25 abcdefghijklmnopqrstuvwxyz)
        Dim itemLetters As String = "abcdefghijklmnopqrstuvwxyz"
        For i As Integer = 0 To 25
            Dim myItemIndex As New MyItemIndex
            myItemIndex.Value = itemLetters.Substring(i, 1)
            Me.Add(myItemIndex)
        Next
    End Sub

    'garbage collection will not ensure that all of our custom resources are properly disposed. We must ensure
    'that all of the objects our collections own are properly disposed. If this does not occur, then the only
    'other way that our objects would get disposed of would be when finilization is called. Although this eventually 
    'occurs it is not instantaneous and can put our requirement in a "Resource Crisis" that would prevent critical needs
    'from being filled until the resures are gathered by the finalization process. When a collection owns resources, 
    'property dispose will gather these resources immediately, which arguably is somewhat quicker and more efficient than the
    'finalization process.

    Public Function Clone() As Object Implements System.ICloneable.Clone
        ' The new collection starts with its own 26 letters from the constructor before the copies
        ' are added.
        Dim newMyItemIndexCollection As New MyItemIndexCollection
        For Each myItemIndex As MyItemIndex In Me.Items
            newMyItemIndexCollection.Items.Add(CType(myItemIndex.Clone, MyItemIndex))
        Next
        Return newMyItemIndexCollection
    End Function

#Region " IDisposable Support "
    'implement dispose to release resources
    'do not make changes to this Dispose Sub. Put any special disposal code in 
    'Protected Overrides Sub Dispose(ByVal disposing As Boolean) instead.
    Private disposedValue As Boolean     'To detect redundant calls
    ''' <summary>
    ''' Each entry is disposed and the collection is then emptied, so it has no entries afterwards.
    ''' Later calls do nothing.
    ''' </summary>
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Me.disposedValue = False Then
            If disposing = True Then
                'add code here to release the object references
                'Example: components.Dispose()

                For Each myItemIndex As MyItemIndex In Me
                    If Not myItemIndex Is Nothing Then
                        myItemIndex.Dispose()
                    End If
                Next
                Me.Clear()
            End If

            'add code here to release the unmanaged resources
            'Example: window.Close()
        End If
        Me.disposedValue = True
    End Sub

    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) Above.
        Dispose(True)
        System.GC.SuppressFinalize(Me)
    End Sub
    'End of "do not make changes to this Dispose Sub. Put any special disposal code in "
#End Region
End Class
End Namespace
