' Styles the notification form as it loads: panel text in 9.75 pt dark grey Segoe UI and the OK
' button in 8.25 pt Segoe UI, with both fonts obtained through FontUtilities.GetSafeFont.
Namespace ZallaLor.ValraVo
Public Class FormNotification

    Private Sub FormMessage_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Panel1.Font = FontUtilities.GetSafeFont("Segoe UI", 9.75F, FontStyle.Regular)
        Panel1.ForeColor = Color.FromArgb(80, 80, 80)
        ButtonOk.Font = FontUtilities.GetSafeFont("Segoe UI", 8.25F, FontStyle.Regular)
    End Sub
End Class
End Namespace
