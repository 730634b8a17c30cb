' Wraps an Image so that it can be cloned with its own image and disposed. Clone gives the copy
' the result of ImageUtilities.CopyImage rather than the original Image reference, and Dispose
' disposes the held image.
Imports System.Drawing.Imaging

Namespace ZallaLor.ValraVo
Public Class MyImage
    Implements ICloneable
    Implements IDisposable

    Private _image As Image

    Public Property Image() As Image
        Get
            Return Me._image
        End Get
        Set(ByVal Value As Image)
            _image = Value
        End Set
    End Property

    ''' <summary>
    ''' MemberwiseClone also copies disposedValue, so cloning an already disposed wrapper yields a
    ''' clone already marked as disposed. The image reference is then replaced so that the two
    ''' wrappers do not share the Image object.
    ''' </summary>
    Public Function Clone() As Object Implements System.ICloneable.Clone
        Dim newImage As MyImage = CType(Me.MemberwiseClone(), MyImage)
        newImage.Image = ImageUtilities.CopyImage(Me.Image)
        Return newImage
    End Function

    ' IDisposable
    Private disposedValue As Boolean = False        ' To detect redundant calls

    ''' <summary>
    ''' Disposing the wrapper disposes the Image, including one assigned from outside through the
    ''' Image property.
    ''' </summary>
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
                If Me._image IsNot Nothing Then
                    Me._image.Dispose()
                End If
            End If
        End If
        Me.disposedValue = True
    End Sub

#Region " IDisposable Support "
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region
End Class
End Namespace
