Imports System.ComponentModel
Imports ZallaLor.ValraVo
Imports VisualHint.SmartPropertyGrid
Imports System.Drawing.Imaging
Imports System.Xml
Imports System.Xml.XPath

Namespace ZallaLor.ValraVo

    ''' <summary>
    ''' Settings for the header picture: visibility, alignment and the image. Unlike the other
    ''' header groups, Clone copies the image itself.
    ''' </summary>
    <Serializable()> Public Class TitleGroupPicture
        Implements IDisposable, ICloneable
        '******************************************************************
        'Class:			TitleGroupPicture
        'Description:	Properties for the picture for the header
        'Inherits:		Object, ICloneable, IDisposable
        'Implements:	ICloneable, IDisposable
        '
        'Modification history:
        '
        'Date		By		Reason
        '11/12/05	        Initial code
        '******************************************************************

#Region " Property Variables "

        Private _pictureVisible As Boolean = True
        ''' <summary>
        ''' The picture is right-aligned by default. The grid shows the two choices as "Left" and
        ''' "Right".
        ''' </summary>
        Private _alignment As Enumerations.AlignmentEnumeration = Enumerations.AlignmentEnumeration.Right
        ''' <summary>
        ''' This object owns the image; Clone makes a separate copy, and Dispose releases it.
        ''' </summary>
        Private _image As Image

#End Region

#Region " Properties "

        <Browsable(True)> _
        <PropertyValueDisplayedAsAttribute(New String() {"No", "Yes"})> _
        Public Property PictureVisible() As Boolean
            '******************************************************************
            'Procedure:		PictureVisible
            'Description:	Property idx 100001 TitleGroupPicture - Visible
            'Parameters:	[in, out] PictureVisible
            'Returns:		PictureVisible
            '
            'Modification history:
            '
            'Date		By		Reason
            '1/7/06             Initial code
            '******************************************************************
            Get
                Return _pictureVisible
            End Get
            Set(ByVal value As Boolean)
                _pictureVisible = value
            End Set
        End Property

        <Browsable(True)> _
        <PropertyValueDisplayedAsAttribute(New String() {"Left", "Right"})> _
        Public Property PictureAlign() As Enumerations.AlignmentEnumeration
            '******************************************************************
            'Procedure:		PictureAlign
            'Description:	Property idx 100002 TitleGroupPicture - Alignment
            'Parameters:	[in, out] PictureAlign
            'Returns:		PictureAlign
            '
            'Modification history:
            '
            'Date		By		Reason
            '1/7/06             Initial code
            '******************************************************************
            Get
                Return _alignment
            End Get
            Set(ByVal value As Enumerations.AlignmentEnumeration)
                _alignment = value
            End Set
        End Property

        ''' <summary>
        ''' The setter only stores the reference and does not dispose the previous image.
        ''' </summary>
        <ForceEditor()> _
        <Browsable(True)> _
        <Editor(GetType(PropertyEditors.EditorPicture), _
            GetType(System.Drawing.Design.UITypeEditor))> _
        Public Property Image() As Image
            '******************************************************************
            'Procedure:		Image
            'Description:	Property idx 100003 TitleGroupPicture - Image
            'Parameters:	[in, out] Image
            'Returns:		Image
            '
            'Modification history:
            '
            'Date		By		Reason
            '12/19/05			gg00035 Fix picture line and box sizing
            '******************************************************************
            Get
                Return _image
            End Get
            Set(ByVal value As Image)
                _image = value
            End Set
        End Property

#End Region

#Region " Methods "

        ''' <summary>
        ''' Builds the "Picture" category. The row names passed as strings must match the property
        ''' names here.
        ''' </summary>
        Public Sub GetProperties(ByVal propGrid As PropertyGrid)
            '******************************************************************
            'Procedure:		GetProperties
            'Description:	Retrieves the properties of the object.
            'Parameters:	[in] propGrid
            'Returns:		Nothing
            '
            'Modification history:
            '
            'Date		By		Reason
            '1/10/06    		Initial code
            '******************************************************************
            Dim objParent As PropertyEnumerator = Nothing
            Dim objProperty As PropertyEnumerator = Nothing
            '
            If propGrid Is Nothing Then Throw New ArgumentNullException("propGrid")
            '
            ' Create the root category.
            objParent = propGrid.AppendRootCategory(1, "Picture")
            objParent.Property.Tag = Enumerations.PropertyTagEnumeration.Category
            'Append the picture visible property and tab order.
            objProperty = propGrid.AppendProperty(objParent, 2, "Visible", _
                                                  Me, "PictureVisible", "")
            objProperty.Property.Feel = propGrid.GetRegisteredFeel("checkbox")
            objProperty.Property.Value.Look = New PropertyCheckboxLook
            objProperty.Property.Tag = Enumerations.PropertyTagEnumeration.Refresh
            objProperty.Property.Comment = "Determines whether the picture is displayed in the header."
            'Append the image property with bound properties to the grid.
            objProperty = propGrid.AppendProperty(objParent, 1, "Image", Me, _
                                                  "Image", "", New Attribute() {New PropertyHideAttribute("Tag"), _
                                                  New PropertyHideAttribute("PhysicalDimension"), _
                                                  New PropertyHideAttribute("PixelFormat"), _
                                                  New PropertyHideAttribute("HorizontalResolution"), _
                                                  New PropertyHideAttribute("VerticalResolution")})
            objProperty.Property.Tag = Enumerations.PropertyTagEnumeration.Refresh
            objProperty.Property.Comment = "Selects the image for the title group picture. Press the ellipsis button to open the picture editor."
            'Append the picture align property and tab order.
            objProperty = propGrid.AppendProperty(objParent, 1, "Alignment", Me, _
                                                  "PictureAlign", "")
            ' The "list" feel offers the alignment choices as a drop-down.
            objProperty.Property.Feel = propGrid.GetRegisteredFeel("list")
            objProperty.Property.Comment = "Specifies the alignment of the picture in the header."
            objProperty.Property.Tag = Enumerations.PropertyTagEnumeration.Refresh
            '
        End Sub

        ''' <summary>
        ''' The image field has no initializer, so Image is always Nothing here and a new object
        ''' always starts with the resource picture.
        ''' </summary>
        Public Sub New()
            '******************************************************************
            'Procedure:		New 
            'Description:	Generates a new TitleGroupPicture object
            'Parameters:	None
            'Returns:		Nothing
            '
            'Modification history:
            '
            'Date		By		Reason
            '11/12/05			Initial code
            '******************************************************************
            If Me.Image Is Nothing Then
                'Provide a default picture
                Me.Image = My.Resources.ST100024
            End If
        End Sub

        ''' <summary>
        ''' Returns the given writer; when it is Nothing, nothing is written. "Picture" must match
        ''' the name ReadProperties uses.
        ''' </summary>
        Public Function WriteProperties(ByVal writer As XmlTextWriter) As XmlTextWriter
            '******************************************************************
            'Procedure:		WriteProperties
            'Description:	Writes properties of the object
            'Parameters:	[in] writer
            'Returns:		XmlTextWriter
            '
            'Modification history:
            '
            'Date		By		Reason
            '11/12/05			Initial code
            '******************************************************************
            If Not writer Is Nothing Then
                writer = XmlUtilities.WriteProperties(writer, Me, "Picture")
            End If

            Return writer
        End Function

        ''' <summary>
        ''' Returns True whatever is read.
        ''' </summary>
        Public Function ReadProperties(ByVal iterator As XPathNodeIterator) As Boolean
            '******************************************************************
            'Procedure:		ReadProperties
            'Description:	Reads properties of the object
            'Parameters:	[in] iterator
            'Returns:		Boolean
            '
            'Modification history:
            '
            'Date		By		Reason
            '11/12/05			Initial code
            '******************************************************************
            XmlUtilities.ReadProperties(iterator, Me, "Picture")
            Return True
        End Function

#End Region

#Region "ICloneable implementation"

        Public Function Clone() As Object Implements ICloneable.Clone
            '******************************************************************
            'Procedure:		Clone
            'Description:	Performs a deep clone
            'Parameters:	None
            'Returns:		New TitleGroupPicture object
            '
            'Modification history:
            '
            'Date		By		Reason
            '11/12/05			Initial code
            '******************************************************************
            Dim newPicture As TitleGroupPicture = DirectCast(Me.MemberwiseClone(), TitleGroupPicture)
            ' The image is cloned so each object owns its own image, and disposing one never
            ' disposes the image of the other. Visibility and alignment are value types and copied
            ' by the memberwise clone.
            If Me.Image IsNot Nothing Then
                newPicture.Image = ImageUtilities.GetClonedImage(Me.Image)
            End If
            Return newPicture
        End Function

#End Region

#Region " IDisposable Support "

        Private disposedValue As Boolean = False        ' To detect redundant calls

        ' IDisposable
        Protected Overridable Sub Dispose(ByVal disposing As Boolean)
            ' Repeated Dispose calls do nothing.
            If Not Me.disposedValue Then
                If disposing Then
                    ' Releases only the image currently assigned; an image replaced earlier
                    ' through the setter is not released here.
                    If Me.Image IsNot Nothing Then
                        Me.Image.Dispose()
                    End If
                End If
            End If
            Me.disposedValue = True
        End Sub

#Region " IDisposable Support "
        ' Do not change or add Overridable to these methods.
        ' Put cleanup code in Dispose(ByVal disposing As Boolean).
        Public Sub Dispose() Implements IDisposable.Dispose
            Dispose(True)
            GC.SuppressFinalize(Me)
        End Sub
#End Region

#End Region

    End Class

End Namespace
