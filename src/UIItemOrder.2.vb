Namespace ZallaLor.ValraVo
Partial Public Class UIItemOrder
    Inherits UTextItem

End Class
End Namespace
