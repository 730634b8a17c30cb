' Edits an answer sheet title group's display properties through a property grid and redraws a
' live preview after each change. On load, the form puts the grid in its panel, fills it from
' TitleGroupProperties, subscribes to its edit events and builds the preview. Grid refreshes, font
' edits and loading defaults all call Build, which lays out TitleGroup from TitleGroupProperties
' and then paints it into the picture box. The title and instructions text captured at load is
' kept apart from the stored defaults, so resetting the styling does not wipe the user's text.
Imports System.Drawing.Text

Namespace ZallaLor.ValraVo
Public Class FormAnswerSheetTitleGroupDialog

#Region "Constructor"
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
    End Sub
#End Region

#Region "Variables"
    Public WithEvents MyPropertyGrid As New AnswerSheetTitleGroupPropertyGridCollection
    Dim m_InstructionsText As String = String.Empty
    Dim m_TitleText As String = String.Empty
    Private _titleGroup As New AnswerSheetTitleGroup
    Private _titleGroupProperties As New AnswerSheetTitleGroupProperties
#End Region

#Region "Properties"
    Public Property TitleGroup() As AnswerSheetTitleGroup
        Get
            Return _titleGroup
        End Get
        Set(ByVal value As AnswerSheetTitleGroup)
            _titleGroup = value
        End Set
    End Property

    Public Property TitleGroupProperties() As AnswerSheetTitleGroupProperties
        Get
            Return _titleGroupProperties
        End Get
        Set(ByVal value As AnswerSheetTitleGroupProperties)
            _titleGroupProperties = value
        End Set
    End Property
#End Region

#Region "Form Events"
    Private Sub FormTitleGroupDialogLoad(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' These texts are captured before any edit so ButtonLoadDefaultClick can put them back
        ' after it replaces every property with the stored defaults.
        m_InstructionsText = TitleGroupProperties.Instructions.InstructionsText
        m_TitleText = TitleGroupProperties.Title.TitleText
        PanelPropertyGrid.Controls.Add(MyPropertyGrid)
        MyPropertyGrid.LoadProperties(TitleGroupProperties)
        ' This handler is attached in code, after the grid is filled, while OnRefresh is wired
        ' declaratively through WithEvents.
        AddHandler MyPropertyGrid.OnEdit, AddressOf OnEdit
        Build()
    End Sub


    Private Sub OnEdit(ByVal sender As Object, ByVal e As ZallaLor.ValraVo.EventArguments.EditEventArgs)
        Select Case e.PropertyId
            ' Edit events for any other property id are ignored; only the edit button opens the
            ' font dialog.
            Case Is = Enumerations.PropertyIdEnumeration.EditButton
                EditFont(e.PropertyName)
        End Select
    End Sub

    Private Sub EditFont(ByVal propertyName As String)
        Dim fd As New FormFontDialog
        ' Only font settings are edited here, so the color choice is hidden.
        fd.HideColorOption = True


        ' The property name picks which of the three fonts to edit. An unrecognized name opens no
        ' dialog but still falls through to dispose, refocus and rebuild.
        Select Case propertyName
            Case Is = "EditFieldsFont"
                fd.MyFont = TitleGroupProperties.Fields.FieldsFont
                ' On cancel, the font is left as it was, but the preview is still rebuilt below.
                If fd.ShowDialog = Windows.Forms.DialogResult.OK Then
                    TitleGroupProperties.Fields.FieldsFont = fd.MyFont
                Else
                    'Else don't change anything
                End If

            Case Is = "EditTitleFont"
                fd.MyFont = TitleGroupProperties.Title.TitleFont
                If fd.ShowDialog = Windows.Forms.DialogResult.OK Then
                    TitleGroupProperties.Title.TitleFont = fd.MyFont
                Else
                    'Else don't change anything
                End If

            Case Is = "EditInstructionsFont"
                fd.MyFont = TitleGroupProperties.Instructions.InstructionsFont
                If fd.ShowDialog = Windows.Forms.DialogResult.OK Then
                    TitleGroupProperties.Instructions.InstructionsFont = fd.MyFont
                Else
                    'Else don't change anything
                End If
        End Select
        fd.Dispose()
        Me.Focus()
        Build()
    End Sub
#End Region

#Region "Build/Draw"
    Private Sub Build()
        ' The layout is always computed at origin 0,0 with a width of 700, whatever size the
        ' picture box is.
        TitleGroup.Build(0, 0, 700, TitleGroupProperties)
        DrawTitleSection()
    End Sub

    Private Sub DrawTitleSection()
        Dim sf As New StringFormat
        ' The old bitmap is disposed only after the new one is assigned, so the picture box never
        ' holds a disposed image.
        Dim oldImage As Image = PictureBox.Image
        ' A new bitmap is allocated on every draw to match the picture box's current size.
        PictureBox.Image = New Bitmap(PictureBox.Width, PictureBox.Height, System.Drawing.Imaging.PixelFormat.Format24bppRgb)
        If Not oldImage Is Nothing Then
            oldImage.Dispose()
        End If
        Dim g As Graphics = Graphics.FromImage(PictureBox.Image)
        g.Clear(Color.White)

        sf = StringFormat.GenericDefault
        sf.FormatFlags = StringFormatFlags.NoClip

        g.TextRenderingHint = Drawing.Text.TextRenderingHint.SystemDefault
        g.SmoothingMode = Drawing2D.SmoothingMode.Default
        ' In GDI+, TextContrast runs from 0 to 12, so this is the highest contrast.
        g.TextContrast = 12
        TitleGroup.Draw(g, 1.0!, -10, -10, sf, True)
        ' Refresh is needed because drawing into the existing Image does not repaint the control
        ' by itself.
        PictureBox.Refresh()

        If Not g Is Nothing Then
            g.Dispose()
        End If

        If Not sf Is Nothing Then
            sf.Dispose()
        End If

    End Sub

#End Region

#Region "Property Grid events"
    Private Sub MyPropertyGridOnRefresh(ByVal sender As Object, ByVal e As EventArguments.MyEventArgs) Handles MyPropertyGrid.OnRefresh
        Build()
    End Sub
#End Region

#Region "Buttons and Toolbar"
    Private Sub ButtonLoadDefaultClick(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonLoadDefault.Click
        ' The defaults are cloned so later edits in this dialog do not change the stored defaults.
        TitleGroupProperties = CType(FormWorkspace.AppSettings.DefaultAnswerSheetTitleGroupProperties.Clone, AnswerSheetTitleGroupProperties)
        'Set the instruction and title text back to what it was before load default
        TitleGroupProperties.Instructions.InstructionsText = m_InstructionsText
        TitleGroupProperties.Title.TitleText = m_TitleText
        ' The grid is cleared before reloading so it shows only the new properties object.
        MyPropertyGrid.Clear()
        MyPropertyGrid.LoadProperties(TitleGroupProperties)
        Build()
    End Sub

    Private Sub ButtonOkClick(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonOk.Click
    End Sub

    Private Sub ToolStripButtonCollapseAllClick(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButtonCollapseAll.Click
        MyPropertyGrid.ExpandAllProperties(False)
    End Sub

    Private Sub ToolStripButtonExpandAllClick(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButtonExpandAll.Click
        MyPropertyGrid.ExpandAllProperties(True)
    End Sub

    Private Sub ButtonMakeDefault_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonMakeDefault.Click
        ' A clone is stored so edits made after this click do not reach the saved default.
        FormWorkspace.AppSettings.DefaultAnswerSheetTitleGroupProperties = CType(TitleGroupProperties.Clone, AnswerSheetTitleGroupProperties)
    End Sub

    Private Sub MyPropertyGrid_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles MyPropertyGrid.KeyUp
        ' Escape pressed while the grid has focus closes the dialog.
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub
#End Region

End Class
End Namespace
