Imports ZallaLor.AYTRichTextBoxPrintControl
Imports System.Windows.Forms
Namespace ZallaLor.ValraVo
Partial Public Class UItemListWithPrompts
    Inherits UTextItem
#Region " Windows Form Designer generated code "

#End Region

End Class
End Namespace
