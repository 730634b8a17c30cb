' Form that copies FormWorkspace's font once, as it loads, so later changes to the workspace font
' don't carry over.
Namespace ZallaLor.ValraVo
Public Class FormDefaultImageSize

    Private Sub FormDefaultImageSize_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Font = FormWorkspace.Font
    End Sub
End Class
End Namespace
