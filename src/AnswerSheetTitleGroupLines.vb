' Holds the visibility, color and width of the lines drawn under the header text of an answer
' sheet title group. It shows them in a SmartPropertyGrid and saves or loads them under a "Lines"
' XML section through XmlUtilities. It owns no disposable resources, so Clone is a plain
' member-by-member copy and Dispose only records that it ran.
Imports System.Xml.Serialization
Imports System.ComponentModel
Imports VisualHint

Namespace ZallaLor.ValraVo

<Serializable()> Public Class AnswerSheetTitleGroupLines
    Implements IDisposable, ICloneable

#Region "Declarations"

#Region "LineVisible - Boolean"
    Private _lineVisible As Boolean = True

    <Browsable(True)> _
    <SmartPropertyGrid.PropertyValueDisplayedAs("", "")> _
    Public Property LineVisible() As Boolean
        Get
            Return _lineVisible
        End Get
        Set(ByVal Value As Boolean)
            _lineVisible = Value
        End Set
    End Property
#End Region

#Region "LinesColor - Color"
    ''' <summary>
    ''' Lines default to dim gray. Color is a value type, so a clone never shares it.
    ''' </summary>
    Private _lineColor As Color = Color.DimGray

    <Browsable(True)> _
    <Editor(GetType(PropertyEditors.EditorColorPicker), GetType(Drawing.Design.UITypeEditor))> _
    <SmartPropertyGrid.ForceEditor()> _
    Public Property LineColor() As Color
        Get
            Return _lineColor
        End Get
        Set(ByVal value As Color)
            _lineColor = value
        End Set
    End Property
#End Region

#Region "LineWidth - Integer"
    ''' <summary>
    ''' The validator attribute gives the grid a range of 1 to 10. The setter itself stores any
    ''' Integer, so a value such as 0 or 25 assigned in code is kept.
    ''' </summary>
    Private _lineWidth As Integer = 1
    <Browsable(True)> _
    <SmartPropertyGrid.PropertyValidator(GetType(SmartPropertyGrid.PropertyValidatorMinMax), New Object() {1, 10})> _
    Public Property LineWidth() As Integer
        Get
            Return _lineWidth
        End Get
        Set(ByVal value As Integer)
            _lineWidth = value
        End Set
    End Property
#End Region

    Public Sub GetProperties(ByVal propGrid As SmartPropertyGrid.PropertyGrid)

        ' Checked before the category is appended, so a null grid gets no rows.
        If (propGrid Is Nothing) Then

            Throw New ArgumentNullException("propGrid")

        End If
        Dim propLinesRootCategory As SmartPropertyGrid.PropertyEnumerator = Nothing
        Dim propLines As SmartPropertyGrid.PropertyEnumerator = Nothing

        propLinesRootCategory = propGrid.AppendRootCategory(1, "Lines")
        propLinesRootCategory.Property.Tag = Enumerations.PropertyTagEnumeration.Category

        'Lines Visible
        propLines = propGrid.AppendProperty(propLinesRootCategory, 2, "Visible", Me, "LineVisible", "")
        ' The Visible row uses the registered "checkbox" feel plus a checkbox look, so it is
        ' edited as a checkbox.
        propLines.Property.Feel = propGrid.GetRegisteredFeel("checkbox")
        propLines.Property.Value.Look = New SmartPropertyGrid.PropertyCheckboxLook
        propLines.Property.Tag = Enumerations.PropertyTagEnumeration.Refresh
        propLines.Property.Comment = "Determines whether lines are visible under the header text."

        'Lines Color
        propLines = propGrid.AppendProperty(propLinesRootCategory, 1, "Color", Me, "LineColor", "")
        propLines.Property.Tag = Enumerations.PropertyTagEnumeration.Refresh
        propLines.Property.Comment = "Specifies the color used to display the lines. Press the ellipsis button to display the color selection dialog."

        'Lines Width
        propLines = propGrid.AppendProperty(propLinesRootCategory, 4, "Width", Me, "LineWidth", "")
        ' The Width row uses the registered "editupdown" feel, which pairs with the 1 to 10 range
        ' declared on LineWidth.
        propLines.Property.Feel = propGrid.GetRegisteredFeel("editupdown")
        propLines.Property.Tag = Enumerations.PropertyTagEnumeration.Refresh
        propLines.Property.Comment = "Sets the width of the lines."

    End Sub

    Public Function WriteProperties(ByVal writer As Xml.XmlTextWriter) As Xml.XmlTextWriter
        ' With a null writer nothing is written and Nothing is returned.
        If (Not writer Is Nothing) Then
            writer = XmlUtilities.WriteProperties(writer, Me, "Lines")
        End If
        Return writer
    End Function

    Public Function ReadProperties(ByVal Iterator As Xml.XPath.XPathNodeIterator) As Boolean
        ' The result is True whenever the helper returns normally; it does not report whether a
        ' section was found.
        XmlUtilities.ReadProperties(Iterator, Me, "Lines")
        Return True
    End Function
#End Region

#Region "Clone"
    Public Function Clone() As Object Implements System.ICloneable.Clone
        Dim copy As AnswerSheetTitleGroupLines
        ' Every field is a Boolean, Color or Integer value, so the shallow copy is already fully
        ' independent of this object.
        copy = DirectCast(Me.MemberwiseClone(), AnswerSheetTitleGroupLines)
        Return copy
    End Function
#End Region

#Region "IDisposable Support"
    Private disposedValue As Boolean ' To detect redundant calls
    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
            ' Nothing here needs releasing; this branch only mirrors the pattern used by the
            ' sibling classes.
            If disposing Then
            End If
        End If
        ' Marks the object disposed even though no resource is freed.
        Me.disposedValue = True
    End Sub

#Region " IDisposable Support "
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region
#End Region

End Class
End Namespace
