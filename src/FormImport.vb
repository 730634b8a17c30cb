Namespace ZallaLor.ValraVo
Public Class FormImport

    Private Sub FormImport_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Panel1.Font = FontUtilities.GetSafeFont("Segoe UI", 9, FontStyle.Regular)

        ' Preselects the first entry, so the combo box opens with a selection already made.
        ComboBoxEx1.SelectedIndex = 0

        ' Moves keyboard focus to the form once the load setup is done.
        Me.Focus()

    End Sub
End Class
End Namespace
