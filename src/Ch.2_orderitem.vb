Imports ZallaLor.AYTRichTextBoxPrintControl
Imports DevComponents.DotNetBar
Namespace ZallaLor.ValraVo
Partial Public Class UItemOrder
    Inherits UTextItem

End Class
End Namespace
