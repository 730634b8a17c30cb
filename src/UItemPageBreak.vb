Namespace ZallaLor.ValraVo
''' <summary>
''' Editor shown for a page break, which has nothing to edit.
''' </summary>
Public Class UItemPageBreak

    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        Me.ItemName = "Page Break"

    End Sub

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Panel1.Font = FontUtilities.GetSafeFont("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular)
    End Sub

End Class
End Namespace
