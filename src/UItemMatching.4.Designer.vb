Namespace ZallaLor.ValraVo
    Partial Class UItemMatching
        Inherits UTextItem

    End Class
End Namespace
