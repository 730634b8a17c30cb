Namespace ZallaLor.ValraVo
Partial Public Class UIItemMultipleChoice
    Inherits UTextItem
End Class
End Namespace
