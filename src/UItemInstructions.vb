' Edits an instructions text item through a single rich text box, with a keep-together check box
' and a clickable tip. SetValues loads a data item's font, colour, RTF and keep-together flag into
' the controls. GetTextBoxArray exposes the box to the UItemInstructions base class. The box is
' registered with the spell checker on Load and unregistered in Close, so the two are paired.
Imports System
Imports System.Collections.Generic
Imports System.Windows.Forms
Imports System.ComponentModel
Imports ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
Imports System.Drawing
Imports ZallaLor.AYTRichTextBoxPrintControl
Namespace ZallaLor.ValraVo

Public Class UItemInstructions : Inherits UTextItem
#Region " Windows Form Designer generated code "

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.Kind = "Text"
        Me.ItemName = "Instructions"
    End Sub

#End Region

    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Panel1.Font = FontUtilities.GetSafeFont("Segoe UI", 9, FontStyle.Regular)
        ' Only these three exception types are swallowed, so the form still loads without spell
        ' checking; any other error from registration propagates out of Load.
        Try

            RapidSpell1.AddTextComponent(TextInstructions)

        Catch ex4 As System.IO.DirectoryNotFoundException
            'RapidSpell tries but sometimes doesn't load the default main dictionary. If it fails, then it fails.
        Catch ex3 As System.IO.IsolatedStorage.IsolatedStorageException
            'RapidSpell tries but sometimes doesn't load the default main dictionary. If it fails, then it fails.
        Catch ex2 As UnauthorizedAccessException
            'RapidSpell tries but sometimes doesn't load the default main dictionary. If it fails, then it fails.
        End Try
    End Sub


    Public Overrides Sub SetValues(ByVal objDataItem As TestItem)
        ' The cast throws if the data item is not an ItemInstructions.
        Dim instructions As ItemInstructions = CType(objDataItem, ItemInstructions)
        ApplyTextBoxFontsAndColors(instructions.TextFont, instructions.TextColor)
        ' An empty RTF string leaves whatever text the box already holds.
        If instructions.TextRtf1 <> String.Empty Then
            TextInstructions.Rtf = instructions.TextRtf1
        End If

        Me.CheckBoxKeepTogether.Checked = instructions.KeepTogether

    End Sub

    Private Sub ApplyTextBoxFontsAndColors(ByVal newFont As Font, ByVal newColor As Color)
        ' With no font, the colour is skipped as well.
        If newFont Is Nothing Then Exit Sub
        Me.TextInstructions.Font = FontUtilities.GetFontClone(newFont)
        Me.TextInstructions.ForeColor = newColor
    End Sub


    Public Overrides Function GetTextBoxArray() As AYTRichTextBoxPrintControl.RichTextBoxControl()
        ' Bounds of 0 give a one-element array.
        Dim tempArray(0) As AYTRichTextBoxPrintControl.RichTextBoxControl

        tempArray(0) = Me.TextInstructions
        Return tempArray
    End Function

    Private Sub TextInstructions_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextInstructions.GotFocus
        ' The box is recorded as the current one before FocusGained runs, so the base class can
        ' act on it.
        CurrentRichTextBox = CType(sender, AYTRichTextBoxPrintControl.RichTextBoxControl)
        FocusGained()
    End Sub
    Public Overrides Sub SetFocus()
        ' Clearing the selection first means focusing does not leave any text highlighted.
        Me.TextInstructions.SelectionLength = 0
        Me.TextInstructions.Focus()
    End Sub
    Private Sub Panel1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Panel1.Click
        Panel1.Focus()
    End Sub
    Private Sub Panel1_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles Panel1.Scroll
        Panel1.Focus()
    End Sub
    Private Sub Panel1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles Panel1.PreviewKeyDown
        ' Page keys jump straight to the bottom or top of the panel rather than moving by one
        ' page.
        If e.KeyCode = Keys.PageDown Then
            Panel1.VerticalScroll.Value = Panel1.VerticalScroll.Maximum
            Panel1.VerticalScroll.Value = Panel1.VerticalScroll.Maximum
        End If
        If e.KeyCode = Keys.PageUp Then
            Panel1.VerticalScroll.Value = Panel1.VerticalScroll.Minimum
            Panel1.VerticalScroll.Value = Panel1.VerticalScroll.Minimum
        End If
    End Sub
    Public Overrides Sub Close()
        ' Undoes the spell-check registration made in Load.
        RapidSpell1.RemoveTextComponent(TextInstructions)
    End Sub

    Private Sub CheckBoxKeepTogether_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxKeepTogether.CheckedChanged
        ' Toggling keep-together marks the item as changed.
        Me.EventItemChanged()
    End Sub

    Private Sub LabelTipHiddenText_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelTipHiddenText.Click
        MySuperTooltip1.ShowTooltip(LabelTipHiddenText)
    End Sub


End Class
End Namespace
