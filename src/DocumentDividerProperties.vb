' Holds the color and width of a divider line and exposes them as two rows in the property grid
' and as XML. GetProperties works either standalone or nested, depending on whether a parent
' category is passed. Unlike its sibling classes, it opens no XML element of its own: the helper
' is given the name "Divider", and the caller's element encloses the result.
Namespace ZallaLor.ValraVo
Public Class DocumentDividerProperties
    Implements IDisposable

    ''' <summary>
    ''' The line starts black and one unit wide.
    ''' </summary>
    Private _color As System.Drawing.Color = System.Drawing.Color.Black
    Private _lineWidth As Integer = 1

    ''' <summary>
    ''' The color picker editor is attached for grid editing.
    ''' </summary>
    <System.ComponentModel.Browsable(True)>
    <System.ComponentModel.Editor(GetType(PropertyEditors.EditorColorPicker), GetType(System.Drawing.Design.UITypeEditor))>
    <VisualHint.SmartPropertyGrid.ForceEditor>
    Public Property Color() As System.Drawing.Color
        Get
            Return _color
        End Get
        Set
            _color = Value
        End Set
    End Property

    ''' <summary>
    ''' The grid's validator attribute enforces the 1 to 10 range. The setter stores any value, so
    ''' values set from code or read from XML are not checked here.
    ''' </summary>
    <System.ComponentModel.Browsable(True)>
    <VisualHint.SmartPropertyGrid.PropertyValidatorAttribute(GetType(VisualHint.SmartPropertyGrid.PropertyValidatorMinMax), 1, 10)>
    Public Property LineWidth() As Integer
        Get
            Return _lineWidth
        End Get
        Set
            _lineWidth = Value
        End Set
    End Property

    Public Sub GetProperties(ByVal propGrid As VisualHint.SmartPropertyGrid.PropertyGrid, ByVal parentCategory As VisualHint.SmartPropertyGrid.PropertyEnumerator)
        If propGrid Is Nothing Then Throw New ArgumentNullException("propGrid")

        Dim cat, prop As VisualHint.SmartPropertyGrid.PropertyEnumerator
        ' A null parent makes Divider a top-level category. DocumentDesignItemProperties always
        ' passes its own category, so there it becomes a subcategory.
        If parentCategory Is Nothing Then
            cat = propGrid.AppendRootCategory(1, "Divider")
        Else
            cat = propGrid.AppendSubCategory(parentCategory, 1, "Divider")
        End If
        cat.Property.Tag = Enumerations.PropertyTagEnumeration.Category

        ' Rows bind to properties through the name string, so renaming Color or LineWidth needs
        ' these strings changed too.
        prop = propGrid.AppendProperty(cat, 1, "Color", Me, "Color", "")
        prop.Property.Tag = Enumerations.PropertyTagEnumeration.Refresh
        prop.Property.Comment = "Specifies the color used to display the divider line. Press the ellipsis button to display the color selection dialog."

        ' The row is captioned "Width" but is bound to LineWidth.
        prop = propGrid.AppendProperty(cat, 4, "Width", Me, "LineWidth", "")
        prop.Property.Feel = propGrid.GetRegisteredFeel("editupdown")
        prop.Property.Tag = Enumerations.PropertyTagEnumeration.Refresh
        prop.Property.Comment = "Sets the width of the divider line. Range 1 to 10"
    End Sub

    Public Sub New()
        MyBase.New()
    End Sub

    Public Function WriteProperties(ByVal writer As System.Xml.XmlTextWriter) As System.Xml.XmlTextWriter
        If writer IsNot Nothing Then
            ' The helper's returned writer replaces the one passed in, and the caller gets that
            ' writer back.
            writer = XmlUtilities.WriteProperties(writer, Me, "Divider")
        End If
        Return writer
    End Function

    Public Function ReadProperties(ByVal iterator As System.Xml.XPath.XPathNodeIterator) As Boolean
        ' The iterator is passed without cloning, so the helper receives the caller's own iterator
        ' rather than a copy.
        XmlUtilities.ReadProperties(iterator, Me, "Divider")
        Return True
    End Function

#Region " IDisposable Support "
    Private disposedValue As Boolean = False        ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        ' Disposal only sets the flag, since this class owns nothing to release.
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
