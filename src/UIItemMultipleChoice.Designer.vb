Imports DevComponents.Editors
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls

Namespace ZallaLor.ValraVo
Partial Public Class UIItemMultipleChoice
    Inherits ZallaLor.ValraVo.UTextItem

    Friend WithEvents PictureBoxChoice14 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxChoice13 As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonPictureQuestion As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ButtonPictureItem1 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ButtonPictureItem2 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ButtonPictureItem3 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ButtonPictureItem4 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ButtonPictureItem5 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ButtonPictureItem6 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ButtonPictureItem7 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ButtonPictureItem8 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ButtonPictureItem9 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ButtonPictureItem10 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ButtonPictureItem11 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ButtonPictureItem12 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ButtonPictureItem13 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ButtonPictureItem14 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ButtonPictureItem15 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents CheckBoxKey1 As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBoxEx1 As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents ComboItemOn As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItemOff As DevComponents.Editors.ComboItem
    Friend WithEvents ComboBoxEx5 As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents ComboItem7 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem8 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboBoxEx4 As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents ComboItem5 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem6 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboBoxEx3 As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents ComboItem3 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem4 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboBoxEx2 As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents ComboItem1 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem2 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboBoxEx15 As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents ComboItem27 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem28 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboBoxEx14 As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents ComboItem25 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem26 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboBoxEx13 As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents ComboItem23 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem24 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboBoxEx12 As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents ComboItem21 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem22 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboBoxEx11 As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents ComboItem19 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem20 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboBoxEx10 As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents ComboItem17 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem18 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboBoxEx9 As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents ComboItem15 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem16 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboBoxEx8 As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents ComboItem13 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem14 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboBoxEx7 As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents ComboItem11 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem12 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboBoxEx6 As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents ComboItem9 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem10 As DevComponents.Editors.ComboItem
    Friend WithEvents ButtonRandomize As System.Windows.Forms.Button
End Class
End Namespace
