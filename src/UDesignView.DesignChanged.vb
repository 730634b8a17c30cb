' Exposes a loading flag and a method that raises the OnDesignChanged event for this user control.
Imports ZallaLor.ValraVo.EventArguments

Namespace ZallaLor.ValraVo
Partial Public Class UDesignView
    Inherits System.Windows.Forms.UserControl

    Public Property IsLoading() As Boolean
        Get
            Return _isLoading
        End Get
        Set(ByVal value As Boolean)
            _isLoading = value
        End Set
    End Property
    Public Sub DoDesignChanged()
        ' The sender is this control; if no handlers are attached, RaiseEvent does nothing.
        RaiseEvent OnDesignChanged(Me, New EventArguments.MyEventArgs())
    End Sub
End Class
End Namespace
