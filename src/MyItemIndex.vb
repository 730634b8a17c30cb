Namespace ZallaLor.ValraVo
''' <summary>
''' One letter from the fixed a to z list that names a right-column row.
''' </summary>
<Serializable()> _
Public Class MyItemIndex
    Implements ICloneable, IDisposable

    'use _value to hold values not Value in properties e.g. _value = value

    Private _value As String = String.Empty
    Public Property Value() As String
        Get
            Value = CType(Me._value, String)
        End Get
        Set(ByVal Value As String)
            Me._value = CType(Value, String)
        End Set
    End Property

#Region " IDisposable Support "
    'implement dispose to release resources
    'do not make changes to this Dispose Sub. Put any special disposal code in 
    'Protected Overrides Sub Dispose(ByVal disposing As Boolean) instead.
    Private disposedValue As Boolean     'To detect redundant calls

    ''' <summary>
    ''' Nothing is held to release, so this only records that disposal happened.
    ''' </summary>
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
                'add code here to release the object references
                'Example: components.Dispose()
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
        GC.SuppressFinalize(Me)
    End Sub
    'End of "do not make changes to this Dispose Sub. Put any special disposal code in "
#End Region

    ''' <summary>
    ''' A shallow copy is enough because the only field is a String, which cannot change in place.
    ''' </summary>
    Public Function Clone() As Object Implements ICloneable.Clone
        Dim newMyItemIndex As MyItemIndex = CType(Me.MemberwiseClone(), MyItemIndex)

        Return newMyItemIndex
    End Function
End Class
End Namespace
