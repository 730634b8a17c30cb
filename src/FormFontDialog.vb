Namespace ZallaLor.ValraVo
''' <summary>
''' Picks a font face, size and style and, unless HideColorOption is set, a colour. MyFont and
''' MyColor are read when the dialog loads and replaced only when it closes with OK, so a
''' cancelled dialog hands back what it was given. A Nothing MyFont (a selection of mixed fonts)
''' starts from the default test font, so OK always yields a font.
''' </summary>
Public Class FormFontDialog

    Private _myFont As Font
    Private _myColor As Color = Color.Black
    Private _hideColorOption As Boolean

    Private m_sampleFont As Font
    Private m_loading As Boolean

    Public Property MyFont() As Font
        Get
            Return _myFont
        End Get
        Set(ByVal value As Font)
            _myFont = value
        End Set
    End Property

    Public Property MyColor() As Color
        Get
            Return _myColor
        End Get
        Set(ByVal value As Color)
            _myColor = value
        End Set
    End Property

    Public Property HideColorOption() As Boolean
        Get
            Return _hideColorOption
        End Get
        Set(ByVal value As Boolean)
            _hideColorOption = value
        End Set
    End Property

    Private Sub FormFontDialog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Font = FormWorkspace.Font
        m_loading = True

        ' The list is sorted; a face name can come more than once.
        For Each family As FontFamily In FontFamily.Families
            If Not ListBoxFont.Items.Contains(family.Name) Then ListBoxFont.Items.Add(family.Name)
        Next

        Dim startFont As Font = MyFont
        If startFont Is Nothing Then startFont = FormWorkspace.AppSettings.DefaultFont
        ' A face that is not installed leaves the first face selected.
        ListBoxFont.SelectedItem = startFont.Name
        If ListBoxFont.SelectedIndex < 0 AndAlso ListBoxFont.Items.Count > 0 Then ListBoxFont.SelectedIndex = 0
        ComboBoxSize.Text = CStr(startFont.Size)
        CheckBoxBold.Checked = startFont.Bold
        CheckBoxItalic.Checked = startFont.Italic
        CheckBoxUnderline.Checked = startFont.Underline

        ButtonColor.Visible = Not HideColorOption
        PanelColor.Visible = Not HideColorOption
        ' Color.Empty (never set) shows as black.
        If MyColor.IsEmpty Then
            PanelColor.BackColor = Color.Black
        Else
            PanelColor.BackColor = MyColor
        End If

        m_loading = False
        UpdateSample()
    End Sub

    ''' <summary>
    ''' Returns Nothing when no face is selected or the size is not a number from 1 to 1638. A
    ''' style the face lacks is swapped for one it has.
    ''' </summary>
    Private Function GetSelectedFont() As Font
        Dim size As Single
        If ListBoxFont.SelectedItem Is Nothing OrElse Not Single.TryParse(ComboBoxSize.Text, size) OrElse size < 1 OrElse size > 1638 Then
            Return Nothing
        End If

        Dim style As FontStyle = FontStyle.Regular
        If CheckBoxBold.Checked Then style = style Or FontStyle.Bold
        If CheckBoxItalic.Checked Then style = style Or FontStyle.Italic
        If CheckBoxUnderline.Checked Then style = style Or FontStyle.Underline

        Dim fontName As String = CStr(ListBoxFont.SelectedItem)
        Try
            Return New Font(fontName, size, style)
        Catch ex As ArgumentException
            Return FontUtilities.GetFontWithSafeStyle(fontName, size, style)
        End Try
    End Function

    Private Sub UpdateSample()
        If m_loading Then Return
        Dim sampleFont As Font = GetSelectedFont()
        If sampleFont Is Nothing Then Return

        LabelSample.Font = sampleFont
        If m_sampleFont IsNot Nothing Then m_sampleFont.Dispose()
        m_sampleFont = sampleFont
        If HideColorOption Then
            LabelSample.ForeColor = Color.Black
        Else
            LabelSample.ForeColor = PanelColor.BackColor
        End If
    End Sub

    Private Sub Selection_Changed(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles ListBoxFont.SelectedIndexChanged, ComboBoxSize.TextChanged, CheckBoxBold.CheckedChanged, _
                CheckBoxItalic.CheckedChanged, CheckBoxUnderline.CheckedChanged
        UpdateSample()
    End Sub

    Private Sub ButtonColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonColor.Click
        Using colorDialog As New FormColorDialog
            colorDialog.MyColor = PanelColor.BackColor
            If colorDialog.ShowDialog(Me) = DialogResult.OK Then
                PanelColor.BackColor = colorDialog.MyColor
                UpdateSample()
            End If
        End Using
    End Sub

    Private Sub ButtonOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOk.Click
        Dim newFont As Font = GetSelectedFont()
        If newFont Is Nothing Then
            ' Keeps the dialog open.
            Me.DialogResult = DialogResult.None
            ShowInfoMessage(Me, "Choose a font and enter a size from 1 to 1638.")
            Return
        End If

        MyFont = newFont
        If Not HideColorOption Then MyColor = PanelColor.BackColor
    End Sub

    Private Sub FormFontDialog_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' The sample font is the label's only; MyFont is a separate instance.
        LabelSample.Font = Me.Font
        If m_sampleFont IsNot Nothing Then m_sampleFont.Dispose()
        m_sampleFont = Nothing
    End Sub

End Class
End Namespace
