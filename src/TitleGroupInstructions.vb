Imports System.ComponentModel
Imports ZallaLor.ValraVo
Imports VisualHint.SmartPropertyGrid
Imports System.Xml
Imports System.Xml.XPath
Imports ZallaLor.ValraVo.PropertyEditors

Namespace ZallaLor.ValraVo

    ''' <summary>
    ''' Settings for the header instructions: whether they are shown, their text, font and color.
    ''' Properties are bound by name from the grid and the XML helpers.
    ''' </summary>
    <Serializable()> Public Class TitleGroupInstructions
        Implements IDisposable, ICloneable
        '******************************************************************
        'Class:			TitleGroupInstructions
        'Description:	Properties for the instruction text for the header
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
        ''' Instructions are shown by default. The grid shows this value as "No" or "Yes" through
        ''' PropertyValueDisplayedAs.
        ''' </summary>
        Private _instructionsVisible As Boolean = True
        ''' <summary>
        ''' Default text, well under the 1000-character limit that the setter enforces.
        ''' </summary>
        Private _instructionsText As String = "Please use a pencil to complete the test. Print your name on the Name line above. Read the instructions for each section carefully. When you have completed the test, place your test face down on your desk and raise your hand."
        ''' <summary>
        ''' Starts empty and is filled in by the constructor through InstructionsFont.
        ''' </summary>
        Private _editInstructionsFont As String = String.Empty
        ''' <summary>
        ''' Owned by this object and disposed in Dispose.
        ''' </summary>
        Private _instructionsFont As Font
        Private _instructionsColor As Color = Color.Black

#End Region

#Region " Properties "

        <Browsable(True)> _
        <PropertyValueDisplayedAsAttribute(New String() {"No", "Yes"})> _
        Public Property InstructionsVisible() As Boolean
            '******************************************************************
            'Procedure:		InstructionsVisible
            'Description:	Property idx 100001 TitleGroupInstructions - Visible
            'Parameters:	[in, out] InstructionsVisible
            'Returns:		InstructionsVisible
            '
            'Modification history:
            '
            'Date		By		Reason
            '1/10/06            Initial code
            '******************************************************************
            Get
                Return _instructionsVisible
            End Get
            Set(ByVal value As Boolean)
                _instructionsVisible = value
            End Set
        End Property

        ''' <summary>
        ''' Edited in the grid through InstructionsEditor for long texts.
        ''' </summary>
        <Browsable(True)> _
        <Editor(GetType(InstructionsEditor), GetType(System.Drawing.Design.UITypeEditor))> _
        Public Property InstructionsText() As String
            '******************************************************************
            'Procedure:		InstructionsText
            'Description:	Property idx 100003 TitleGroupInstructions - Text
            'Parameters:	[in, out] InstructionsText
            'Returns:		InstructionsText
            '
            'Modification history:
            '
            'Date		By		Reason
            '1/10/06            Initial code
            '******************************************************************
            Get
                Return _instructionsText
            End Get
            Set(ByVal value As String)
                ' Nothing is ignored, so the previous text stays. An empty string is accepted and
                ' stored.
                If value IsNot Nothing Then
                    ' Texts longer than 1000 characters are cut, not rejected. Example: a
                    ' 1200-character text keeps its first 1000 characters, and the last 200 are
                    ' dropped without notice.
                    If value.Length > 1000 Then
                        _instructionsText = value.Substring(0, 1000)
                    Else
                        _instructionsText = value
                    End If
                End If
            End Set
        End Property

        ''' <summary>
        ''' Grid text for InstructionsFont, for example "Arial, 12, Bold". It is kept in step only
        ''' by the InstructionsFont setter.
        ''' </summary>
        Public Property EditInstructionsFont() As String
            '******************************************************************
            'Procedure:		EditInstructionsFont
            'Description:	General properties affecting all screens LabelForeColor
            'Parameters:	[in, out] EditInstructionsFont
            'Returns:		EditInstructionsFont
            '
            'Modification history:
            '
            'Date		By		Reason
            '1/11/06			Initial code
            'Construct a string from the font provided by the font dialog
            'Font name, size, style
            '******************************************************************
            Get
                Return _editInstructionsFont
            End Get
            Set(ByVal value As String)
                _editInstructionsFont = value
            End Set
        End Property

        <Browsable(True)> _
        Public Property InstructionsFont() As Font
            '******************************************************************
            'Procedure:		InstructionsFont
            'Description:	Property idx 100006 TitleGroupInstructions - Font
            'Parameters:	[in, out] InstructionsFont
            'Returns:		InstructionsFont
            '
            'Modification history:
            '
            'Date		By		Reason
            '12/20/05	        Altered to inherit from basic settings object
            '******************************************************************
            Get
                Return _instructionsFont
            End Get
            Set(ByVal value As Font)
                _instructionsFont = value
                ' A Nothing font leaves an empty description rather than the previous one.
                If _instructionsFont IsNot Nothing Then
                    Me.EditInstructionsFont = _instructionsFont.Name _
                            & ", " & _instructionsFont.Size _
                            & ", " & _instructionsFont.Style.ToString
                Else
                    Me.EditInstructionsFont = String.Empty
                End If
            End Set
        End Property

        <ForceEditor()> _
        <Browsable(True)> _
        <Editor(GetType(PropertyEditors.EditorColorPicker), GetType(System.Drawing.Design.UITypeEditor))> _
        Public Property InstructionsColor() As Color
            '******************************************************************
            'Procedure:		InstructionsColor
            'Description:	Property idx 100007 TitleGroupInstructions - Font Color
            'Parameters:	[in, out] InstructionsColor
            'Returns:		InstructionsColor
            '
            'Modification history:
            '
            'Date		By		Reason
            '12/19/05			gg00043 Fix gallery bug
            '******************************************************************
            Get
                Return _instructionsColor
            End Get
            Set(ByVal value As Color)
                _instructionsColor = value
            End Set
        End Property

#End Region

#Region " Methods "

        ''' <summary>
        ''' Sets the font through the property so the grid description exists from the start.
        ''' </summary>
        Public Sub New()
            '******************************************************************
            'Procedure:		New 
            'Description:	Generates a new TitleGroupInstructions object
            'Parameters:	None
            'Returns:		Nothing
            '
            'Modification history:
            '
            'Date		By		Reason
            '1/10/06    		Initial code
            '******************************************************************
            Me.InstructionsFont = FontUtilities.GetInitialDefaultFont(12)
        End Sub

        ''' <summary>
        ''' Builds the "Instructions" category. Each row names its property as a string, so renaming
        ''' a property here means changing that string too.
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
            objParent = propGrid.AppendRootCategory(1, "Instructions")
            objParent.Property.Tag = Enumerations.PropertyTagEnumeration.Category
            'Append the instruction text property and instruction text tab order.
            objProperty = propGrid.AppendProperty(objParent, 2, "Visible", _
                                                  Me, "InstructionsVisible", "")
            ' The Visible row is a checkbox. The feel and the look are both set on this row.
            objProperty.Property.Feel = propGrid.GetRegisteredFeel("checkbox")
            objProperty.Property.Value.Look = New PropertyCheckboxLook
            objProperty.Property.Tag = Enumerations.PropertyTagEnumeration.Refresh
            objProperty.Property.Comment = "Determines whether the instructions are visible."
            ' Edits in this row go through the InstructionsText setter, so they are also cut to
            ' 1000 characters.
            objProperty = propGrid.AppendProperty(objParent, 1, "Text", Me, "InstructionsText", "")
            objProperty.Property.Tag = Enumerations.PropertyTagEnumeration.Refresh
            objProperty.Property.Comment = "Determines the text for the instructions. For longer instructions, click the ellipsis button to display the text editor."
            'Append the font property with bound properties to the grid.
            objProperty = propGrid.AppendProperty(objParent, 6, "Font", Me, "EditInstructionsFont", "")
            objProperty.Property.Feel = propGrid.GetRegisteredFeel("editbutton")
            objProperty.Property.Tag = Enumerations.PropertyTagEnumeration.Refresh
            objProperty.Property.Comment = "The font used to display the instructions. Press the ellipsis button to display the font selection dialog. Maximum font size is 99 points."
            'Append the color property with bound properties to the grid.
            objProperty = propGrid.AppendProperty(objParent, 1, "Color", Me, "InstructionsColor", "")
            objProperty.Property.Tag = Enumerations.PropertyTagEnumeration.Refresh
            objProperty.Property.Comment = "Specifies the color used to display the instructions. Press the ellipsis button to display the color selection dialog."
            '
        End Sub

        ''' <summary>
        ''' Returns the given writer; when it is Nothing, nothing is written. "Instructions" must
        ''' match the name ReadProperties uses.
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
                writer = XmlUtilities.WriteProperties(writer, Me, "Instructions")
            End If

            Return writer
        End Function

        ''' <summary>
        ''' Returns True in every case, so callers cannot detect a failed read from the result.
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
            XmlUtilities.ReadProperties(iterator, Me, "Instructions")
            Return True
        End Function

#End Region

#Region "ICloneable implementation"

        ''' <summary>
        ''' Memberwise copy. The text, flag and color are independent, and the Font is copied so
        ''' each copy owns its own Font instance.
        ''' </summary>
        Public Function Clone() As Object Implements ICloneable.Clone
            '******************************************************************
            'Procedure:		Clone
            'Description:	Performs a memberwise clone
            'Parameters:	None
            'Returns:		New TitleGroupInstructions object
            '
            'Modification history:
            '
            'Date		By		Reason
            '1/10/06    		Initial code
            '******************************************************************
            Dim newInstructions As TitleGroupInstructions = DirectCast(Me.MemberwiseClone(), TitleGroupInstructions)
            If _instructionsFont IsNot Nothing Then
                newInstructions._instructionsFont = DirectCast(_instructionsFont.Clone(), Font)
            End If
            Return newInstructions
        End Function

#End Region

#Region " IDisposable Support "

        Private disposedValue As Boolean = False        ' To detect redundant calls

        ' IDisposable
        Protected Overridable Sub Dispose(ByVal disposing As Boolean)
            ' Makes Dispose safe to call more than once.
            If Not Me.disposedValue Then
                If disposing Then
                    If Me.InstructionsFont IsNot Nothing Then
                        Me.InstructionsFont.Dispose()
                    End If
                End If
            End If
            ' Also set when called with disposing False.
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
