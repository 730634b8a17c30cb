' Form whose load handler adds nothing to the default form loading.
Namespace ZallaLor.ValraVo
Public Class FormClipartWait

    Private Sub FormClipartWait_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
End Namespace
