Namespace ZallaLor.ValraVo
''' <summary>
''' Picks one colour from a fixed palette, or from the system colour dialog through "More Colors".
''' Set MyColor before showing it; it changes only when the dialog closes with OK.
''' </summary>
Public Class FormColorDialog

    Private Shared ReadOnly PaletteColors() As Color = { _
        Color.Black, Color.DimGray, Color.Gray, Color.DarkGray, Color.Silver, Color.LightGray, Color.WhiteSmoke, Color.White, _
        Color.Maroon, Color.DarkRed, Color.Red, Color.OrangeRed, Color.Orange, Color.Gold, Color.Yellow, Color.LightYellow, _
        Color.DarkGreen, Color.Green, Color.ForestGreen, Color.LimeGreen, Color.Lime, Color.Olive, Color.YellowGreen, Color.PaleGreen, _
        Color.Navy, Color.DarkBlue, Color.Blue, Color.RoyalBlue, Color.DodgerBlue, Color.SteelBlue, Color.DeepSkyBlue, Color.LightBlue, _
        Color.Indigo, Color.Purple, Color.DarkViolet, Color.Magenta, Color.Orchid, Color.Plum, Color.Brown, Color.Chocolate}

    Private _myColor As Color = Color.Black

    Public Property MyColor() As Color
        Get
            Return _myColor
        End Get
        Set(ByVal value As Color)
            _myColor = value
        End Set
    End Property

    Public Sub New()

        InitializeComponent()

        ' One flat swatch button per palette colour, eight to a row; the colour travels in the Tag.
        For Each paletteColor As Color In PaletteColors
            Dim swatch As New Button
            swatch.Size = New Size(22, 22)
            swatch.Margin = New Padding(2)
            swatch.FlatStyle = FlatStyle.Flat
            swatch.FlatAppearance.BorderColor = Color.Gray
            swatch.BackColor = paletteColor
            swatch.Tag = paletteColor
            AddHandler swatch.Click, AddressOf Swatch_Click
            FlowLayoutPanelColors.Controls.Add(swatch)
            If FlowLayoutPanelColors.Controls.Count Mod 8 = 0 Then FlowLayoutPanelColors.SetFlowBreak(swatch, True)
        Next

    End Sub

    Private Sub FormColorDialog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Font = FormWorkspace.Font
        ' Color.Empty (a property whose value was Nothing) shows as black.
        If MyColor.IsEmpty Then MyColor = Color.Black
        PanelSample.BackColor = MyColor
    End Sub

    Private Sub Swatch_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        PanelSample.BackColor = CType(CType(sender, Button).Tag, Color)
    End Sub

    Private Sub ButtonMore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonMore.Click
        Using dialog As New ColorDialog
            dialog.FullOpen = True
            dialog.Color = PanelSample.BackColor
            If dialog.ShowDialog(Me) = DialogResult.OK Then PanelSample.BackColor = dialog.Color
        End Using
    End Sub

    Private Sub ButtonOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOk.Click
        MyColor = PanelSample.BackColor
    End Sub

End Class
End Namespace
