' Holds the short-answer settings, whether answer lines are drawn and how much extra spacing goes
' between them, and shows them in a "Short Answer" subcategory of the property grid. The grid rows
' are bound to the two properties through their name strings. Writing wraps the helper's output in
' a ShortAnswer element, and reading passes a cloned iterator to the helper under that same name.
Namespace ZallaLor.ValraVo
Public Class DocumentShortAnswerProperties
    Implements IDisposable

    ''' <summary>
    ''' Answer lines show by default.
    ''' </summary>
    Private _linesVisible As Boolean = True
    ''' <summary>
    ''' There is no initializer, so spacing begins at 0, the lowest value allowed.
    ''' </summary>
    Private _lineSpacing As Integer

    ''' <summary>
    ''' The two display strings are empty, so neither checkbox state has a text caption.
    ''' </summary>
    <VisualHint.SmartPropertyGrid.PropertyValueDisplayedAsAttribute("", "")>
    <System.ComponentModel.Browsable(True)>
    Public Property LinesVisible() As Boolean
        Get
            LinesVisible = _linesVisible
        End Get
        Set(ByVal Value As Boolean)
            _linesVisible = Value
        End Set
    End Property

    ''' <summary>
    ''' The 0 to 50 bounds are checked by the grid validator only. The setter accepts any value, so
    ''' values read from XML pass unchecked.
    ''' </summary>
    <VisualHint.SmartPropertyGrid.PropertyValidatorAttribute(GetType(VisualHint.SmartPropertyGrid.PropertyValidatorMinMax), 0, 50)>
    <System.ComponentModel.Browsable(True)>
    Public Property LineSpacing() As Integer
        Get
            LineSpacing = _lineSpacing
        End Get
        Set(ByVal Value As Integer)
            _lineSpacing = Value
        End Set
    End Property

    Public Sub GetProperties(ByVal propGrid As VisualHint.SmartPropertyGrid.PropertyGrid, ByVal parentCategory As VisualHint.SmartPropertyGrid.PropertyEnumerator)
        If propGrid Is Nothing Then Throw New ArgumentNullException("propGrid")

        Dim cat, prop As VisualHint.SmartPropertyGrid.PropertyEnumerator

        ' The parent category is used as given, with no null check.
        cat = propGrid.AppendSubCategory(parentCategory, 1, "Short Answer")
        cat.Property.Tag = Enumerations.PropertyTagEnumeration.Category

        ' The last argument names the bound property, so renaming LinesVisible means changing this
        ' string as well.
        prop = propGrid.AppendProperty(cat, 2, "Show Answer Lines", Me, "LinesVisible", "")
        prop.Property.Feel = propGrid.GetRegisteredFeel("checkbox")
        prop.Property.Value.Look = New VisualHint.SmartPropertyGrid.PropertyCheckboxLook
        prop.Property.Tag = Enumerations.PropertyTagEnumeration.Refresh
        prop.Property.Comment = "If checked, answer lines are visible. If unchecked, answer lines are not visible but space for the answer is retained."

        ' The caption "Extra Line Spacing" differs from the bound property, LineSpacing.
        prop = propGrid.AppendProperty(cat, 4, "Extra Line Spacing", Me, "LineSpacing", "")
        prop.Property.Feel = propGrid.GetRegisteredFeel("editupdown")
        prop.Property.Tag = Enumerations.PropertyTagEnumeration.Refresh
        prop.Property.Comment = "Sets additional spacing between the answer lines in hundredths of an inch. Range 0 to 50."
    End Sub

    Public Sub New()
        MyBase.New()
    End Sub

    Public Function WriteProperties(ByVal writer As System.Xml.XmlTextWriter) As System.Xml.XmlTextWriter
        If writer IsNot Nothing Then
            writer.WriteStartElement("ShortAnswer", "http://www.testmaker.example")
            ' An empty name is passed because the ShortAnswer element opened above already
            ' encloses the output.
            writer = XmlUtilities.WriteProperties(writer, Me, String.Empty)
            writer.WriteEndElement()
        End If
        Return writer
    End Function

    Public Function ReadProperties(ByVal iterator As System.Xml.XPath.XPathNodeIterator) As Boolean
        ' The helper reads from a clone, so the caller's iterator is left untouched.
        XmlUtilities.ReadProperties(iterator.Clone, Me, "ShortAnswer")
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
