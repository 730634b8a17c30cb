' Edits the instructions item of a test in one rich text box, on top of the UTextItem base
' control. The constructor registers the box with RapidSpell1, and Close removes it. SetValues
' loads a data item into the box and checkbox, and changes to the checkbox are reported through
' EventItemChanged.
Namespace ZallaLor.ValraVo
Public Class UIItemInstructions : Inherits UTextItem


#Region "Private Declarations"
#End Region


#Region "Public Declarations"
#End Region


#Region "Sub New"

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        Me.Kind = "Text"
        Me.ItemName = "Instructions"

        RapidSpell1.AddTextComponent(TextInstructions)

    End Sub

#End Region


#Region "Methods"

    ''' <summary>
    ''' Needs a context menu with at least eleven items, because reading index 10 of a shorter menu
    ''' throws.
    ''' </summary>
    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        'Header/Footer context menu
        ContextMenuStrip1.Items(10).Visible = False

    End Sub

    Public Overrides Sub SetValues(ByVal objDataItem As TestItem)

        ' The item is converted to ItemInstructions, so any other TestItem type throws an invalid
        ' cast exception.
        Dim objItemInstructions As ItemInstructions = objDataItem
        ApplyTextBoxFontsAndColors(objItemInstructions.TextFont, objItemInstructions.TextColor)
        ' The font and color are applied first, then the stored RTF replaces the content with its
        ' own formatting; an empty RTF string leaves the current text as it is.
        If objItemInstructions.TextRtf1 <> String.Empty Then
            TextInstructions.Rtf = objItemInstructions.TextRtf1
        End If
        ' When the value differs, this raises CheckedChanged and so calls EventItemChanged.
        CheckBoxKeepTogether.Checked = objItemInstructions.KeepTogether

    End Sub

    Private Sub ApplyTextBoxFontsAndColors(ByVal newFont As Font, ByVal newColor As Color)
        TextInstructions.Font = newFont
        TextInstructions.ForeColor = newColor
    End Sub

    Public Overrides Function GetTextBoxArray() As AYTRichTextBoxPrintControl.RichTextBoxControl()
        GetTextBoxArray = New AYTRichTextBoxPrintControl.RichTextBoxControl() {TextInstructions}
    End Function

    Private Sub TextInstructions_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextInstructions.GotFocus
        ' Points the shared current box and the thesaurus at this box so both act on the text
        ' being edited.
        CurrentRichTextBox = TextInstructions
        Thesaurus1.TextBoxBase = TextInstructions
    End Sub

    Public Overrides Sub SetFocus()
        TextInstructions.SelectionLength = 0
        TextInstructions.Focus()
    End Sub

    Private Sub Panel1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel1.Click
        Panel1.Focus()
    End Sub

    Private Sub Panel1_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles Panel1.Scroll
        Panel1.Focus()
    End Sub

    Private Sub Panel1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles Panel1.PreviewKeyDown

        ' The following code must be run multiple times for this to work in contrast to when it's just called once.
        If e.KeyCode = Keys.PageDown Then
            ' PageDown goes straight to the bottom rather than one page down, and PageUp below
            ' goes straight to the top.
            Panel1.VerticalScroll.Value = Panel1.VerticalScroll.Maximum
            Panel1.VerticalScroll.Value = Panel1.VerticalScroll.Maximum
        End If
        If e.KeyCode = Keys.PageUp Then
            Panel1.VerticalScroll.Value = Panel1.VerticalScroll.Minimum
            Panel1.VerticalScroll.Value = Panel1.VerticalScroll.Minimum
        End If

    End Sub

    ''' <summary>
    ''' Close the object
    ''' </summary>
    ''' <remarks></remarks>
    Public Overrides Sub Close()
        RapidSpell1.RemoveTextComponent(TextInstructions)
    End Sub

    Private Sub CheckBoxKeepTogether_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxKeepTogether.CheckedChanged
        EventItemChanged()
    End Sub

#End Region

End Class
End Namespace
