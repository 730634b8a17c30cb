Imports System.IO

Namespace ZallaLor.ValraVo
''' <summary>
''' Inserts, changes or removes an item's picture. Set OriginalImage before showing it; after OK,
''' ModifiedImage holds the picture to keep, or Nothing when it was removed. A picture comes from
''' the clipart folder or from any file, and one wider or taller than
''' AppSettings.DefaultImageImportSize is reduced to that size on its longer side. The clipart
''' thumbnails are read once per run, behind FormClipartWait.
''' </summary>
Public Class FormPictureEditor

    Private Const ThumbnailSize As Integer = 64
    Private Shared ReadOnly ImageExtensions() As String = {".bmp", ".emf", ".gif", ".jpg", ".jpeg", ".png", ".tif", ".tiff", ".wmf"}

    ' Thumbnails for ImageElementUtilities.ClipartItems (ClipartItem.ImageIndex); Nothing until
    ' the clipart folder is first read.
    Private Shared s_clipartImages As ImageList

    Private _originalImage As Image
    Private _modifiedImage As Image

    ''' <summary>
    ''' Also becomes ModifiedImage, so OK without a change keeps the picture.
    ''' </summary>
    Public Property OriginalImage() As Image
        Get
            Return _originalImage
        End Get
        Set(ByVal value As Image)
            _originalImage = value
            ModifiedImage = value
        End Set
    End Property

    Public Property ModifiedImage() As Image
        Get
            Return _modifiedImage
        End Get
        Set(ByVal value As Image)
            _modifiedImage = value
        End Set
    End Property

    Public Sub New()

        InitializeComponent()

        ' The saved place is used when it is still on a screen.
        With FormWorkspace.AppSettings.PictureEditorLocationSize
            Dim savedBounds As New Rectangle(.Left, .Top, .Width, .Height)
            If SystemInformation.VirtualScreen.IntersectsWith(savedBounds) Then
                Me.Bounds = savedBounds
            Else
                Me.StartPosition = FormStartPosition.CenterParent
            End If
            If .WindowState = FormWindowState.Maximized Then Me.WindowState = FormWindowState.Maximized
        End With

    End Sub

    Private Sub FormPictureEditor_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Font = FormWorkspace.Font
        ShowImage()
    End Sub

    Private Sub FormPictureEditor_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Dim distance As Integer = FormWorkspace.AppSettings.PictureEditorLocationSize.SplitterDistance
        If distance >= SplitContainer1.Panel1MinSize AndAlso distance <= SplitContainer1.Width - SplitContainer1.Panel2MinSize Then
            SplitContainer1.SplitterDistance = distance
        End If
        LoadClipart()
    End Sub

    Private Sub FormPictureEditor_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        With FormWorkspace.AppSettings.PictureEditorLocationSize
            If Me.WindowState = FormWindowState.Normal Then
                .Left = Me.Left
                .Top = Me.Top
                .Width = Me.Width
                .Height = Me.Height
            End If
            If Me.WindowState = FormWindowState.Maximized Then
                .WindowState = FormWindowState.Maximized
            Else
                .WindowState = FormWindowState.Normal
            End If
            .SplitterDistance = SplitContainer1.SplitterDistance
        End With
    End Sub

    Private Sub ShowImage()
        PictureBoxImage.Image = ModifiedImage
        If ModifiedImage Is Nothing Then
            LabelImageSize.Text = "No picture"
        Else
            LabelImageSize.Text = String.Format("{0} x {1} pixels", ModifiedImage.Width, ModifiedImage.Height)
        End If
    End Sub

#Region " Clipart "

    Private Sub LoadClipart()
        If s_clipartImages Is Nothing Then
            Using waitForm As New FormClipartWait
                waitForm.Location = New Point(Me.Left + (Me.Width - waitForm.Width) \ 2, Me.Top + (Me.Height - waitForm.Height) \ 2)
                waitForm.Show(Me)
                waitForm.Refresh()
                Cursor.Current = Cursors.WaitCursor
                ReadClipartFolder()
                Cursor.Current = Cursors.Default
            End Using
        End If

        ListViewClipart.LargeImageList = s_clipartImages
        ListViewClipart.BeginUpdate()
        For Each clipart As ClipartItem In ImageElementUtilities.ClipartItems
            Dim listItem As New ListViewItem(clipart.FileName, clipart.ImageIndex)
            listItem.Tag = clipart
            ListViewClipart.Items.Add(listItem)
        Next
        ListViewClipart.EndUpdate()
    End Sub

    ''' <summary>
    ''' Lists every picture file in the clipart folder and its subfolders, in path order. Files
    ''' that cannot be opened as pictures are left out.
    ''' </summary>
    Private Shared Sub ReadClipartFolder()
        s_clipartImages = New ImageList
        s_clipartImages.ColorDepth = ColorDepth.Depth32Bit
        s_clipartImages.ImageSize = New Size(ThumbnailSize, ThumbnailSize)
        ImageElementUtilities.ClipartItems.Clear()

        Dim files() As String
        Try
            files = Directory.GetFiles(FileUtilities.AcquireClipartFolder(), "*.*", SearchOption.AllDirectories)
        Catch ex As IOException
            Return
        Catch ex As UnauthorizedAccessException
            Return
        Catch ex As ArgumentException
            Return
        End Try
        Array.Sort(files)

        For Each filePath As String In files
            If Array.IndexOf(ImageExtensions, Path.GetExtension(filePath).ToLowerInvariant()) >= 0 Then
                Try
                    Using picture As Image = Image.FromFile(filePath)
                        s_clipartImages.Images.Add(GetThumbnail(picture))
                    End Using
                    Dim clipart As New ClipartItem
                    clipart.FileName = Path.GetFileNameWithoutExtension(filePath)
                    clipart.FilePath = filePath
                    clipart.ImageIndex = s_clipartImages.Images.Count - 1
                    ImageElementUtilities.ClipartItems.Add(clipart)
                Catch ex As OutOfMemoryException
                    ' GDI+ reports a file it cannot decode this way.
                Catch ex As IOException
                End Try
            End If
        Next
    End Sub

    ''' <summary>
    ''' The picture reduced to fit a square thumbnail and centred on white; small pictures keep
    ''' their size.
    ''' </summary>
    Private Shared Function GetThumbnail(ByVal picture As Image) As Image
        Dim scale As Double = Math.Min(1, Math.Min(ThumbnailSize / picture.Width, ThumbnailSize / picture.Height))
        Dim width As Integer = Math.Max(1, CInt(picture.Width * scale))
        Dim height As Integer = Math.Max(1, CInt(picture.Height * scale))
        Dim thumbnail As New Bitmap(ThumbnailSize, ThumbnailSize)
        Using g As Graphics = Graphics.FromImage(thumbnail)
            g.Clear(Color.White)
            g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
            g.DrawImage(picture, (ThumbnailSize - width) \ 2, (ThumbnailSize - height) \ 2, width, height)
        End Using
        Return thumbnail
    End Function

    Private Sub ListViewClipart_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListViewClipart.SelectedIndexChanged
        If ListViewClipart.SelectedItems.Count > 0 Then
            ImportImage(CType(ListViewClipart.SelectedItems(0).Tag, ClipartItem).FilePath)
        End If
    End Sub

    Private Sub ListViewClipart_ItemActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListViewClipart.ItemActivate
        If ModifiedImage IsNot Nothing Then Me.DialogResult = DialogResult.OK
    End Sub

#End Region

#Region " Import and Remove "

    Private Sub ImportImage(ByVal filePath As String)
        Try
            Using picture As Image = Image.FromFile(filePath)
                ModifiedImage = ScaleToImportSize(picture)
            End Using
        Catch ex As OutOfMemoryException
            ShowInfoMessage(Me, "This file is not a picture that can be opened.")
        Catch ex As IOException
            ShowInfoMessage(Me, ex.Message)
        End Try
        ShowImage()
    End Sub

    ''' <summary>
    ''' A copy that does not hold the file open. With an import size of 800, a 1600 x 1200 picture
    ''' becomes 800 x 600 and a 600 x 1200 one 400 x 800.
    ''' </summary>
    Private Shared Function ScaleToImportSize(ByVal picture As Image) As Image
        Dim maximum As Integer = FormWorkspace.AppSettings.DefaultImageImportSize
        If maximum > 0 AndAlso (picture.Width > maximum OrElse picture.Height > maximum) Then
            Dim width As Integer = maximum
            If picture.Height > picture.Width Then width = Math.Max(1, CInt(picture.Width * maximum / picture.Height))
            Return ImageUtilities.ScaleImageToWidth(picture, width)
        End If
        Return New Bitmap(picture)
    End Function

    Private Sub ButtonFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonFile.Click
        Using openDialog As New OpenFileDialog
            openDialog.Filter = "Image Files (*.bmp;*.emf;*.gif;*.jpg;*.png;*.tif;*.wmf)|*.bmp;*.emf;*.gif;*.jpg;*.jpeg;*.png;*.tif;*.tiff;*.wmf"
            openDialog.InitialDirectory = FileUtilities.AcquireClipartFolder()
            If openDialog.ShowDialog(Me) = DialogResult.OK Then
                ListViewClipart.SelectedItems.Clear()
                ImportImage(openDialog.FileName)
            End If
        End Using
    End Sub

    Private Sub ButtonRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRemove.Click
        ListViewClipart.SelectedItems.Clear()
        ModifiedImage = Nothing
        ShowImage()
    End Sub

#End Region

End Class
End Namespace
