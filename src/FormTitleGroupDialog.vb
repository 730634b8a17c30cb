' A dialog that edits a title group's display properties in a property grid and shows a live
' preview image. On load the grid is filled from MyTitleGroupProperties, and its edit-button
' events are routed to font editing. Each font edit, grid refresh or default reload calls Build,
' which lays out MyTitleGroup from the current properties and redraws the preview bitmap. Defaults
' are exchanged with the application settings as clones, so the dialog and the stored default
' never share one object.
Option Strict On
Imports System.Drawing.Drawing2D
Imports ZallaLor.ValraVo.Enumerations
Imports ZallaLor.ValraVo.EventArguments
Imports ZallaLor.ValraVo.StudyTools

Namespace ZallaLor.ValraVo
Public Class FormTitleGroupDialog

    Public WithEvents MyPropertyGrid As New TitleGroupPropertyGridCollection

    Private _myTitleGroup As New TitleGroup
    Private _myTitleGroupProperties As New DocumentTitleGroupProperties

    Public Property MyTitleGroup() As TitleGroup
        Get
            Return _myTitleGroup
        End Get
        Set(ByVal value As TitleGroup)
            _myTitleGroup = value
        End Set
    End Property

    Public Property MyTitleGroupProperties() As DocumentTitleGroupProperties
        Get
            Return _myTitleGroupProperties
        End Get
        Set(ByVal value As DocumentTitleGroupProperties)
            _myTitleGroupProperties = value
        End Set
    End Property


    Private Sub FormTitleGroupDialogLoad(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        PanelPropertyGrid.Controls.Add(MyPropertyGrid)
        MyPropertyGrid.LoadProperties(MyTitleGroupProperties)
        ' The handler is attached after LoadProperties, so loading the grid cannot trigger font
        ' editing.
        AddHandler MyPropertyGrid.OnEdit, AddressOf OnEdit
        Me.KeyPreview = True
        ' Builds once so the preview matches the properties just loaded into the grid.
        Build()

    End Sub

    Private Sub OnEdit(ByVal sender As Object, ByVal e As EditEventArgs)
        ' Only edit-button events are acted on; any other property id is ignored here.
        Select Case e.PropertyId
            Case PropertyIdEnumeration.EditButton
                EditFont(e.PropertyName)
        End Select
    End Sub

    ''' <summary>
    ''' The property name selects one of three fonts. The dialog starts from the current font and
    ''' writes back only on OK. An unmatched name shows no dialog but still rebuilds the preview.
    ''' </summary>
    Private Sub EditFont(ByVal propertyName As String)

        Dim myFontDialog As New FormFontDialog
        myFontDialog.HideColorOption = True

        Select Case propertyName

            Case "EditFieldsFont"
                myFontDialog.MyFont = MyTitleGroupProperties.Fields.FieldsFont
                If myFontDialog.ShowDialog = DialogResult.OK Then
                    MyTitleGroupProperties.Fields.FieldsFont = myFontDialog.MyFont
                End If

            Case "EditTitleFont"
                myFontDialog.MyFont = MyTitleGroupProperties.Title.TitleFont
                If myFontDialog.ShowDialog = DialogResult.OK Then
                    MyTitleGroupProperties.Title.TitleFont = myFontDialog.MyFont
                End If

            Case "EditInstructionsFont"
                myFontDialog.MyFont = MyTitleGroupProperties.Instructions.InstructionsFont
                If myFontDialog.ShowDialog = DialogResult.OK Then
                    MyTitleGroupProperties.Instructions.InstructionsFont = myFontDialog.MyFont
                End If
        End Select
        ' These run after every path, including Cancel, so focus returns to the form and the
        ' preview is rebuilt either way.
        myFontDialog.Dispose()
        Me.Focus()
        Build()
    End Sub

    Private Sub Build()
        ' Lays the group out from origin 0,0 with a width of 700 before it is drawn.
        MyTitleGroup.Build(0, 0, 700, MyTitleGroupProperties)
        DrawTitleSection()
    End Sub


    Private Sub DrawTitleSection()

        Dim myStringFormat As New StringFormat
        Dim oldImage As Image = PictureBox.Image
        ' The old image is released only after the new bitmap is assigned, so the picture box
        ' never holds a disposed image.
        PictureBox.Image = New Bitmap(PictureBox.Width, PictureBox.Height, Imaging.PixelFormat.Format24bppRgb)
        If Not oldImage Is Nothing Then oldImage.Dispose()
        Dim g As Graphics = Graphics.FromImage(PictureBox.Image)
        g.Clear(Color.White)
        myStringFormat = StringFormat.GenericDefault
        myStringFormat.FormatFlags = StringFormatFlags.NoClip
        g.TextRenderingHint = Drawing.Text.TextRenderingHint.SystemDefault
        g.SmoothingMode = SmoothingMode.Default
        g.TextContrast = 12
        MyTitleGroup.Draw(g, 1, -10, -10, myStringFormat, True)
        ' Refresh repaints immediately, because the image object's contents changed in place after
        ' it was assigned.
        PictureBox.Refresh()
        If Not g Is Nothing Then g.Dispose()
        If Not myStringFormat Is Nothing Then myStringFormat.Dispose()

    End Sub

    Private Sub MyPropertyGrid_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles MyPropertyGrid.KeyUp
        ' Escape pressed while the grid has focus closes the dialog.
        If e.KeyCode = Keys.Escape Then Close()
    End Sub

    Private Sub MyPropertyGridOnRefresh(ByVal sender As Object, ByVal e As MyEventArgs) Handles MyPropertyGrid.OnRefresh
        Build()
    End Sub

    Private Sub ButtonLoadDefaultClick(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonLoadDefault.Click
        ' Takes a clone so edits made here do not alter the stored default. The grid is cleared
        ' and reloaded because it still holds the replaced object.
        MyTitleGroupProperties = CType(FormWorkspace.AppSettings.DefaultDocumentTitleGroupProperties.Clone, DocumentTitleGroupProperties)
        MyPropertyGrid.Clear()
        MyPropertyGrid.LoadProperties(MyTitleGroupProperties)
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
        ' Stores a clone, so later edits in this dialog do not change the saved default.
        FormWorkspace.AppSettings.DefaultDocumentTitleGroupProperties = CType(MyTitleGroupProperties.Clone, DocumentTitleGroupProperties)
    End Sub
End Class
End Namespace
