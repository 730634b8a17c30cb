' Draws one image as a positioned particle. On a Graphics surface it is scaled by a zoom factor
' and shifted by offsets; on a C1 PDF page it is converted to points. Drawing is skipped when
' Visible is false or no image is set, and an image size that cannot be read falls back to 100 by
' 100. Clone replaces the copied image reference with the result of ImageUtilities.CopyImage, and
' Dispose releases the held image.
Imports System.Drawing.Printing
Imports C1.C1Pdf

Namespace ZallaLor.ValraVo
   <Serializable()> _
   Public Class Picture : Inherits Particle : Implements ICloneable
#Region "Variables"
      ''' <summary>
      ''' Released in Dispose; Clone gives the copy the result of ImageUtilities.CopyImage instead
      ''' of this reference.
      ''' </summary>
      Private _objImage As Image
      Private _visible As Boolean = True
      Private _left As Integer
      Private _top As Integer
      Private _alignment As String = "Top Left"
#End Region

#Region "Class Properties"
      Public Property Image() As Image
         Get
            Return (_objImage)
         End Get
         Set(ByVal Value As Image)
            _objImage = Value
         End Set
      End Property

      Public Property Visible() As Boolean
         Get
            Return (_visible)
         End Get
         Set(ByVal Value As Boolean)
            _visible = Value
         End Set
      End Property

      Public Property Left() As Integer
         Get
            Return _left
         End Get
         Set(ByVal Value As Integer)
            _left = Value
         End Set
      End Property

      Public Property Top() As Integer
         Get
            Return _top
         End Get
         Set(ByVal Value As Integer)
            _top = Value
         End Set
      End Property

      Public Property Alignment() As String
         Get
            Return (_alignment)
         End Get
         Set(ByVal Value As String)
            _alignment = Value
         End Set
      End Property
#End Region

#Region "Class Methods"

      ''' <summary>
      ''' Same drawing as the override, for callers that have no string format or key flag to pass.
      ''' </summary>
      Public Overloads Sub Draw(ByVal myGraphics As Graphics, ByVal zoom As Single, ByVal leftOffset As Integer, ByVal topOffset As Integer)
         If Not Visible Then Exit Sub
         If (Image Is Nothing) Then Exit Sub
         Dim pageX, pageY, visibleWidth, visibleHeight As Integer
         Dim strDestinationRect As RectangleF
         Dim imageWidth As Integer
         Dim imageHeight As Integer
         Try
            ' If the size cannot be read, 100 is used so a destination rectangle can still be
            ' built; DrawImage may still fail, and that failure is caught below.
            imageWidth = Image.Width
         Catch ex As ArgumentException
            imageWidth = 100
         End Try
         Try
            imageHeight = Image.Height
         Catch ex As ArgumentException
            imageHeight = 100
         End Try
         ' The source rectangle covers the whole image in pixels, so the full image is scaled into
         ' the destination.
         Dim strSourceRect As New RectangleF(0, 0, imageWidth, imageHeight)

         ' Position and size are scaled by zoom, shifted by the offsets and stored as whole
         ' numbers. Example: Left 200, zoom 1.5 and leftOffset 50 give 250, and an image 80 pixels
         ' wide is drawn 120 wide.
         pageX = ((Left * zoom) - leftOffset)
         pageY = ((Top * zoom) - topOffset)
         visibleWidth = (imageWidth * zoom)
         visibleHeight = (imageHeight * zoom)
         strDestinationRect = New RectangleF(pageX, pageY, visibleWidth, visibleHeight)
         Try
            myGraphics.DrawImage(Image, strDestinationRect, strSourceRect, GraphicsUnit.Pixel)
         Catch ex As ArgumentNullException
         Catch ex As System.Runtime.InteropServices.ExternalException
         End Try
      End Sub

      Public Overrides Sub Draw(ByVal myGraphics As Graphics, ByVal zoom As Single, ByVal leftOffset As Integer, ByVal topOffset As Integer, ByVal objStringFormat As StringFormat, ByVal key As Boolean, ByVal drawToPrinter As Boolean)
         If Not Visible Then Exit Sub
         If (Image Is Nothing) Then Exit Sub
         Dim pageX, pageY, visibleWidth, visibleHeight As Integer
         Dim strDestinationRect As RectangleF
         Dim imageWidth As Integer
         Dim imageHeight As Integer
         Try
            imageWidth = Image.Width
         Catch ex As ArgumentException
            imageWidth = 100
         End Try
         Try
            imageHeight = Image.Height
         Catch ex As ArgumentException
            imageHeight = 100
         End Try
         Dim strSourceRect As New RectangleF(0, 0, imageWidth, imageHeight)

         pageX = ((Left * zoom) - leftOffset)
         pageY = ((Top * zoom) - topOffset)
         visibleWidth = (imageWidth * zoom)
         visibleHeight = (imageHeight * zoom)
         strDestinationRect = New RectangleF(pageX, pageY, visibleWidth, visibleHeight)
         ' Errors from DrawImage are swallowed, so one failing image leaves a gap instead of
         ' stopping the rest of the column.
         Try
            myGraphics.DrawImage(Image, strDestinationRect, strSourceRect, GraphicsUnit.Pixel)
         Catch ex As ArgumentNullException
         Catch ex As System.Runtime.InteropServices.ExternalException
         Catch ex As System.ArgumentException
         End Try
      End Sub

      Public Overrides Sub DrawPdf(ByVal pdf As C1PdfDocument, ByVal key As Boolean, ByVal objStringFormat As StringFormat)
         If Not Visible Then Exit Sub
         If (Image Is Nothing) Then Exit Sub

         ' Drawing uses the object returned by ImageUtilities.CopyImage, which is disposed in
         ' Finally whether or not DrawImage succeeds.
         Dim objImage As Image = ImageUtilities.CopyImage(Image)

         Dim imageWidth As Integer
         Dim imageHeight As Integer
         Try
            imageWidth = objImage.Width
         Catch ex As ArgumentException
            imageWidth = 100
         End Try
         Try
            imageHeight = objImage.Height
         Catch ex As ArgumentException
            imageHeight = 100
         End Try
         Dim strSourceRect As New RectangleF(0, 0, imageWidth, imageHeight)

         ' No zoom or offsets apply here; Left, Top and the pixel size all pass through
         ' Utilities.ToPoints for the PDF page.
         Dim pageX As Single = Utilities.ToPoints(Left)
         Dim pageY As Single = Utilities.ToPoints(Top)
         Dim visibleWidth As Single = Utilities.ToPoints(imageWidth)
         Dim visibleHeight As Single = Utilities.ToPoints(imageHeight)
         Dim strDestinationRect As RectangleF = New RectangleF(pageX, pageY, visibleWidth, visibleHeight)
         Try
            pdf.DrawImage(objImage, strDestinationRect)
         Catch ex As ArgumentNullException
         Catch ex As System.Runtime.InteropServices.ExternalException
         Finally
            objImage.Dispose()
         End Try
      End Sub

#End Region

#Region "Interfaces"

      ''' <summary>
      ''' Uses the disposedValue field declared below, and disposes the image only on the explicit
      ''' path.
      ''' </summary>
      Protected Overrides Sub Dispose(ByVal disposing As Boolean)
         If Not Me.disposedValue Then
            If disposing Then
               If Not _objImage Is Nothing Then
                  _objImage.Dispose()
               End If
            End If
         End If
         Me.disposedValue = True
      End Sub

      Dim disposedValue As Boolean = False        ' To detect redundant calls

      Function Clone() As Object Implements System.ICloneable.Clone
         Dim objClone As Picture

         ' MemberwiseClone copies every field into a new Picture, including the key flags, the
         ' position and the image reference.
         objClone = CType(MyBase.MemberwiseClone(), Picture)

         ' The copied image reference is replaced with a CopyImage result; a Nothing image stays
         ' Nothing.
         If Not (Me.Image Is Nothing) Then
            objClone.Image = ImageUtilities.CopyImage(Me.Image)
         End If

         Return objClone
      End Function
#End Region

   End Class
End Namespace
