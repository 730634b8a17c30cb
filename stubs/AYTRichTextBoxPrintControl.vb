' Small stand-in for the AYTRichTextBoxPrintControl library, written from the project's callers:
' they use only what it inherits from the spell-checking rich text box.
Namespace ZallaLor.AYTRichTextBoxPrintControl

    Public Class RichTextBoxControl
        Inherits Keyoti.RapidSpell.AYTRichTextBox
    End Class
End Namespace
