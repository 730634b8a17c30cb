' Declares the editor for an "Order" item, a UTextItem subclass whose controls are declared here
' as designer fields. The fields cover a question text box and picture, fifteen item rows, and
' level, category, marks, alignment and keep-together inputs. Each item row has an item text box,
' an order text box, a picture box and a picture button. The constructor builds the controls, sets
' the item name and hands every text box from GetTextBoxArray to RapidSpell1. Images live in an
' OrderImageCollection that the control owns and disposes together with its component container.
Imports ZallaLor.AYTRichTextBoxPrintControl
Imports System.Drawing.Printing

Namespace ZallaLor.ValraVo
Partial Public Class UIItemOrder
    Inherits UTextItem

    ''' <summary>
    ''' The collection is created once, when the field initializer runs during construction, and is
    ''' never reassigned here. That keeps the instance exposed by ItemImages the same one that
    ''' Dispose releases.
    ''' </summary>
    Dim _itemImages As OrderImageCollection = _
    New OrderImageCollection()

    ''' <summary>
    ''' There is no setter, so callers add or remove images on the shared collection rather than
    ''' replacing it. Any change they make is visible to every other user of this property.
    ''' </summary>
    Public ReadOnly Property ItemImages() As OrderImageCollection
        Get
            Return _itemImages
        End Get
    End Property

    ''' <summary>
    ''' InitializeComponent comes first so that the controls declared below exist before the
    ''' following lines read them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        ' Setting ItemName after InitializeComponent means this value wins over anything assigned
        ' during designer setup.
        ItemName = "Order"
        ' GetTextBoxArray decides which text boxes are registered. A box must be in that array to
        ' reach RapidSpell1.
        Dim textBoxes As ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl() = GetTextBoxArray()
        ' The bounds run from 0 to Length - 1. With 33 boxes that is 0 to 32, and an empty array
        ' gives 0 To -1, so the body never runs.
        For i As Integer = 0 To textBoxes.Length - 1
            RapidSpell1.AddTextComponent(textBoxes(i))
        Next
    End Sub

    'Form overrides dispose to clean up the component list.
    ''' <summary>
    ''' Clean up any resources being used.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed objects are released only when disposing is True, meaning an explicit Dispose
        ' call. A finalizer pass skips this block.
        If disposing Then
            ' The container is Nothing until the designer code creates it, so this check guards
            ' against disposing early.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
            ' The image collection is not part of the components container, so it needs its own
            ' Dispose call. Without this call, its resources would stay alive after the control is
            ' gone.
            If Not (_itemImages Is Nothing) Then
                _itemImages.Dispose()
            End If
        End If
        ' The base class is called last and outside the If, so its cleanup runs for both explicit
        ' disposal and finalization.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer

    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each control is declared WithEvents so that Handles clauses in the class can bind to its
    ''' events.
    ''' </summary>
    Friend WithEvents btnRandomize As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label19 As System.Windows.Forms.Label
    ''' <summary>
    ''' TextItem1 through TextItem15 form one numbered series, and declaration order has no effect
    ''' on layout. Each number pairs with the TextOrder, PictureBoxItem and ButtonPictureItem of the
    ''' same number.
    ''' </summary>
    Friend WithEvents TextItem1 As ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents TextMarks As ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents TextQuestion As ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents TextItem15 As ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents TextItem14 As ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents TextItem13 As ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents TextItem12 As ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents TextItem11 As ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents TextItem10 As ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents TextItem9 As ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents TextItem8 As ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents TextItem6 As ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents TextItem7 As ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents TextItem5 As ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents TextItem4 As ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents TextItem3 As ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents TextItem2 As ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    ''' <summary>
    ''' The keep-together checkbox is declared beside the level and category inputs as another
    ''' setting for the whole item.
    ''' </summary>
    Friend WithEvents CheckBoxKeepTogether As System.Windows.Forms.CheckBox
    Friend WithEvents TextLevel As ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents LabelLevel As System.Windows.Forms.Label
    Friend WithEvents TextCategory As ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents LabelCategory As System.Windows.Forms.Label
    ''' <summary>
    ''' PictureBoxItem1 through PictureBoxItem15 show per-row images, one for each numbered item
    ''' row.
    ''' </summary>
    Friend WithEvents PictureBoxItem1 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' The alignment combo box is a single control for the whole item, not one per row.
    ''' </summary>
    Friend WithEvents ComboBoxAlignment As System.Windows.Forms.ComboBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    ''' <summary>
    ''' The question has its own picture box and button, separate from the fifteen item rows.
    ''' </summary>
    Friend WithEvents PictureBoxQuestion As System.Windows.Forms.PictureBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents PictureBoxItem2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxItem3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxItem4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxItem5 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxItem6 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxItem7 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxItem8 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxItem9 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxItem10 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxItem11 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxItem12 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxItem13 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxItem14 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxItem15 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' The ButtonX controls match picture boxes by number, with one extra for the question picture.
    ''' ButtonPictureItem1 is declared after ButtonPictureItem10, which does not change how they are
    ''' paired.
    ''' </summary>
    Friend WithEvents ButtonPictureQuestion As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ButtonPictureItem2 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ButtonPictureItem3 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ButtonPictureItem4 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ButtonPictureItem5 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ButtonPictureItem6 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ButtonPictureItem7 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ButtonPictureItem8 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ButtonPictureItem9 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ButtonPictureItem10 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ButtonPictureItem1 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ButtonPictureItem11 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ButtonPictureItem12 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ButtonPictureItem13 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ButtonPictureItem14 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ButtonPictureItem15 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents Label1 As System.Windows.Forms.Label
    ''' <summary>
    ''' TextOrder1 through TextOrder15 sit beside the item text boxes of the same number. A row's
    ''' order value is read from the matching TextOrder box.
    ''' </summary>
    Friend WithEvents TextOrder1 As ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents TextOrder2 As ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents TextOrder3 As ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents TextOrder4 As ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents TextOrder5 As ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents TextOrder6 As ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents TextOrder7 As ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents TextOrder8 As ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents TextOrder9 As ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents TextOrder10 As ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents TextOrder11 As ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents TextOrder12 As ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents TextOrder13 As ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents TextOrder14 As ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents TextOrder15 As ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents Label20 As System.Windows.Forms.Label

End Class
End Namespace
