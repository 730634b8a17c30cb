Namespace ZallaLor.ValraVo
    Partial Public Class UItemMultipleChoice
        Inherits UTextItem

        Friend WithEvents TextChoice2 As AYTRichTextBoxPrintControl.RichTextBoxControl
        Friend WithEvents Label4 As System.Windows.Forms.Label
        Friend WithEvents CheckBoxKeepTogether As System.Windows.Forms.CheckBox
        Friend WithEvents TextChoice8 As AYTRichTextBoxPrintControl.RichTextBoxControl
        Friend WithEvents TextChoice7 As AYTRichTextBoxPrintControl.RichTextBoxControl
        Friend WithEvents Label1 As System.Windows.Forms.Label
        Friend WithEvents ComboBoxAlignment As System.Windows.Forms.ComboBox
        Friend WithEvents TextLevel As AYTRichTextBoxPrintControl.RichTextBoxControl
        Friend WithEvents LabelLevel As System.Windows.Forms.Label
        Friend WithEvents TextCategory As AYTRichTextBoxPrintControl.RichTextBoxControl
        Friend WithEvents LabelCategory As System.Windows.Forms.Label
        Friend WithEvents PictureBoxChoice1 As System.Windows.Forms.PictureBox
        Friend WithEvents PictureBoxChoice6 As System.Windows.Forms.PictureBox
        Friend WithEvents PictureBoxChoice5 As System.Windows.Forms.PictureBox
        Friend WithEvents PictureBoxChoice4 As System.Windows.Forms.PictureBox
        Friend WithEvents PictureBoxChoice3 As System.Windows.Forms.PictureBox
        Friend WithEvents PictureBoxChoice2 As System.Windows.Forms.PictureBox
        Friend WithEvents PictureBoxChoice8 As System.Windows.Forms.PictureBox
        Friend WithEvents PictureBoxChoice7 As System.Windows.Forms.PictureBox
        Friend WithEvents ButtonPictureQuestion As DevComponents.DotNetBar.ButtonX
        Friend WithEvents ButtonPictureItem1 As DevComponents.DotNetBar.ButtonX
        Friend WithEvents ButtonPictureItem2 As DevComponents.DotNetBar.ButtonX
        Friend WithEvents ButtonPictureItem3 As DevComponents.DotNetBar.ButtonX
        Friend WithEvents ButtonPictureItem4 As DevComponents.DotNetBar.ButtonX
        Friend WithEvents ButtonPictureItem5 As DevComponents.DotNetBar.ButtonX
        Friend WithEvents ButtonPictureItem6 As DevComponents.DotNetBar.ButtonX
        Friend WithEvents ButtonPictureItem7 As DevComponents.DotNetBar.ButtonX
        Friend WithEvents ButtonPictureItem8 As DevComponents.DotNetBar.ButtonX
        Friend WithEvents Label3 As System.Windows.Forms.Label
        Friend WithEvents MySuperTooltip1 As MySuperTooltip
        Friend WithEvents LabelTipHiddenText As System.Windows.Forms.Label
        Friend WithEvents ButtonXLock1 As DevComponents.DotNetBar.ButtonX
        Friend WithEvents ButtonXLock6 As DevComponents.DotNetBar.ButtonX
        Friend WithEvents ButtonXLock5 As DevComponents.DotNetBar.ButtonX
        Friend WithEvents ButtonXLock4 As DevComponents.DotNetBar.ButtonX
        Friend WithEvents ButtonXLock3 As DevComponents.DotNetBar.ButtonX
        Friend WithEvents ButtonXLock2 As DevComponents.DotNetBar.ButtonX
        Friend WithEvents ButtonXLock8 As DevComponents.DotNetBar.ButtonX
        Friend WithEvents ButtonXLock7 As DevComponents.DotNetBar.ButtonX
        Friend WithEvents ButtonXActive1 As DevComponents.DotNetBar.ButtonX
        Friend WithEvents ButtonXAnswer1 As DevComponents.DotNetBar.ButtonX
        Friend WithEvents Label6 As System.Windows.Forms.Label
        Friend WithEvents ButtonXAnswer2 As DevComponents.DotNetBar.ButtonX
        Friend WithEvents ButtonXActive2 As DevComponents.DotNetBar.ButtonX
        Friend WithEvents Label20 As System.Windows.Forms.Label
        Friend WithEvents ButtonXActive8 As DevComponents.DotNetBar.ButtonX
        Friend WithEvents ButtonXActive7 As DevComponents.DotNetBar.ButtonX
        Friend WithEvents ButtonXActive6 As DevComponents.DotNetBar.ButtonX
        Friend WithEvents ButtonXActive5 As DevComponents.DotNetBar.ButtonX
        Friend WithEvents ButtonXActive4 As DevComponents.DotNetBar.ButtonX
        Friend WithEvents ButtonXActive3 As DevComponents.DotNetBar.ButtonX
        Friend WithEvents Label7 As System.Windows.Forms.Label
        Friend WithEvents Label8 As System.Windows.Forms.Label
        Friend WithEvents Label9 As System.Windows.Forms.Label
        Friend WithEvents Label16 As System.Windows.Forms.Label
        Friend WithEvents Label18 As System.Windows.Forms.Label
        Friend WithEvents Label19 As System.Windows.Forms.Label
    End Class
End Namespace
