' Declares the editing surface for a list-with-prompts item: rich text boxes named for the
' question, marks, level and category, an alignment combo box, a keep-together check box, a
' picture button, fifteen numbered pairs of item and prompt rich text boxes declared among sixteen
' split containers, and a show-more button. The constructor runs InitializeComponent first and
' sets the item name only after that. Disposal releases the components container, when there is
' one, before handing over to UTextItem's own Dispose.
Namespace ZallaLor.ValraVo
Partial Public Class UItemListWithPrompts
    Inherits UTextItem

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Label1 through Label22 are declared WithEvents, so handlers can attach to them with Handles
    ''' clauses. Their declaration order does not follow their numbers: Label14 and Label15 come
    ''' first.
    ''' </summary>
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    ''' <summary>
    ''' TextMarks, TextQuestion, TextLevel, TextCategory and every TextItem and TextPrompt field
    ''' share the RichTextBoxControl type, so a change to that type's events or properties reaches
    ''' all of them at once.
    ''' </summary>
    Friend WithEvents TextMarks As ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Picture1 As System.Windows.Forms.PictureBox
    Friend WithEvents TextQuestion As ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents CheckBoxKeepTogether As System.Windows.Forms.CheckBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxAlignment As System.Windows.Forms.ComboBox
    Friend WithEvents TextLevel As ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents LabelLevel As System.Windows.Forms.Label
    Friend WithEvents TextCategory As ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents LabelCategory As System.Windows.Forms.Label
    ''' <summary>
    ''' ButtonPictureQuestion is a DotNetBar ButtonX while ButtonShowMore is a standard Windows
    ''' Forms Button, so their events and styling members are not interchangeable.
    ''' </summary>
    Friend WithEvents ButtonPictureQuestion As DevComponents.DotNetBar.ButtonX
    Friend WithEvents MySuperTooltip1 As MySuperTooltip
    Friend WithEvents LabelTipHiddenText As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents LabelItemTitle As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents SplitContainer11 As System.Windows.Forms.SplitContainer
    ''' <summary>
    ''' Item and prompt boxes come in numbered pairs, TextItemN with TextPromptN for N from 1 to 15.
    ''' The split container declared just before pair N is SplitContainerN+1; for example,
    ''' SplitContainer11 precedes pair 10. Pair 1 is the exception: SplitContainer2 and then
    ''' SplitContainer1 are both declared ahead of it.
    ''' </summary>
    Friend WithEvents TextPrompt10 As ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents TextItem10 As ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents SplitContainer10 As System.Windows.Forms.SplitContainer
    Friend WithEvents TextPrompt9 As ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents TextItem9 As ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents SplitContainer9 As System.Windows.Forms.SplitContainer
    Friend WithEvents TextPrompt8 As ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents TextItem8 As ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents SplitContainer8 As System.Windows.Forms.SplitContainer
    Friend WithEvents TextPrompt7 As ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents TextItem7 As ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents SplitContainer7 As System.Windows.Forms.SplitContainer
    Friend WithEvents TextPrompt6 As ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents TextItem6 As ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents SplitContainer6 As System.Windows.Forms.SplitContainer
    Friend WithEvents TextPrompt5 As ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents TextItem5 As ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents SplitContainer5 As System.Windows.Forms.SplitContainer
    Friend WithEvents TextPrompt4 As ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents TextItem4 As ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents SplitContainer4 As System.Windows.Forms.SplitContainer
    Friend WithEvents TextPrompt3 As ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents TextItem3 As ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents SplitContainer3 As System.Windows.Forms.SplitContainer
    Friend WithEvents TextPrompt2 As ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents TextItem2 As ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents TextPrompt1 As ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents TextItem1 As ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
    ''' <summary>
    ''' Pairs 11 to 15 are declared after Panel2, and pairs 1 to 10 after Panel1.
    ''' </summary>
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents SplitContainer13 As System.Windows.Forms.SplitContainer
    Friend WithEvents TextPrompt12 As ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents TextItem12 As ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents SplitContainer12 As System.Windows.Forms.SplitContainer
    Friend WithEvents TextPrompt11 As ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents TextItem11 As ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents SplitContainer16 As System.Windows.Forms.SplitContainer
    Friend WithEvents TextPrompt15 As ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents TextItem15 As ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents SplitContainer15 As System.Windows.Forms.SplitContainer
    Friend WithEvents TextPrompt14 As ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents TextItem14 As ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents SplitContainer14 As System.Windows.Forms.SplitContainer
    Friend WithEvents TextPrompt13 As ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents TextItem13 As ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents ButtonShowMore As System.Windows.Forms.Button

    ''' <summary>
    ''' Until InitializeComponent has run, every WithEvents field above is Nothing, so no code in
    ''' the constructor may touch a control before this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        ' The UTextItem constructor has already run implicitly by this point. This assignment
        ' therefore replaces any ItemName the base class set.
        Me.ItemName = "List with Prompts"
    End Sub

    'UserControl overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Nothing check covers the case where the container was never created. When disposing
        ' is False, on the finalizer path, managed objects are left untouched.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs whether disposing is True or False, so UTextItem always gets its own
        ' cleanup pass.
        MyBase.Dispose(disposing)
    End Sub

End Class
End Namespace
