' A user control for editing a section title in one rich text box, TextTitle, built on UTextItem.
' On load it sets the panel font and registers TextTitle with the spell checker, which Close later
' removes. SetValues copies font, color and RTF from an ItemSectionTitle data item.
' GetTextBoxArray exposes the single box, and the focus and key handlers track the current box and
' jump the panel's scroll position.
Option Explicit On
Option Strict On

Namespace ZallaLor.ValraVo
Public Class UItemSectionTitle
    Inherits UTextItem

    Public Sub New()
        InitializeComponent()
        Me.Kind = "Text"
        Me.ItemName = "Section Title"
    End Sub


#Region "Form1 Load event"

    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        Me.Panel1.Font = FontUtilities.GetSafeFont("Segoe UI", 9, FontStyle.Regular)

        'Add this textbox to the RapidSpell1 control.
        'This is used to evaluate the spelling in the textboxes.
        Try
            ' Directory, isolated storage and access errors during registration are swallowed, so
            ' the control still loads without spell checking; any other exception still
            ' propagates.
            Me.RapidSpell1.AddTextComponent(Me.TextTitle)
        Catch ex As System.IO.DirectoryNotFoundException
            'rapidspell installation  is messed up somehow
        Catch ex As System.IO.IsolatedStorage.IsolatedStorageException

        Catch ex As System.UnauthorizedAccessException

        End Try

    End Sub


#End Region


    Overrides Sub SetValues(ByVal objDataItem As TestItem)

        ' CType throws if the data item is not an ItemSectionTitle.
        Dim objTemp As ItemSectionTitle = CType(objDataItem, ItemSectionTitle)
        ApplyTextBoxFontsAndColors(objTemp.TextFont, objTemp.TextColor)
        ' An empty RTF string leaves the box's current content untouched.
        If objTemp.TextRtf1 <> String.Empty Then TextTitle.Rtf = objTemp.TextRtf1

    End Sub

    Private Sub ApplyTextBoxFontsAndColors(ByVal newFont As System.Drawing.Font, ByVal newColor As Color)
        ' With no font, the color is skipped too, so the color is never applied on its own.
        If newFont Is Nothing Then Return
        Me.TextTitle.Font = FontUtilities.GetFontClone(newFont)
        Me.TextTitle.ForeColor = newColor
    End Sub


    Overrides Function GetTextBoxArray() As ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        Return New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl() {Me.TextTitle}
    End Function

    Private Sub TextTitle_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextTitle.GotFocus
        ' The focused box is recorded before FocusGained runs.
        Me.CurrentRichTextBox = DirectCast(sender, AYTRichTextBoxPrintControl.RichTextBoxControl)
        Me.FocusGained()
    End Sub

    Overrides Sub SetFocus()
        Me.TextTitle.SelectionLength = 0
        Me.TextTitle.Focus()
    End Sub


    Private Sub Panel1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel1.Click
        Me.Panel1.Focus()
    End Sub

    Private Sub Panel1_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles Panel1.Scroll
        Me.Panel1.Focus()
    End Sub

    Private Sub Panel1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles Panel1.PreviewKeyDown

        If e.KeyCode = Keys.PageDown Then
            ' PageDown jumps straight to the maximum scroll value rather than moving one page;
            ' PageUp below jumps to the minimum.
            Me.Panel1.VerticalScroll.Value = Me.Panel1.VerticalScroll.Maximum
            Me.Panel1.VerticalScroll.Value = Me.Panel1.VerticalScroll.Maximum

        End If

        If e.KeyCode = Keys.PageUp Then
            Me.Panel1.VerticalScroll.Value = Me.Panel1.VerticalScroll.Minimum
            Me.Panel1.VerticalScroll.Value = Me.Panel1.VerticalScroll.Minimum
        End If

    End Sub

    Overrides Sub Close()
        Me.RapidSpell1.RemoveTextComponent(Me.TextTitle)
    End Sub


    Private Sub LabelTipHiddenText_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelTipHiddenText.Click
        Me.MySuperTooltip1.ShowTooltip(Me.LabelTipHiddenText)
    End Sub
  
End Class
End Namespace
