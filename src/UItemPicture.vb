Imports ZallaLor.AYTRichTextBoxPrintControl

Namespace ZallaLor.ValraVo
''' <summary>
''' Editor for a picture item: the picture (QuestionImage), its alignment and a caption.
''' ItemPicture.Update reads the controls back.
''' </summary>
Public Class UItemPicture
    Inherits UTextItem

    ' Set while SetValues fills the controls, so that loading raises no change events.
    Private m_loading As Boolean

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        MyBase.ItemName = "Picture"

    End Sub

    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Panel1.Font = FontUtilities.GetSafeFont("Segoe UI", 9, FontStyle.Regular)

        Try
            RapidSpell1.AddTextComponent(TextCaption)
        Catch ex As System.IO.DirectoryNotFoundException
        Catch ex As System.IO.IsolatedStorage.IsolatedStorageException
        Catch ex As UnauthorizedAccessException
        End Try

    End Sub

    Public Overrides Sub SetValues(ByVal objDataItem As TestItem)

        Dim picture As ItemPicture = CType(objDataItem, ItemPicture)

        m_loading = True
        ' The font goes first, so that formatting stored in the RTF wins.
        If picture.TextFont IsNot Nothing Then
            TextCaption.Font = FontUtilities.GetFontClone(picture.TextFont)
            TextCaption.ForeColor = picture.TextColor
        End If
        If picture.TextRtf1 <> String.Empty Then TextCaption.Rtf = picture.TextRtf1

        If picture.PictureImage IsNot Nothing Then
            QuestionImage = ImageUtilities.GetClonedImage(picture.PictureImage)
            PictureBoxPicture.Image = ImageUtilities.GetProportionalThumbnailImage(QuestionImage, PictureBoxPicture.Width, PictureBoxPicture.Height)
        End If
        ComboBoxAlignment.Text = picture.PictureAlignment
        m_loading = False

    End Sub

    Public Overrides Function GetTextBoxArray() As RichTextBoxControl()
        Return New RichTextBoxControl() {TextCaption}
    End Function

    Private Sub TextCaption_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextCaption.GotFocus
        CurrentRichTextBox = TextCaption
        FocusGained()
    End Sub

    Public Overrides Sub SetFocus()
        TextCaption.SelectionLength = 0
        TextCaption.Focus()
    End Sub

    Public Overrides Sub Close()
        RapidSpell1.RemoveTextComponent(TextCaption)
    End Sub

    Private Sub ComboBoxAlignment_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxAlignment.SelectedIndexChanged
        If Not m_loading Then EventItemChanged()
    End Sub

    Private Sub Picture_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPicture.Click, PictureBoxPicture.DoubleClick
        ' A Nothing result removes the picture and clears the thumbnail.
        QuestionImage = UTestItem.EditPicture(QuestionImage)
        If QuestionImage Is Nothing Then
            PictureBoxPicture.Image = Nothing
        Else
            PictureBoxPicture.Image = ImageUtilities.GetProportionalThumbnailImage(QuestionImage, PictureBoxPicture.Width, PictureBoxPicture.Height)
        End If
        ' The design view writes the item back and shows the picture in its list at once.
        EventPictureChanged()
    End Sub

    Private Sub Panel1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel1.Click
        Panel1.Focus()
    End Sub

End Class
End Namespace
