Imports System.Drawing.Drawing2D
Imports System.IO

Namespace ZallaLor.ValraVo

    ''' <summary>
    ''' Copies, scales and creates images. Every function returns a new image that the caller owns;
    ''' a source of Nothing gives Nothing.
    ''' </summary>
    Module ImageUtilities

        ''' <summary>
        ''' A copy in the source's own format.
        ''' </summary>
        Public Function GetClonedImage(ByVal source As Image) As Image
            If source Is Nothing Then Return Nothing
            Return CType(source.Clone(), Image)
        End Function

        ''' <summary>
        ''' A copy as a new bitmap, which no longer depends on the stream or file the source came
        ''' from.
        ''' </summary>
        Public Function CopyImage(ByVal source As Image) As Image
            If source Is Nothing Then Return Nothing
            Return New Bitmap(source)
        End Function

        ''' <summary>
        ''' The source shrunk to fit in width x height with its proportions kept; a smaller source
        ''' keeps its size. For example, 400 x 200 in a 100 x 100 box gives 100 x 50.
        ''' </summary>
        Public Function GetProportionalThumbnailImage(ByVal source As Image, ByVal width As Integer, ByVal height As Integer) As Image
            If source Is Nothing Then Return Nothing
            Dim scale As Double = Math.Min(1, Math.Min(width / source.Width, height / source.Height))
            Return DrawScaled(source, CInt(source.Width * scale), CInt(source.Height * scale))
        End Function

        ''' <summary>
        ''' The source scaled to the given width, with the height in proportion.
        ''' </summary>
        Public Function ScaleImageToWidth(ByVal source As Image, ByVal width As Integer) As Image
            If source Is Nothing Then Return Nothing
            Return DrawScaled(source, width, CInt(source.Height * width / source.Width))
        End Function

        ''' <summary>
        ''' Decodes an image saved as Base64 text (the form XmlUtilities writes, and the legacy
        ''' files use). Blank or damaged text gives Nothing.
        ''' </summary>
        Public Function ImageFromBase64String(ByVal text As String) As Image
            If String.IsNullOrEmpty(text) OrElse text.Trim().Length = 0 Then Return Nothing
            Try
                ' The stream is left open: GDI+ reads from it for as long as the image lives.
                Return Image.FromStream(New MemoryStream(Convert.FromBase64String(text)))
            Catch ex As Exception When TypeOf ex Is FormatException OrElse TypeOf ex Is ArgumentException
                Return Nothing
            End Try
        End Function

        ''' <summary>
        ''' A white image of the given size (at least 1 x 1).
        ''' </summary>
        Public Function GetBlankImageNoBorder(ByVal width As Integer, ByVal height As Integer) As Image
            Dim blank As New Bitmap(Math.Max(1, width), Math.Max(1, height))
            Using g As Graphics = Graphics.FromImage(blank)
                g.Clear(Color.White)
            End Using
            Return blank
        End Function

        ''' <summary>
        ''' A white image of the given size with a one-pixel black border.
        ''' </summary>
        Public Function GetBlankImageWithBorder(ByVal width As Integer, ByVal height As Integer) As Image
            Dim blank As Image = GetBlankImageNoBorder(width, height)
            Using g As Graphics = Graphics.FromImage(blank)
                g.DrawRectangle(Pens.Black, 0, 0, blank.Width - 1, blank.Height - 1)
            End Using
            Return blank
        End Function

        Private Function DrawScaled(ByVal source As Image, ByVal width As Integer, ByVal height As Integer) As Image
            Dim scaled As New Bitmap(Math.Max(1, width), Math.Max(1, height))
            Using g As Graphics = Graphics.FromImage(scaled)
                g.InterpolationMode = InterpolationMode.HighQualityBicubic
                g.DrawImage(source, 0, 0, scaled.Width, scaled.Height)
            End Using
            Return scaled
        End Function

    End Module

End Namespace
