' Holds an optional picture for an answer sheet title group: whether it shows, which side it
' aligns to, and the Image itself. It shows these in a SmartPropertyGrid, hiding several Image
' details, and saves or loads them under a "Picture" XML section through XmlUtilities. The object
' owns whatever Image it holds. Clone gives the copy the result of ImageUtilities.CopyImage
' instead of this object's reference, and Dispose disposes the held Image.
Imports System.Xml.Serialization
Imports System.ComponentModel
Imports VisualHint

Namespace ZallaLor.ValraVo


<Serializable()> Public Class AnswerSheetTitleGroupPicture
    Implements IDisposable, ICloneable

#Region "Declarations"

#Region "PictureVisible - Boolean"
    ''' <summary>
    ''' No initializer, so the picture starts hidden (False).
    ''' </summary>
    Private _pictureVisible As Boolean

    <Browsable(True)> _
    <SmartPropertyGrid.PropertyValueDisplayedAs("", "")> _
    Public Property PictureVisible() As Boolean
        Get
            Return _pictureVisible
        End Get
        Set(ByVal Value As Boolean)
            _pictureVisible = Value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' The picture starts aligned right. The display attribute shows the values to the user as
    ''' "Left" and "Right".
    ''' </summary>
    Private _alignment As Enumerations.AlignmentEnumeration = Enumerations.AlignmentEnumeration.Right
    <Browsable(True)> _
    <SmartPropertyGrid.PropertyValueDisplayedAs("Left", "Right")> _
    Public Property PictureAlign() As Enumerations.AlignmentEnumeration
        Get
            Return _alignment
        End Get
        Set(ByVal value As Enumerations.AlignmentEnumeration)
            _alignment = value
        End Set
    End Property

#Region "Image - Image"
    ''' <summary>
    ''' Starts as Nothing. Any Image assigned here is disposed with this object, so a caller should
    ''' not keep using it after Dispose.
    ''' </summary>
    Private _image As Image
    <SmartPropertyGrid.ForceEditor()> _
    <Browsable(True)> _
    <Editor(GetType(PropertyEditors.EditorPicture), GetType(Drawing.Design.UITypeEditor))> _
    Public Property Image() As Image
        Get
            Return _image
        End Get
        Set(ByVal value As Image)
            _image = value
        End Set
    End Property
#End Region

    Public Sub GetProperties(ByVal propGrid As SmartPropertyGrid.PropertyGrid)

        If (propGrid Is Nothing) Then

            ' Thrown before the category is appended, so a null grid receives no rows.
            Throw New ArgumentNullException("propGrid")

        End If
        Dim propPictureRootCategory As SmartPropertyGrid.PropertyEnumerator = Nothing
        Dim propPicture As SmartPropertyGrid.PropertyEnumerator = Nothing

        propPictureRootCategory = propGrid.AppendRootCategory(1, "Picture")
        propPictureRootCategory.Property.Tag = Enumerations.PropertyTagEnumeration.Category

        'Visible
        propPicture = propGrid.AppendProperty(propPictureRootCategory, 2, "Visible", Me, "PictureVisible", "")
        ' Visible is edited through the registered "checkbox" feel with a checkbox look.
        propPicture.Property.Feel = propGrid.GetRegisteredFeel("checkbox")
        propPicture.Property.Value.Look = New SmartPropertyGrid.PropertyCheckboxLook
        propPicture.Property.Tag = Enumerations.PropertyTagEnumeration.Refresh
        propPicture.Property.Comment = "Determines whether the picture is displayed in the header."

        'Image 
        propPicture = propGrid.AppendProperty(propPictureRootCategory, 1, "Image", Me, "Image", "", _
                                                                New Attribute() {New SmartPropertyGrid.PropertyHideAttribute("Tag"), New SmartPropertyGrid.PropertyHideAttribute("PhysicalDimension"), _
                                                                                    New SmartPropertyGrid.PropertyHideAttribute("PixelFormat"), New SmartPropertyGrid.PropertyHideAttribute("HorizontalResolution"), _
                                                                                    New SmartPropertyGrid.PropertyHideAttribute("VerticalResolution")})
        ' The attribute array above hides the Image's Tag, PhysicalDimension, PixelFormat,
        ' HorizontalResolution and VerticalResolution entries when the Image row is expanded.
        propPicture.Property.Tag = Enumerations.PropertyTagEnumeration.Refresh
        propPicture.Property.Comment = "Selects the image for the title group picture. Press the ellipsis button to open the picture editor."

        'Picture alignment
        propPicture = propGrid.AppendProperty(propPictureRootCategory, 1, "Alignment", Me, "PictureAlign", "")
        ' Alignment uses the registered "list" feel, so the user picks one of the enumeration's
        ' values.
        propPicture.Property.Feel = propGrid.GetRegisteredFeel("list")
        propPicture.Property.Comment = "Specifies the alignment of the picture in the header."
        propPicture.Property.Tag = Enumerations.PropertyTagEnumeration.Refresh

    End Sub

    Public Function WriteProperties(ByVal writer As Xml.XmlTextWriter) As Xml.XmlTextWriter
        If (Not writer Is Nothing) Then
            ' A null writer is returned as Nothing with nothing written.
            writer = XmlUtilities.WriteProperties(writer, Me, "Picture")
        End If
        Return writer
    End Function

    Public Function ReadProperties(ByVal Iterator As Xml.XPath.XPathNodeIterator) As Boolean
        ' Returns True whenever the helper returns normally, regardless of what was read.
        XmlUtilities.ReadProperties(Iterator, Me, "Picture")
        Return True
    End Function
#End Region

#Region "Clone"
    Public Function Clone() As Object Implements System.ICloneable.Clone
        Dim copy As AnswerSheetTitleGroupPicture
        copy = DirectCast(Me.MemberwiseClone(), AnswerSheetTitleGroupPicture)
        ' When there is no Image, the copy keeps Nothing from MemberwiseClone. Otherwise its Image
        ' is replaced, so it does not hold the same reference that this object's Dispose will
        ' dispose.
        If (Not Image Is Nothing) Then
            copy.Image = ImageUtilities.CopyImage(Image)
        End If
        Return copy
    End Function
#End Region

#Region "IDisposable Support"
    Private disposedValue As Boolean ' To detect redundant calls
    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
                ' Only the Image is released, and only on the Dispose() path. The property still
                ' returns the disposed Image afterwards.
                If (Not Image Is Nothing) Then
                    Image.Dispose()
                End If
            End If
        End If
        ' Set on every path, so calling Dispose again disposes nothing further.
        Me.disposedValue = True
    End Sub
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
End Namespace
