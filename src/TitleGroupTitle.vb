Imports System.ComponentModel
Imports ZallaLor.ValraVo
Imports VisualHint.SmartPropertyGrid
Imports System.Xml
Imports System.Xml.XPath

Namespace ZallaLor.ValraVo

    ''' <summary>
    ''' Settings for the header title: its text, font and color. Each is a property, so the grid and
    ''' the XML helpers can bind to it by name.
    ''' </summary>
    <Serializable()> Public Class TitleGroupTitle
        Implements IDisposable, ICloneable
        '******************************************************************
        'Class:			TitleGroupTitle
        'Description:	Properties for the title of the header
        'Inherits:		Object, ICloneable, IDisposable
        'Implements:	ICloneable, IDisposable
        '
        'Modification history:
        '
        'Date		By		Reason
        '1/11/06			Initial code
        '******************************************************************

#Region " Property Variables "

        ''' <summary>
        ''' Default title text for a new header.
        ''' </summary>
        Private _titleText As String = "Test"
        ''' <summary>
        ''' Filled in by the constructor through TitleFont, so it is not empty on a new object.
        ''' </summary>
        Private _editTitleFont As String = String.Empty
        ''' <summary>
        ''' Owned by this object and disposed in Dispose.
        ''' </summary>
        Private _titleFont As Font
        Private _titleColor As Color = Color.Black

#End Region

#Region " Properties "

        ''' <summary>
        ''' The setter stores Nothing and empty text without checks.
        ''' </summary>
        <Browsable(True)> _
        Public Property TitleText() As String
            '******************************************************************
            'Procedure:		TitleText
            'Description:	Property idx 100004 TitleGroupTitle - Text
            'Parameters:	[in, out] TitleText
            'Returns:		TitleText
            '
            'Modification history:
            '
            'Date		By		Reason
            '1/10/06            Initial code
            '******************************************************************
            Get
                Return _titleText
            End Get
            Set(ByVal value As String)
                _titleText = value
            End Set
        End Property

        ''' <summary>
        ''' Grid text for TitleFont, for example "Arial, 24, Regular". It is written only by the
        ''' TitleFont setter; setting it directly does not change the font.
        ''' </summary>
        Public Property EditTitleFont() As String
            '******************************************************************
            'Procedure:		EditTitleFont
            'Description:	General properties affecting all screens LabelForeColor
            'Parameters:	[in, out] EditTitleFont
            'Returns:		EditTitleFont
            '
            'Modification history:
            '
            'Date		By		Reason
            '1/11/06			Initial code
            'Construct a string from the font provided by the font dialog
            'Font name, size, style
            '******************************************************************
            Get
                Return _editTitleFont
            End Get
            Set(ByVal value As String)
                _editTitleFont = value
            End Set
        End Property

        <Browsable(True)> _
        Public Property TitleFont() As Font
            '******************************************************************
            'Procedure:		TitleFont
            'Description:	Property idx 100008 TitleGroupTitle - Font
            'Parameters:	[in, out] TitleFont
            'Returns:		TitleFont
            '
            'Modification history:
            '
            'Date		By		Reason
            '12/20/05	        Altered to inherit from basic settings object
            '******************************************************************
            Get
                Return _titleFont
            End Get
            Set(ByVal value As Font)
                _titleFont = value
                ' Clears the description when the font is Nothing, so the grid never shows a
                ' removed font.
                If _titleFont IsNot Nothing Then
                    Me.EditTitleFont = _titleFont.Name _
                            & ", " & _titleFont.Size _
                            & ", " & _titleFont.Style.ToString
                Else
                    Me.EditTitleFont = String.Empty
                End If
            End Set
        End Property

        <ForceEditor()> _
        <Browsable(True)> _
        <Editor(GetType(PropertyEditors.EditorColorPicker), GetType(System.Drawing.Design.UITypeEditor))> _
        Public Property TitleColor() As Color
            '******************************************************************
            'Procedure:		TitleColor
            'Description:	Property idx 100009 TitleGroupTitle - Font Color
            'Parameters:	[in, out] TitleColor
            'Returns:		TitleColor
            '
            'Modification history:
            '
            'Date		By		Reason
            '12/19/05			gg00043 Fix gallery bug
            '******************************************************************
            Get
                Return _titleColor
            End Get
            Set(ByVal value As Color)
                _titleColor = value
            End Set
        End Property

#End Region

#Region " Methods "

        ''' <summary>
        ''' Builds the "Title" category. The string names passed to AppendProperty must match the
        ''' property names here.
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
            objParent = propGrid.AppendRootCategory(1, "Title")
            objParent.Property.Tag = Enumerations.PropertyTagEnumeration.Category
            'Append the test title and test title tab order.
            objProperty = propGrid.AppendProperty(objParent, 1, "Text", Me, "TitleText", "")
            objProperty.Property.Tag = Enumerations.PropertyTagEnumeration.Refresh
            objProperty.Property.Comment = "Sets the text for the title field."
            'Append the font property with bound properties to the grid.
            objProperty = propGrid.AppendProperty(objParent, 6, "Font", Me, "EditTitleFont", "")
            objProperty.Property.Feel = propGrid.GetRegisteredFeel("editbutton")
            objProperty.Property.Tag = Enumerations.PropertyTagEnumeration.Refresh
            objProperty.Property.Comment = "The font used to display the title. Press the ellipsis button to display the font selection dialog. Maximum font size is 99 points."
            'Append the color property with bound properties to the grid.
            objProperty = propGrid.AppendProperty(objParent, 1, "Color", Me, "TitleColor", "")
            objProperty.Property.Tag = Enumerations.PropertyTagEnumeration.Refresh
            objProperty.Property.Comment = "Specifies the color used to display the title. Press the ellipsis button to display the color selection dialog."
            '
        End Sub

        ''' <summary>
        ''' Goes through TitleFont so that EditTitleFont is set together with the font.
        ''' </summary>
        Public Sub New()
            '******************************************************************
            'Procedure:		Sub New
            'Description:	Initializes a new TitleGroupTitle object.
            'Parameters:	None
            'Returns:		Nothing
            '
            'Modification history:
            '
            'Date		By		Reason
            '1/10/06    		Initial code
            '******************************************************************
            Me.TitleFont = FontUtilities.GetInitialDefaultFont(24)
        End Sub

        ''' <summary>
        ''' With a Nothing writer, nothing is written and Nothing is returned. "Title" must match
        ''' the name ReadProperties reads.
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
            '1/10/06    		Initial code
            '******************************************************************
            If Not writer Is Nothing Then
                writer = XmlUtilities.WriteProperties(writer, Me, "Title")
            End If

            Return writer
        End Function

        ''' <summary>
        ''' Always returns True.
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
            '1/10/06    		Initial code
            '******************************************************************
            XmlUtilities.ReadProperties(iterator, Me, "Title")
            Return True
        End Function

#End Region

#Region "ICloneable implementation"

        ''' <summary>
        ''' Memberwise copy. The Font is copied too, so the clone owns its own Font instance; the text
        ''' and color are independent.
        ''' </summary>
        Public Function Clone() As Object Implements ICloneable.Clone
            '******************************************************************
            'Procedure:		Clone
            'Description:	Performs a memberwise clone
            'Parameters:	None
            'Returns:		New TitleGroupTitle object
            '
            'Modification history:
            '
            'Date		By		Reason
            '1/10/06    		Initial code
            '******************************************************************
            Dim newTitle As TitleGroupTitle = DirectCast(Me.MemberwiseClone(), TitleGroupTitle)
            If _titleFont IsNot Nothing Then
                newTitle.TitleFont = DirectCast(_titleFont.Clone(), Font)
            End If
            Return newTitle
        End Function

#End Region

#Region " IDisposable Support "

        Private disposedValue As Boolean = False        ' To detect redundant calls

        ' IDisposable
        Protected Overridable Sub Dispose(ByVal disposing As Boolean)
            ' Ignores repeated Dispose calls.
            If Not Me.disposedValue Then
                If disposing Then
                    If Me.TitleFont IsNot Nothing Then
                        Me.TitleFont.Dispose()
                    End If
                End If
            End If
            ' Set even when disposing is False.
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
