' Holds the visibility, text, color and font of the instruction block on an answer sheet title
' group. It shows them in a SmartPropertyGrid and saves or loads them under an "Instructions" XML
' section through XmlUtilities. The InstructionsText setter keeps the text non-null (once set from
' its default) and at most 1000 characters. The InstructionsFont setter keeps
' EditInstructionsFont, the string the grid's Font row edits, in step with the Font. Clone gives
' the copy its own Font, and Dispose releases this object's Font.
Imports System.Xml.Serialization
Imports System.ComponentModel
Imports System.ComponentModel.Design
Imports VisualHint

Namespace ZallaLor.ValraVo

<Serializable()> Public Class AnswerSheetTitleGroupInstructions
    Implements IDisposable, ICloneable

#Region "Declarations"
#Region "InstructionsVisible - Boolean"
    ''' <summary>
    ''' The instruction block starts visible. The grid edits this as a checkbox.
    ''' </summary>
    Private _instructionsVisible As Boolean = True
    <Browsable(True)> _
    <SmartPropertyGrid.PropertyValueDisplayedAs("", "")> _
    Public Property InstructionsVisible() As Boolean
        Get
            Return _instructionsVisible
        End Get
        Set(ByVal value As Boolean)
            _instructionsVisible = value
        End Set
    End Property

#End Region

#Region "Instructions - String"
    Private _instructionsText As String = "Use a pencil to complete the test. Print your name on the Name line above. When you have completed the test, place it face down on your desk and raise your hand."
    <Browsable(True)> _
    <Editor(GetType(PropertyEditors.InstructionsEditor), GetType(Drawing.Design.UITypeEditor))> _
    Public Property InstructionsText() As String
        Get
            Return _instructionsText
        End Get
        Set(ByVal value As String)
            ' Assigning Nothing is ignored, so the previous text is kept and the getter never
            ' returns Nothing.
            If (Not value Is Nothing) Then
                ' Longer text is cut, not rejected. For example, a 1200-character value keeps
                ' characters 0 to 999, while a value of exactly 1000 characters is stored whole.
                If (value.Length > 1000) Then
                    _instructionsText = value.Substring(0, 1000)
                Else
                    _instructionsText = value
                End If
            End If
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Text form of InstructionsFont, which the grid's Font row is bound to. Setting it alone does
    ''' not change InstructionsFont.
    ''' </summary>
    Private _editInstructionsFont As String = String.Empty
    Public Property EditInstructionsFont() As String
        Get
            Return _editInstructionsFont
        End Get
        Set(ByVal Value As String)
            _editInstructionsFont = Value
        End Set
    End Property

#Region "InstructionsFont - Font"
    Private _instructionsFont As Font
    <Browsable(True)> _
    Public Property InstructionsFont() As Font
        Get
            Return _instructionsFont
        End Get
        Set(ByVal value As Font)

            _instructionsFont = value

            If (Not _instructionsFont Is Nothing) Then
                ' The layout is "name, size, style", with size in the current culture's number
                ' format. For example, a bold 12-point font gives "name, 12, Bold", and combined
                ' styles add more comma-separated parts.
                EditInstructionsFont = _instructionsFont.Name & ", " & _instructionsFont.Size & ", " & _instructionsFont.Style.ToString

            Else
                ' Assigning Nothing clears the text form, so the grid shows no stale font details.
                EditInstructionsFont = String.Empty
            End If
        End Set
    End Property
#End Region

#Region "InstructionsColor - Color"
    Private _instructionsColor As Color = Color.Black
    <SmartPropertyGrid.ForceEditor()> _
    <Browsable(True)> _
    <Editor(GetType(PropertyEditors.EditorColorPicker), GetType(Drawing.Design.UITypeEditor))> _
    Public Property InstructionsColor() As Color
        Get
            Return _instructionsColor
        End Get
        Set(ByVal value As Color)
            _instructionsColor = value
        End Set
    End Property
#End Region

    Public Sub GetProperties(ByVal propGrid As SmartPropertyGrid.PropertyGrid)

        If (propGrid Is Nothing) Then

            ' Thrown before any row is appended, so a null grid leaves nothing partly built.
            Throw New ArgumentNullException("propGrid")

        End If
        Dim propInstructionsRootCategory As SmartPropertyGrid.PropertyEnumerator = Nothing
        Dim propInstructions As SmartPropertyGrid.PropertyEnumerator = Nothing

        propInstructionsRootCategory = propGrid.AppendRootCategory(1, "Instructions")
        propInstructionsRootCategory.Property.Tag = Enumerations.PropertyTagEnumeration.Category

        'Visible property
        propInstructions = propGrid.AppendProperty(propInstructionsRootCategory, 2, "Visible", Me, "InstructionsVisible", "")
        ' The Visible row gets both the registered "checkbox" feel and a checkbox look, so it is
        ' shown and edited as a checkbox rather than as text.
        propInstructions.Property.Feel = propGrid.GetRegisteredFeel("checkbox")
        propInstructions.Property.Value.Look = New SmartPropertyGrid.PropertyCheckboxLook
        propInstructions.Property.Tag = Enumerations.PropertyTagEnumeration.Refresh
        propInstructions.Property.Comment = "Determines whether the instructions are visible."


        'Instructions text
        propInstructions = propGrid.AppendProperty(propInstructionsRootCategory, 1, "Text", Me, "InstructionsText", "")

        propInstructions.Property.Tag = Enumerations.PropertyTagEnumeration.Refresh
        propInstructions.Property.Comment = "Determines the text for the instructions. For longer instructions, click the ellipsis button to display the text editor."

        'InstructionsFont
        propInstructions = propGrid.AppendProperty(propInstructionsRootCategory, 6, "Font", Me, "EditInstructionsFont", "")
        ' The Font row is bound to the EditInstructionsFont string and uses the registered
        ' "editbutton" feel, not a Font editor.
        propInstructions.Property.Feel = propGrid.GetRegisteredFeel("editbutton")
        propInstructions.Property.Tag = Enumerations.PropertyTagEnumeration.Refresh
        propInstructions.Property.Comment = "The font used to display the instructions. Press the ellipsis button to display the font selection dialog. Maximum font size is 99 points."

        'InstructionsColor
        propInstructions = propGrid.AppendProperty(propInstructionsRootCategory, 1, "Color", Me, "InstructionsColor", "")
        propInstructions.Property.Tag = Enumerations.PropertyTagEnumeration.Refresh
        propInstructions.Property.Comment = "Specifies the color used to display the instructions. Press the ellipsis button to display the color selection dialog."

    End Sub
#End Region

#Region "Public Methods"

    Public Sub New()
        ' Going through the property setter here also fills EditInstructionsFont.
        Me.InstructionsFont = FontUtilities.GetInitialDefaultFont(12)
    End Sub

    Public Function WriteProperties(ByVal writer As Xml.XmlTextWriter) As Xml.XmlTextWriter
        ' A null writer is handed back as Nothing with nothing written.
        If (Not writer Is Nothing) Then
            writer = XmlUtilities.WriteProperties(writer, Me, "Instructions")
        End If
        Return writer
    End Function

    Public Function ReadProperties(ByVal Iterator As Xml.XPath.XPathNodeIterator) As Boolean
        ' Returns True whenever the helper returns normally, whatever it did or did not find.
        XmlUtilities.ReadProperties(Iterator, Me, "Instructions")
        Return True
    End Function

#Region "Clone"
    Public Function Clone() As Object Implements System.ICloneable.Clone
        Dim copy As AnswerSheetTitleGroupInstructions
        ' The copy gets its own InstructionsFont, so disposing one leaves the other's font usable.
        ' Strings are immutable, so the shared text cannot change under either object.
        copy = DirectCast(Me.MemberwiseClone(), AnswerSheetTitleGroupInstructions)
        ' Assigning through the setter also rebuilds the copy's EditInstructionsFont. A null font
        ' stays null in the copy.
        If (Not _instructionsFont Is Nothing) Then
            copy.InstructionsFont = DirectCast(_instructionsFont.Clone(), Font)
        End If
        Return copy
    End Function
#End Region

#End Region

#Region "IDisposable Support"
    Private disposedValue As Boolean ' To detect redundant calls
    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
                ' Only the Font is released, and only on the Dispose() path. The getter still
                ' returns that disposed Font afterwards.
                If (Not InstructionsFont Is Nothing) Then
                    InstructionsFont.Dispose()
                End If
            End If
        End If
        ' Set on every path, so repeated calls release nothing more.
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
