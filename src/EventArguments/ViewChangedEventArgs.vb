' Event data holding the integer index of a view; the value is stored unchecked, so negative or
' out-of-range indexes pass through.
Namespace ZallaLor.ValraVo.EventArguments

Public Class ViewChangedEventArgs
    Inherits EventArgs
    Private _viewIndex As Integer
    Public Property ViewIndex() As Integer
        Get
            Return _viewIndex
        End Get
        Set(ByVal Value As Integer)
            _viewIndex = Value
        End Set
    End Property

    Public Sub New(ByVal viewIndex As Integer)
        Me.ViewIndex = viewIndex
    End Sub
End Class
End Namespace
