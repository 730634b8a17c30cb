' A user control for a multiple-choice item, built on UTextItem, with rich-text boxes for the
' question, choices and marks, a question picture box and a randomize button. The constructor runs
' InitializeComponent before touching designer fields such as the tooltip, and Dispose releases
' the control's choice-image collection along with its designer components.
Namespace ZallaLor.ValraVo
Partial Public Class UItemMultipleChoice
    Inherits UTextItem

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ItemName = "Multiple Choice"

        'Take care of tooltips on the question
        MySuperTooltip1.DefaultFont = SystemFonts.MessageBoxFont.Clone

        'Add any initialization after the InitializeComponent() call.

    End Sub

    Public ReadOnly Property ChoiceImages() As MultipleChoiceImageCollection
        Get
            Return _choiceImages
        End Get
    End Property
    ''' <summary>
    ''' Created with the control and exposed read-only, so callers can change its contents but
    ''' cannot replace it.
    ''' </summary>
    Private _choiceImages As New MultipleChoiceImageCollection

    'UserControl overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
            ' The images are released only when disposing is True, but the base Dispose below runs
            ' on both paths.
            If _choiceImages IsNot Nothing Then
                _choiceImages.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents TextChoice1 As ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents TextMarks As ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents PictureBoxQuestion As System.Windows.Forms.PictureBox
    Friend WithEvents TextQuestion As ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextChoice6 As ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents TextChoice5 As ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents TextChoice4 As ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents TextChoice3 As ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
    Friend WithEvents ButtonRandomize As System.Windows.Forms.Button

End Class
End Namespace
