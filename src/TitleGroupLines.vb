Imports System.ComponentModel
Imports ZallaLor.ValraVo
Imports VisualHint.SmartPropertyGrid
Imports System.Xml
Imports System.Xml.XPath

Namespace ZallaLor.ValraVo

    ''' <summary>
    ''' Settings for the separator lines under the header: visibility, color and width. All fields
    ''' are value types, so nothing here needs disposing.
    ''' </summary>
    <Serializable()> Public Class TitleGroupLines
        Implements IDisposable, ICloneable
        '******************************************************************
        'Class:			TitleGroupLines
        'Description:	Properties for the lines under the header
        'Inherits:		Object, ICloneable, IDisposable
        'Implements:	ICloneable, IDisposable
        '
        'Modification history:
        '
        'Date		By		Reason
        '1/11/06			Initial code
        '******************************************************************

#Region " Property Variables "

        Private _lineVisible As Boolean = True
        ''' <summary>
        ''' Default line color, dim gray rather than black.
        ''' </summary>
        Private _lineColor As Color = Color.DimGray
        ''' <summary>
        ''' Default width is 1, the lower end of the range the grid allows.
        ''' </summary>
        Private _lineWidth As Integer = 1

#End Region

#Region " Properties "

        ''' <summary>
        ''' The grid shows this value as "No" or "Yes" through PropertyValueDisplayedAs.
        ''' </summary>
        <PropertyValueDisplayedAsAttribute(New String() {"No", "Yes"})> _
        <Browsable(True)> _
        Public Property LineVisible() As Boolean
            '******************************************************************
            'Procedure:		LineVisible
            'Description:	Property idx 100001 TitleGroupLines - Visible
            'Parameters:	[in, out] LineVisible
            'Returns:		LineVisible
            '
            'Modification history:
            '
            'Date		By		Reason
            '1/10/06            Initial code
            '******************************************************************
            Get
                Return _lineVisible
            End Get
            Set(ByVal value As Boolean)
                _lineVisible = value
            End Set
        End Property

        <ForceEditor()> _
        <Browsable(True)> _
        <Editor(GetType(PropertyEditors.EditorColorPicker), GetType(System.Drawing.Design.UITypeEditor))> _
        Public Property LineColor() As Color
            '******************************************************************
            'Procedure:		LineColor
            'Description:	Property idx 100015 TitleGroupLines - Color
            'Parameters:	[in, out] LineColor
            'Returns:		LineColor
            '
            'Modification history:
            '
            'Date		By		Reason
            '12/19/05			gg00043 Fix gallery bug#1
            '******************************************************************
            Get
                Return _lineColor
            End Get
            Set(ByVal value As Color)
                _lineColor = value
            End Set
        End Property

        ''' <summary>
        ''' The validator limits grid input to 1 through 10. The setter itself stores any Integer,
        ''' so values from code or from XML are not range-checked here.
        ''' </summary>
        <PropertyValidator(GetType(PropertyValidatorMinMax), 1, 10)> _
        <Browsable(True)> _
        Public Property LineWidth() As Integer
            '******************************************************************
            'Procedure:		LineWidth
            'Description:	Property idx 100016 TitleGroupLines - Width
            'Parameters:	[in, out] LineWidth
            'Returns:		LineWidth
            '
            'Modification history:
            '
            'Date		By		Reason
            '12/19/05   		gg00001 Add Min/ Max vaues
            '12/19/05			gg00043 Fix gallery bug#1
            '******************************************************************
            Get
                Return _lineWidth
            End Get
            Set(ByVal value As Integer)
                _lineWidth = value
            End Set
        End Property

#End Region

#Region " Methods "

        ''' <summary>
        ''' Defaults come from the field initializers; the constructor adds nothing.
        ''' </summary>
        Public Sub New()
            '******************************************************************
            'Procedure:		New 
            'Description:	Generates a new TitleGroupLines object
            'Parameters:	None
            'Returns:		Nothing
            '
            'Modification history:
            '
            'Date		By		Reason
            '1/11/06    		Initial code
            '******************************************************************
        End Sub

        ''' <summary>
        ''' Builds the "Lines" category. The property names given as strings must match the
        ''' properties of this class.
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
            objParent = propGrid.AppendRootCategory(1, "Lines")
            objParent.Property.Tag = Enumerations.PropertyTagEnumeration.Category
            'Append a property for the first line text without a label to the grid.
            objProperty = propGrid.AppendProperty(objParent, 2, "Visible", _
                                                  Me, "LineVisible", "")
            objProperty.Property.Feel = propGrid.GetRegisteredFeel("checkbox")
            objProperty.Property.Value.Look = New PropertyCheckboxLook
            objProperty.Property.Tag = Enumerations.PropertyTagEnumeration.Refresh
            objProperty.Property.Comment = "Determines whether lines are visible under the header text."
            objProperty = propGrid.AppendProperty(objParent, 1, "Color", Me, "LineColor", "")
            objProperty.Property.Tag = Enumerations.PropertyTagEnumeration.Refresh
            objProperty.Property.Comment = "Specifies the color used to display the lines. Press the ellipsis button to display the color selection dialog."
            ' Width uses the "editupdown" feel, and the validator on LineWidth limits the value to
            ' 1 through 10.
            objProperty = propGrid.AppendProperty(objParent, 4, "Width", Me, "LineWidth", "")
            objProperty.Property.Feel = propGrid.GetRegisteredFeel("editupdown")
            objProperty.Property.Tag = Enumerations.PropertyTagEnumeration.Refresh
            objProperty.Property.Comment = "Sets the width of the lines."
            '
        End Sub

        ''' <summary>
        ''' With a Nothing writer, nothing is written and Nothing is returned. "Lines" must match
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
            '1/10/06    		Initial code
            '******************************************************************
            If Not writer Is Nothing Then
                writer = XmlUtilities.WriteProperties(writer, Me, "Lines")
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
            XmlUtilities.ReadProperties(iterator, Me, "Lines")
            Return True
        End Function

#End Region

#Region "ICloneable implementation"

        ''' <summary>
        ''' Memberwise copy is complete here: Boolean, Color and Integer are copied by value, so the
        ''' copy shares nothing with the original.
        ''' </summary>
        Public Function Clone() As Object Implements ICloneable.Clone
            '******************************************************************
            'Procedure:		Clone
            'Description:	Performs a memberwise clone
            'Parameters:	None
            'Returns:		New TitleGroupLines object
            '
            'Modification history:
            '
            'Date		By		Reason
            '1/10/06    		Initial code
            '******************************************************************
            Dim newLines As TitleGroupLines = DirectCast(Me.MemberwiseClone(), TitleGroupLines)
            Return newLines
        End Function

#End Region

#Region " IDisposable Support "

        Private disposedValue As Boolean = False        ' To detect redundant calls

        ' IDisposable
        Protected Overridable Sub Dispose(ByVal disposing As Boolean)
            ' There is no resource to release. Dispose only records that it ran.
            If Not Me.disposedValue Then
                If disposing Then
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
