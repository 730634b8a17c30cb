Namespace ZallaLor.ValraVo
Partial Public Class UItemMatching
    Inherits ZallaLor.ValraVo.UTextItem

    ''' <summary>
    ''' Created with the instance, so ItemImages never returns Nothing unless something else clears
    ''' this field.
    ''' </summary>
    Private _itemImages As New MatchingImageCollection()

    Public ReadOnly Property ItemImages() As MatchingImageCollection
        Get
            Return _itemImages
        End Get
    End Property

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        ItemName = "Matching"
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If components IsNot Nothing Then components.Dispose()
            ' Runs only on explicit disposal, so the image collection is released alongside the
            ' designer components.
            If _itemImages IsNot Nothing Then _itemImages.Dispose()
        End If
        ' Called last, after this class has released its own resources.
        MyBase.Dispose(disposing)
    End Sub

End Class
End Namespace
