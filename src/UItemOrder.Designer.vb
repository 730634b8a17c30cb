Namespace ZallaLor.ValraVo
Partial Class UItemOrder
    Inherits ZallaLor.ValraVo.UTextItem

    Friend WithEvents TextOrder7 As AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents TextOrder8 As AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents TextOrder9 As AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents TextOrder10 As AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents TextOrder11 As AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents TextOrder12 As AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents TextOrder13 As AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents TextOrder14 As AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents TextOrder15 As AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents TextOrder16 As AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents TextOrder17 As AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents TextOrder18 As AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents TextOrder19 As AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents TextOrder20 As AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents ButtonPictureItem16 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ButtonPictureItem17 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ButtonPictureItem18 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ButtonPictureItem19 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ButtonPictureItem20 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents PictureBoxItem16 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxItem17 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxItem18 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxItem19 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxItem20 As System.Windows.Forms.PictureBox
    Friend WithEvents TextItem20 As AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents TextItem19 As AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents TextItem18 As AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents TextItem17 As AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents TextItem16 As AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents MySuperTooltip1 As MySuperTooltip
    Friend WithEvents LabelTipHiddenText As System.Windows.Forms.Label
    Friend WithEvents LabelItemTitle As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents ButtonShowMore As System.Windows.Forms.Button
    Friend WithEvents Label20 As System.Windows.Forms.Label

End Class
End Namespace
