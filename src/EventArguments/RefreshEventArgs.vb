' Event data holding an integer Level chosen by the raiser; no range is checked, so any Integer
' passes through.
Namespace ZallaLor.ValraVo.EventArguments

Public Class RefreshEventArgs
    Inherits EventArgs
    Private _level As Integer
    Public Property Level() As Integer
        Get
            Return _level
        End Get
        Set(ByVal Value As Integer)
            _level = Value
        End Set
    End Property

    Public Sub New(ByVal level As Integer)
        Me.Level = level
    End Sub
End Class
End Namespace
