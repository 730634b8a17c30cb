Imports System.ComponentModel
Imports ZallaLor.ValraVo
Imports VisualHint.SmartPropertyGrid
Imports System.Xml
Imports System.Xml.XPath

Namespace ZallaLor.ValraVo

    ''' <summary>
    ''' Settings for the four corner fields of the header, sharing one font and one color. Every
    ''' value is a property, because the property grid rows and the XML helpers reach it by name.
    ''' </summary>
    <Serializable()> Public Class TitleGroupFields
        Implements IDisposable, ICloneable
        '******************************************************************
        'Class:			TitleGroupFields
        'Description:	Properties for the fields for the header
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
        ''' Default texts for a new header. The text is stored as given, and this class never
        ''' expands the angle-bracket tokens in the defaults.
        ''' </summary>
        Private _field1 As String = "Name:"
        Private _field2 As String = "Class:"
        Private _field3 As String = "<D>"
        Private _field4 As String = "Total Possible Marks: <m>"
        ''' <summary>
        ''' Starts empty, but the constructor assigns FieldsFont, whose setter fills this in. A new
        ''' object therefore always holds a matching description.
        ''' </summary>
        Private _editFieldsFont As String = String.Empty
        ''' <summary>
        ''' This object owns the font and disposes it in Dispose.
        ''' </summary>
        Private _fieldsFont As Font
        Private _fieldsColor As Color = Color.Black

#End Region

#Region " Properties "

        ''' <summary>
        ''' The four field setters store any value as it is, including Nothing or an empty string.
        ''' </summary>
        <Browsable(True)> _
        Public Property Field1() As String
            '******************************************************************
            'Procedure:		Field1
            'Description:	Property idx 100010 TitleGroupFields - Top Left
            'Parameters:	[in, out] Field1
            'Returns:		Field1
            '
            'Modification history:
            '
            'Date		By		Reason
            '1/10/06            Initial code
            '******************************************************************
            Get
                Return _field1
            End Get
            Set(ByVal value As String)
                _field1 = value
            End Set
        End Property

        <Browsable(True)> _
        Public Property Field2() As String
            '******************************************************************
            'Procedure:		Field2
            'Description:	Property idx 100011 TitleGroupFields - Top Right
            'Parameters:	[in, out] Field2
            'Returns:		Field2
            '
            'Modification history:
            '
            'Date		By		Reason
            '1/10/06            Initial code
            '******************************************************************
            Get
                Return _field2
            End Get
            Set(ByVal value As String)
                _field2 = value
            End Set
        End Property

        <Browsable(True)> _
        Public Property Field3() As String
            '******************************************************************
            'Procedure:		Field3
            'Description:	Property idx 100012 TitleGroupFields - Bottom Left
            'Parameters:	[in, out] Field3
            'Returns:		Field3
            '
            'Modification history:
            '
            'Date		By		Reason
            '1/11/06			Initial code
            '******************************************************************
            Get
                Return _field3
            End Get
            Set(ByVal value As String)
                _field3 = value
            End Set
        End Property

        <Browsable(True)> _
        Public Property Field4() As String
            '******************************************************************
            'Procedure:		Field4
            'Description:	Property idx 100013 TitleGroupFields - Bottom Right
            'Parameters:	[in, out] Field4
            'Returns:		Field4
            '
            'Modification history:
            '
            'Date		By		Reason
            '1/11/06			Initial code
            '******************************************************************
            Get
                Return _field4
            End Get
            Set(ByVal value As String)
                _field4 = value
            End Set
        End Property

        ''' <summary>
        ''' Text form of FieldsFont, shown in the grid's Font row. Only the FieldsFont setter keeps
        ''' the two in step; assigning this string directly leaves FieldsFont unchanged.
        ''' </summary>
        Public Property EditFieldsFont() As String
            '******************************************************************
            'Procedure:		EditFieldsFont
            'Description:	General properties affecting all screens LabelForeColor
            'Parameters:	[in, out] EditFieldsFont
            'Returns:		EditFieldsFont
            '
            'Modification history:
            '
            'Date		By		Reason
            '1/10/06    		Initial code
            'Construct a string from the font provided by the font dialog
            'Font name, size, style
            '******************************************************************
            Get
                Return _editFieldsFont
            End Get
            Set(ByVal value As String)
                _editFieldsFont = value
            End Set
        End Property

        <Browsable(True)> _
        Public Property FieldsFont() As Font
            '******************************************************************
            'Procedure:		FieldsFont
            'Description:	Property idx 100018 TitleGroupFields - Font
            'Parameters:	[in, out] FieldsFont
            'Returns:		FieldsFont
            '
            'Modification history:
            '
            'Date		By		Reason
            '12/20/05	        Altered to inherit from basic settings object
            '******************************************************************
            Get
                Return _fieldsFont
            End Get
            Set(ByVal value As Font)
                _fieldsFont = value
                ' A Nothing font clears the description to empty, so the old font's text does not
                ' linger.
                If _fieldsFont IsNot Nothing Then
                    ' Example: 12-point Arial regular gives "Arial, 12, Regular". The size is a
                    ' Single converted with the current culture, so 10.5 may show a comma
                    ' separator. Combined styles give names such as "Bold, Italic", so the text
                    ' can hold more than three comma-separated parts.
                    Me.EditFieldsFont = _fieldsFont.Name _
                            & ", " & _fieldsFont.Size _
                            & ", " & _fieldsFont.Style.ToString
                Else
                    Me.EditFieldsFont = String.Empty
                End If
            End Set
        End Property

        ''' <summary>
        ''' Edited in the grid through EditorColorPicker. The setter itself accepts any Color,
        ''' including Color.Empty.
        ''' </summary>
        <ForceEditor()> _
        <Browsable(True)> _
        <Editor(GetType(PropertyEditors.EditorColorPicker), GetType(System.Drawing.Design.UITypeEditor))> _
        Public Property FieldsColor() As Color
            '******************************************************************
            'Procedure:		FieldsColor
            'Description:	Property idx 100019 TitleGroupFields - Font Color
            'Parameters:	[in, out] FieldsColor
            'Returns:		FieldsColor
            '
            'Modification history:
            '
            'Date		By		Reason
            '12/19/05			gg00043 Fix gallery bug
            '******************************************************************
            Get
                Return _fieldsColor
            End Get
            Set(ByVal value As Color)
                _fieldsColor = value
            End Set
        End Property

#End Region

#Region " Methods "

        ''' <summary>
        ''' Adds a "Fields" category to the grid, with one row per property, bound by the name given
        ''' as a string. Renaming a property without changing its string here breaks that row. Rows
        ''' appear in the order they are appended.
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
            objParent = propGrid.AppendRootCategory(1, "Fields")
            objParent.Property.Tag = Enumerations.PropertyTagEnumeration.Category
            'Append fields and fields tab order.
            objProperty = propGrid.AppendProperty(objParent, 1, "Top Left", Me, "Field1", "")
            objProperty.Property.Tag = Enumerations.PropertyTagEnumeration.Refresh
            objProperty.Property.Comment = "Sets the text for the top left field."
            objProperty = propGrid.AppendProperty(objParent, 1, "Top Right", Me, "Field2", "")
            objProperty.Property.Tag = Enumerations.PropertyTagEnumeration.Refresh
            objProperty.Property.Comment = "Sets the text for the top right field."
            objProperty = propGrid.AppendProperty(objParent, 1, "Bottom Left", Me, "Field3", "")
            objProperty.Property.Tag = Enumerations.PropertyTagEnumeration.Refresh
            objProperty.Property.Comment = "Sets the text for the bottom left field."
            objProperty = propGrid.AppendProperty(objParent, 1, "Bottom Right", Me, "Field4", "")
            objProperty.Property.Tag = Enumerations.PropertyTagEnumeration.Refresh
            objProperty.Property.Comment = "Sets the text for the bottom right field."
            'Append the font property with bound properties to the grid.
            objProperty = propGrid.AppendProperty(objParent, 6, "Font", Me, "EditFieldsFont", "")
            objProperty.Property.Feel = propGrid.GetRegisteredFeel("editbutton")
            objProperty.Property.Tag = Enumerations.PropertyTagEnumeration.Refresh
            objProperty.Property.Comment = "The font used to display the fields. Press the ellipsis button to display the font selection dialog. Maximum font size is 99 points."
            'Append the color property with bound properties to the grid.
            objProperty = propGrid.AppendProperty(objParent, 1, "Color", Me, "FieldsColor", "")
            objProperty.Property.Tag = Enumerations.PropertyTagEnumeration.Refresh
            objProperty.Property.Comment = "Specifies the color used to display the fields. Press the ellipsis button to display the color selection dialog."
            '
        End Sub

        ''' <summary>
        ''' Assigns the font through the property rather than the field, so EditFieldsFont is filled
        ''' in as well.
        ''' </summary>
        Public Sub New()
            '******************************************************************
            'Procedure:		Sub New
            'Description:	Initializes a new TitleGroupFields object.
            'Parameters:	None
            'Returns:		Nothing
            '******************************************************************
            Me.FieldsFont = FontUtilities.GetInitialDefaultFont(12)
        End Sub

        ''' <summary>
        ''' Returns the writer it was given. With Nothing, nothing is written and Nothing is
        ''' returned. The element name "Fields" must match the one ReadProperties uses, or saved
        ''' values are not read back.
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
                writer = XmlUtilities.WriteProperties(writer, Me, "Fields")
            End If

            Return writer
        End Function

        ''' <summary>
        ''' Returns True whatever the helper finds, so the result carries no success information.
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
            XmlUtilities.ReadProperties(iterator, Me, "Fields")
            Return True
        End Function

#End Region

#Region "ICloneable implementation"

        ''' <summary>
        ''' Memberwise copy. Strings and Color are copied by value, and the copy receives its own
        ''' clone of the original's Font instance, so each object can dispose its font separately.
        ''' </summary>
        Public Function Clone() As Object Implements ICloneable.Clone
            '******************************************************************
            'Procedure:		Clone
            'Description:	Performs a memberwise clone
            'Parameters:	None
            'Returns:		New TitleGroupFields object
            '
            'Modification history:
            '
            'Date		By		Reason
            '1/10/06    		Initial code
            '******************************************************************
            Dim newFields As TitleGroupFields = DirectCast(Me.MemberwiseClone(), TitleGroupFields)
            If _fieldsFont IsNot Nothing Then newFields.FieldsFont = DirectCast(_fieldsFont.Clone(), Font)
            Return newFields
        End Function

#End Region

#Region " IDisposable Support "

        Private disposedValue As Boolean = False        ' To detect redundant calls

        ' IDisposable
        Protected Overridable Sub Dispose(ByVal disposing As Boolean)
            ' Makes a second Dispose call do nothing.
            If Not Me.disposedValue Then
                If disposing Then
                    ' Only the font holds a resource; the strings and the Color need no cleanup.
                    If Me.FieldsFont IsNot Nothing Then
                        Me.FieldsFont.Dispose()
                    End If
                End If
            End If
            ' Set outside the disposing check, so a call with False also marks the object as
            ' disposed.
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
