Namespace ZallaLor.ValraVo
Partial Class UItemMatching
    Inherits ZallaLor.ValraVo.UTextItem

End Class
End Namespace
