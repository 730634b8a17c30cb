Imports System.ComponentModel

Namespace ZallaLor.ValraVo
''' <summary>
''' Editing panel for one formatted text block. It owns a single rich text box, which spelling, the
''' thesaurus and the item's text box array all use.
''' </summary>
Public Class UItemTextBlock


    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Kind = "Text"
        ItemName = "Text Block"

        ' Enable spell checking on this screen
        Me.RapidSpell1.AddTextComponent(TextBlock)

    End Sub

    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Hides the menu item by position, so it depends on the order of the inherited menu's
        ' items.
        ContextMenuStrip1.Items(10).Visible = False

    End Sub

    ' Set all UI Item values from the passed data object
    Public Overrides Sub SetValues(ByVal objDataItem As TestItem)

        Dim objItemTextBlock As ItemTextBlock
        ' CType throws if the item is not an ItemTextBlock. A Nothing item fails on the next line.
        objItemTextBlock = CType(objDataItem, ItemTextBlock)

        ' Textbox Fonts and Colors must be reset here
        ApplyTextBoxFontsAndColors(objItemTextBlock.TextFont, objItemTextBlock.TextColor)

        ' Set TextBox values
        ' if Rtf is empty, leave the controls empty
        If objItemTextBlock.TextRtf1 <> String.Empty Then
            ' Fonts are applied first so the RTF's own formatting overrides them. An empty RTF
            ' leaves whatever text the box already held.
            Me.TextBlock.Rtf = objItemTextBlock.TextRtf1
        End If

        ' If this value differs from the current one, CheckedChanged fires and reports an item
        ' change during loading.
        Me.CheckBoxKeepTogether.Checked = objDataItem.KeepTogether

    End Sub

    Private Sub ApplyTextBoxFontsAndColors(ByVal newFont As Font, ByVal newColor As Color)
        Me.TextBlock.Font = newFont
        Me.TextBlock.ForeColor = newColor

    End Sub

    Public Overrides Function GetTextBoxArray() As AYTRichTextBoxPrintControl.RichTextBoxControl()
        Return New AYTRichTextBoxPrintControl.RichTextBoxControl() {Me.TextBlock}
    End Function

    ''' <summary>
    ''' The thesaurus and current text box follow whichever box last had focus.
    ''' </summary>
    Private Sub TextInstructions_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBlock.GotFocus

        ' Set the CurrentRichTextBox property on UFB
        Me.CurrentRichTextBox = Me.TextBlock

        ' Set the thesaurus on the text box and enable the format commands
        FocusGained()

    End Sub

    ' set the focus and put the cursor in the first text box
    ' 3.1.0.1 - Always put cursor at the beginning, instead of leaving it in in the last place it was
    Public Overrides Sub SetFocus()

        ' reset the selection before setting focus
        Me.TextBlock.SelectionStart = 0
        Me.TextBlock.SelectionLength = 0

        ' Set focus to the original textbox
        Me.TextBlock.Focus()

    End Sub

    ' These handlers give focus to the panel every time the user clicks in the scroll area, does auto scroll, or presses page up or down
    Private Sub Panel1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel1.Click

        Me.Panel1.Focus()

    End Sub

    Private Sub Panel1_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles Panel1.Scroll

        Me.Panel1.Focus()

    End Sub

    Private Sub Panel1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles Panel1.PreviewKeyDown

        ' Move to the maximum VerticalScroll.value if the user presses page-down,
        '   because the UFB doesn't do this reliably
        If e.KeyCode = Keys.PageDown Then

            ' The maximum must be re-assigned, because pagedown only moves the scroll knob down 1 increment
            ' Repeat assignment because the display doesn't update until you do it twice
            Me.Panel1.VerticalScroll.Value = Me.Panel1.VerticalScroll.Maximum
            Me.Panel1.VerticalScroll.Value = Me.Panel1.VerticalScroll.Maximum

        End If

        ' Move to the minimum VerticalScroll.value if the user presses page-up,
        '   because the UFB doesn't do this reliably
        If e.KeyCode = Keys.PageUp Then

            ' Repeat assignment because the display doesn't update until you do it twice
            Me.Panel1.VerticalScroll.Value = Me.Panel1.VerticalScroll.Minimum
            Me.Panel1.VerticalScroll.Value = Me.Panel1.VerticalScroll.Minimum

        End If

    End Sub

    Private Sub CheckBoxKeepTogether_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxKeepTogether.CheckedChanged
        ' 3.1.0.2 - Item changes are working properly now after fix in LayoutManager.ListManager
        EventItemChanged()
    End Sub

    ''' <summary>
    ''' Undoes the AddTextComponent call made in New.
    ''' </summary>
    Public Overrides Sub Close()

        ' Remove this text box from the spell checker
        Me.RapidSpell1.RemoveTextComponent(Me.TextBlock)

    End Sub


End Class

End Namespace
