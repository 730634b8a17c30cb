Namespace ZallaLor.ValraVo

    ''' <summary>
    ''' One row of an order item while the rows are shuffled: its text, RTF, order value and
    ''' picture move together. The images are plain references and are not disposed here.
    ''' </summary>
    Public Class RandomOrderItem

        Public Property TextItem As String = String.Empty
        Public Property RichTextItem As String = String.Empty
        Public Property OrderIndex As String = String.Empty
        Public Property Image As Image
        Public Property Thumbnail As Image

    End Class

End Namespace
