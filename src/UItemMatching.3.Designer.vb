Namespace ZallaLor.ValraVo
Public Partial Class UItemMatching
    Inherits ZallaLor.ValraVo.UTextItem

End Class
End Namespace
