' Defines an editor control for an ordering question item that extends UTextItem with a collection
' of images belonging to the item. The constructor runs InitializeComponent and then names the
' item "Order". Dispose releases both the designer component container and the image collection,
' so the collection lives exactly as long as the control. The WithEvents fields hold the editor's
' controls: a question text box with its picture, fifteen item text boxes each matched by a
' picture box and a picture button, six order text boxes, marks, level and category fields, an
' alignment combo box, a keep-together check box and a randomize button.
Namespace ZallaLor.ValraVo
Partial Public Class UItemOrder
    Inherits UTextItem

    ''' <summary>
    ''' Created along with the control and never reassigned in this code. Outside code reaches it
    ''' only through the read-only ItemImages property, so callers get this same instance but cannot
    ''' replace it.
    ''' </summary>
    Private _itemImages As New OrderImageCollection
    ''' <summary>
    ''' Returns the collection the control owns. Because Dispose disposes this collection, any
    ''' reference held elsewhere should not be used after the control has been disposed.
    ''' </summary>
    ReadOnly Property ItemImages() As OrderImageCollection
        Get
            Return _itemImages
        End Get
    End Property


    ''' <summary>
    ''' ItemName is assigned after InitializeComponent, so "Order" replaces whatever value
    ''' InitializeComponent may have left in it.
    ''' </summary>
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        ItemName = "Order"

    End Sub

    ''' <summary>
    ''' When disposing is True, which is the explicit Dispose path, the component container and the
    ''' image collection are released. When it is False, which is the finalizer path, only the base
    ''' class runs, because other managed objects may already have been finalized.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
            ' The null check guards the collection even though the field is initialized where it
            ' is declared.
            If Not (_itemImages Is Nothing) Then
                _itemImages.Dispose()
            End If
        End If
        ' Base disposal runs last, so this control's own resources are released before UTextItem
        ' disposes its part.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers attach to these controls through Handles clauses. The item controls
    ''' come in numbered sets: TextItem, PictureBoxItem and ButtonPictureItem each run from 1 to 15.
    ''' Code that walks them by number should keep the three sets aligned, so that item n's text,
    ''' picture and button match.
    ''' </summary>
    Friend WithEvents btnRandomize As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label19 As System.Windows.Forms.Label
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
    Friend WithEvents CheckBoxKeepTogether As System.Windows.Forms.CheckBox
    Friend WithEvents TextLevel As ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents LabelLevel As System.Windows.Forms.Label
    Friend WithEvents TextCategory As ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents LabelCategory As System.Windows.Forms.Label
    Friend WithEvents PictureBoxItem1 As System.Windows.Forms.PictureBox
    Friend WithEvents ComboBoxAlignment As System.Windows.Forms.ComboBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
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
    ''' ButtonPictureQuestion goes with PictureBoxQuestion for the question text and is separate
    ''' from the fifteen item picture buttons that follow. Those buttons are declared out of numeric
    ''' order, with ButtonPictureItem1 placed after ButtonPictureItem10.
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
    ''' There are six order text boxes, numbered 1 to 6, which is fewer than the fifteen item text
    ''' boxes above.
    ''' </summary>
    Friend WithEvents TextOrder1 As ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents TextOrder2 As ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents TextOrder3 As ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents TextOrder4 As ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents TextOrder5 As ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents TextOrder6 As ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl

End Class
End Namespace
