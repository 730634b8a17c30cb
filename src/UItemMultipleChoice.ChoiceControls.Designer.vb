Imports DevComponents.DotNetBar
Imports ZallaLor.AYTRichTextBoxPrintControl

Namespace ZallaLor.ValraVo
Partial Class UItemMultipleChoice
    Inherits UTextItem

    Friend WithEvents ButtonXAnswer8 As ButtonX
    Friend WithEvents ButtonXAnswer7 As ButtonX
    Friend WithEvents ButtonXAnswer6 As ButtonX
    Friend WithEvents ButtonXAnswer5 As ButtonX
    Friend WithEvents ButtonXAnswer4 As ButtonX
    Friend WithEvents ButtonXAnswer3 As ButtonX
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents ButtonXAnswer15 As ButtonX
    Friend WithEvents ButtonXAnswer14 As ButtonX
    Friend WithEvents ButtonXAnswer13 As ButtonX
    Friend WithEvents ButtonXAnswer12 As ButtonX
    Friend WithEvents ButtonXAnswer11 As ButtonX
    Friend WithEvents ButtonXAnswer10 As ButtonX
    Friend WithEvents ButtonXAnswer9 As ButtonX
    Friend WithEvents ButtonXActive15 As ButtonX
    Friend WithEvents ButtonXActive14 As ButtonX
    Friend WithEvents ButtonXActive13 As ButtonX
    Friend WithEvents ButtonXActive12 As ButtonX
    Friend WithEvents ButtonXActive11 As ButtonX
    Friend WithEvents ButtonXActive10 As ButtonX
    Friend WithEvents ButtonXActive9 As ButtonX
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents ButtonXLock15 As ButtonX
    Friend WithEvents ButtonXLock14 As ButtonX
    Friend WithEvents ButtonXLock13 As ButtonX
    Friend WithEvents ButtonXLock12 As ButtonX
    Friend WithEvents ButtonXLock11 As ButtonX
    Friend WithEvents ButtonXLock10 As ButtonX
    Friend WithEvents ButtonXLock9 As ButtonX
    Friend WithEvents ButtonPictureItem9 As ButtonX
    Friend WithEvents ButtonPictureItem10 As ButtonX
    Friend WithEvents ButtonPictureItem11 As ButtonX
    Friend WithEvents ButtonPictureItem12 As ButtonX
    Friend WithEvents ButtonPictureItem13 As ButtonX
    Friend WithEvents ButtonPictureItem14 As ButtonX
    Friend WithEvents ButtonPictureItem15 As ButtonX
    Friend WithEvents PictureBoxChoice15 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxChoice14 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxChoice13 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxChoice12 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxChoice11 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxChoice10 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxChoice9 As System.Windows.Forms.PictureBox
    Friend WithEvents TextChoice15 As RichTextBoxControl
    Friend WithEvents TextChoice14 As RichTextBoxControl
    Friend WithEvents TextChoice13 As RichTextBoxControl
    Friend WithEvents TextChoice12 As RichTextBoxControl
    Friend WithEvents TextChoice11 As RichTextBoxControl
    Friend WithEvents TextChoice10 As RichTextBoxControl
    Friend WithEvents TextChoice9 As RichTextBoxControl
    Friend WithEvents ButtonShowMore As System.Windows.Forms.Button
    Friend WithEvents LabelItemTitle As System.Windows.Forms.Label
End Class
End Namespace
