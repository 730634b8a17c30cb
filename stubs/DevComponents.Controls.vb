' A small stand-in for the DevComponents.DotNetBar.Controls and DevComponents.Editors libraries,
' written from the project's callers: plain WinForms controls with the few members src/ uses.
Imports DevComponents.DotNetBar

Namespace DevComponents.DotNetBar.Controls
    ''' <summary>
    ''' A ComboBox that draws its own items (the designers set an owner-draw DrawMode) and can list
    ''' the installed font families.
    ''' </summary>
    Public Class ComboBoxEx
        Inherits ComboBox
        Public Property Style As eDotNetBarStyle

        Public Sub LoadFonts()
            Items.Clear()
            Using fonts As New Drawing.Text.InstalledFontCollection()
                For Each family As FontFamily In fonts.Families
                    Items.Add(family.Name)
                Next
            End Using
        End Sub

        Protected Overrides Sub OnDrawItem(e As DrawItemEventArgs)
            e.DrawBackground()
            If e.Index >= 0 Then TextRenderer.DrawText(e.Graphics, GetItemText(Items(e.Index)), e.Font, e.Bounds, e.ForeColor,
                TextFormatFlags.Left Or TextFormatFlags.VerticalCenter Or TextFormatFlags.NoPrefix)
            e.DrawFocusRectangle()
            MyBase.OnDrawItem(e)
        End Sub
    End Class

    Public Class DataGridViewX
        Inherits DataGridView
    End Class

    Public Class DataGridViewIntegerInputColumn
        Inherits DataGridViewTextBoxColumn
        Public ReadOnly Property BackgroundStyle As New ElementStyle
        Public Property InputHorizontalAlignment As Editors.eHorizontalAlignment
    End Class

    Public Class TextBoxX
        Inherits TextBox
        Public ReadOnly Property Border As New ElementStyle
    End Class
End Namespace

Namespace DevComponents.Editors
    Public Enum eHorizontalAlignment : Left : End Enum

    ''' <summary>An item of a ComboBoxEx; it shows its Text.</summary>
    Public Class ComboItem
        Public Property Text As String = ""

        Public Overrides Function ToString() As String
            Return Text
        End Function
    End Class
End Namespace
