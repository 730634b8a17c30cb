' Sets up a form whose font follows FormWorkspace, whose text colour comes from FontUtilities, and
' whose two combo boxes start on their first entry.
Imports System.Windows.Forms

Namespace ZallaLor.ValraVo
Public Class FormSort

    Public Sub New()

        InitializeComponent()
        Me.Font = My.Forms.FormWorkspace.Font
        ' This runs after InitializeComponent, because the controls must exist before their
        ' colours can be set.
        SetStyleColors()

        'setup
        ComboBoxSort.SelectedIndex = 0
        ComboBoxOrder.SelectedIndex = 0

    End Sub

    Private Sub FormSort_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub

    Private Sub SetStyleColors()

        Dim TextColor As Color = FontUtilities.GetTextStyleColor()

        Me.ForeColor = TextColor
        GroupBox1.ForeColor = TextColor

    End Sub

End Class
End Namespace
