' A divider item that holds no item data: it names itself "Divider", ignores any item passed in
' and has no rich text boxes. Its only behaviour is on its panel, which takes focus when clicked
' or scrolled and jumps to either end of its scroll range on Page Up or Page Down.
Imports ZallaLor.AYTRichTextBoxPrintControl

Namespace ZallaLor.ValraVo
Public Class UItemDivider

    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.ItemName = "Divider"

    End Sub

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Panel1.Font = FontUtilities.GetSafeFont("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular)
    End Sub

    Public Overrides Sub SetValues(ByVal objDataItem As TestItem)


    End Sub


    Public Overrides Function GetTextBoxArray() As ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        ' Returns Nothing rather than an empty array.
        Return Nothing
    End Function

#Region "User actions"

    ''' <summary>
    ''' Focusing the panel on click or scroll lets its PreviewKeyDown handler receive the Page Up
    ''' and Page Down keys.
    ''' </summary>
    Private Sub Panel1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel1.Click
        Panel1.Focus()
    End Sub

    Private Sub Panel1_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles Panel1.Scroll
        Panel1.Focus()
    End Sub

    Private Sub Panel1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles Panel1.PreviewKeyDown
        If e.KeyCode = Keys.PageDown Then
            ' Page Down goes straight to the bottom of the scroll range instead of moving one
            ' page.
            Panel1.VerticalScroll.Value = Panel1.VerticalScroll.Maximum
            Panel1.VerticalScroll.Value = Panel1.VerticalScroll.Maximum
        End If

        If e.KeyCode = Keys.PageUp Then
            Panel1.VerticalScroll.Value = Panel1.VerticalScroll.Minimum
            Panel1.VerticalScroll.Value = Panel1.VerticalScroll.Minimum
        End If
    End Sub
#End Region

End Class
End Namespace
