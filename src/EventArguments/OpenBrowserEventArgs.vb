' Event data carrying the Uri to open; the constructor stores it directly in the backing field,
' and it stays writable.
Namespace ZallaLor.ValraVo.EventArguments

Public Class OpenBrowserEventArgs
    Inherits EventArgs
    Private _url As Uri
    Public Property Url() As Uri
        Get
            Return _url
        End Get
        Set(ByVal Value As Uri)
            _url = Value
        End Set
    End Property

    Public Sub New(ByVal url As Uri)
        Me._url = url
    End Sub
End Class
End Namespace
