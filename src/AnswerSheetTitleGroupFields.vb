' Holds the text, color and font of four corner text fields for an answer sheet title group. It
' shows them in a SmartPropertyGrid and saves or loads them under a "Fields" XML section through
' XmlUtilities. The constructor sets a starting font through the FieldsFont setter. That setter
' also fills the EditFieldsFont string, which is what the grid's Font row edits. Each instance
' owns its Font: Clone gives the copy its own and Dispose releases it.
Imports System.Xml.Serialization
Imports System.ComponentModel
Imports VisualHint

Namespace ZallaLor.ValraVo

<Serializable()> Public Class AnswerSheetTitleGroupFields
    Implements IDisposable, ICloneable

#Region "Declarations"
    ''' <summary>
    ''' Default text for the row the grid labels "Top Left". The angle-bracket tokens in the Field2
    ''' and Field3 defaults are stored as plain text; this class does nothing else with them.
    ''' </summary>
    Private _field1 As String = "Name:"
    <Browsable(True)> _
    Public Property Field1() As String
        Get
            Return _field1
        End Get
        Set(ByVal value As String)
            _field1 = value
        End Set
    End Property
#Region "Fields"
    Private _field2 As String = "<D>"
    <Browsable(True)> _
    Public Property Field2() As String
        Get
            Return _field2
        End Get
        Set(ByVal value As String)
            _field2 = value
        End Set
    End Property
#End Region

#Region "Field3"
    Private _field3 As String = "Total Possible Marks: <m>"
    <Browsable(True)> _
    Public Property Field3() As String
        Get
            Return _field3
        End Get
        Set(ByVal value As String)
            _field3 = value
        End Set
    End Property
#End Region

#Region "Field4"
    Private _field4 As String = String.Empty
    <Browsable(True)> _
    Public Property Field4() As String
        Get
            Return _field4
        End Get
        Set(ByVal Value As String)
            _field4 = Value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Text form of FieldsFont, which the grid's Font row is bound to. Assigning this property
    ''' alone leaves FieldsFont unchanged, because only the FieldsFont setter keeps the two in step.
    ''' </summary>
    Private _editFieldsFont As String = String.Empty
    Public Property EditFieldsFont() As String
        Get
            Return _editFieldsFont
        End Get
        Set(ByVal Value As String)
            _editFieldsFont = Value
        End Set
    End Property

#Region "FieldsFont - Font"
    Private _fieldsFont As Font
    <Browsable(True)> _
    Public Property FieldsFont() As Font
        Get
            Return _fieldsFont
        End Get
        Set(ByVal value As Font)
            _fieldsFont = value
            If (Not _fieldsFont Is Nothing) Then
                ' Size is joined using the current culture's number format, and Style.ToString
                ' lists every set flag. So a bold italic 10.5-point font gives "name, 10.5, Bold,
                ' Italic", which has four comma-separated parts, not three.
                EditFieldsFont = _fieldsFont.Name & ", " & _fieldsFont.Size & ", " & _fieldsFont.Style.ToString
            Else
                ' Assigning Nothing clears the text form, so the grid shows no stale font details.
                EditFieldsFont = String.Empty
            End If
        End Set
    End Property
#End Region

#Region "FieldsColor - Color"
    Private _fieldsColor As Color = Color.Black
    <SmartPropertyGrid.ForceEditor()> _
    <Browsable(True)> _
    <Editor(GetType(PropertyEditors.EditorColorPicker), GetType(Drawing.Design.UITypeEditor))> _
    Public Property FieldsColor() As Color
        Get
            Return _fieldsColor
        End Get
        Set(ByVal value As Color)
            _fieldsColor = value
        End Set
    End Property
#End Region

    Public Sub GetProperties(ByVal propGrid As SmartPropertyGrid.PropertyGrid)

        ' The check runs before anything is appended, so a null grid leaves the grid untouched.
        If (propGrid Is Nothing) Then

            Throw New ArgumentNullException("propGrid")

        End If
        Dim propFieldsRootCategory As SmartPropertyGrid.PropertyEnumerator = Nothing
        Dim propFields As SmartPropertyGrid.PropertyEnumerator = Nothing

        ' Every row below goes under this one category, in the order shown. The category is tagged
        ' Category and each row is tagged Refresh, for other code that reads these tags.
        propFieldsRootCategory = propGrid.AppendRootCategory(1, "Fields")
        propFieldsRootCategory.Property.Tag = Enumerations.PropertyTagEnumeration.Category

        'Field1
        propFields = propGrid.AppendProperty(propFieldsRootCategory, 1, "Top Left", Me, "Field1", "")
        propFields.Property.Tag = Enumerations.PropertyTagEnumeration.Refresh
        propFields.Property.Comment = "Sets the text for the top left field."

        'Field2
        propFields = propGrid.AppendProperty(propFieldsRootCategory, 1, "Top Right", Me, "Field2", "")
        propFields.Property.Tag = Enumerations.PropertyTagEnumeration.Refresh
        propFields.Property.Comment = "Sets the text for the top right field."
        'Field3
        propFields = propGrid.AppendProperty(propFieldsRootCategory, 1, "Bottom Left", Me, "Field3", "")
        propFields.Property.Tag = Enumerations.PropertyTagEnumeration.Refresh
        propFields.Property.Comment = "Sets the text for the bottom left field."

        'Field4
        propFields = propGrid.AppendProperty(propFieldsRootCategory, 1, "Bottom Right", Me, "Field4", "")
        propFields.Property.Tag = Enumerations.PropertyTagEnumeration.Refresh
        propFields.Property.Comment = "Sets the text for the bottom right field."

        'FieldsFont
        propFields = propGrid.AppendProperty(propFieldsRootCategory, 6, "Font", Me, "EditFieldsFont", "")
        ' The Font row edits the EditFieldsFont string rather than the Font itself, and it uses
        ' the registered "editbutton" feel.
        propFields.Property.Feel = propGrid.GetRegisteredFeel("editbutton")
        propFields.Property.Tag = Enumerations.PropertyTagEnumeration.Refresh
        propFields.Property.Comment = "The font used to display the fields. Press the ellipsis button to display the font selection dialog. Maximum font size is 99 points."

        'FieldsColor
        propFields = propGrid.AppendProperty(propFieldsRootCategory, 1, "Color", Me, "FieldsColor", "")
        propFields.Property.Tag = Enumerations.PropertyTagEnumeration.Refresh
        propFields.Property.Comment = "Specifies the color used to display the fields. Press the ellipsis button to display the color selection dialog."
    End Sub
#End Region

#Region "Public Methods"
    Public Sub New()
        ' Assigning through the property rather than the field also fills EditFieldsFont.
        Me.FieldsFont = FontUtilities.GetInitialDefaultFont(12)
    End Sub

    Public Function WriteProperties(ByVal writer As Xml.XmlTextWriter) As Xml.XmlTextWriter
        ' With a null writer nothing is written and Nothing comes back. Otherwise callers should
        ' continue with the writer that XmlUtilities returns.
        If (Not writer Is Nothing) Then
            writer = XmlUtilities.WriteProperties(writer, Me, "Fields")
        End If
        Return writer
    End Function

    Public Function ReadProperties(ByVal iterator As Xml.XPath.XPathNodeIterator) As Boolean
        ' The helper's outcome is not inspected, so this returns True whenever the call returns
        ' normally.
        XmlUtilities.ReadProperties(iterator, Me, "Fields")
        Return True
    End Function

#Region "Clone"
    Public Function Clone() As Object Implements System.ICloneable.Clone
        Dim copy As AnswerSheetTitleGroupFields
        ' The copy gets its own FieldsFont, so disposing either one leaves the other's font usable.
        copy = DirectCast(Me.MemberwiseClone(), AnswerSheetTitleGroupFields)
        ' A null font stays null in the copy. Otherwise the setter also rebuilds the copy's
        ' EditFieldsFont from the cloned Font.
        If (Not _fieldsFont Is Nothing) Then
            copy.FieldsFont = DirectCast(_fieldsFont.Clone(), Font)
        End If
        Return copy
    End Function
#End Region

#End Region

#Region "IDisposable Support"
    ''' <summary>
    ''' MemberwiseClone copies this flag, so a clone of a disposed object starts out marked
    ''' disposed.
    ''' </summary>
    Private disposedValue As Boolean ' To detect redundant calls
    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
                If (Not FieldsFont Is Nothing) Then
                    FieldsFont.Dispose()
                End If
            End If
        End If
        ' Set on every path, so later calls release nothing.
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
