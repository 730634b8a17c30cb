' Holds the fill-in-the-blanks settings, numbering style and extra line spacing, and shows them as
' a "Fill-in-the-Blanks" subcategory in the property grid. Writing wraps the helper's output in a
' FillBlanks element. Reading hands a clone of the iterator to the helper under the same name, so
' the element name and the read name must stay equal.
Namespace ZallaLor.ValraVo
Public Class DocumentFillBlanksProperties
    Implements IDisposable

    Private _elementNumberingStyle As Enumerations.FillBlanksNumberingStyleEnumeration = Enumerations.FillBlanksNumberingStyleEnumeration.Uppercase
    ''' <summary>
    ''' There is no initializer, so spacing starts at 0, the bottom of the allowed range.
    ''' </summary>
    Private _lineSpacing As Integer

    ''' <summary>
    ''' Four display strings are given here, and their count sets the height of the radio-button row
    ''' below.
    ''' </summary>
    <VisualHint.SmartPropertyGrid.PropertyValueDisplayedAsAttribute("Lower Case", "Upper Case", "Numeric", "None")>
    <System.ComponentModel.Browsable(True)>
    Public Property ElementNumberingStyle() As Enumerations.FillBlanksNumberingStyleEnumeration
        Get
            ElementNumberingStyle = _elementNumberingStyle
        End Get
        Set(ByVal Value As Enumerations.FillBlanksNumberingStyleEnumeration)
            _elementNumberingStyle = Value
        End Set
    End Property

    ''' <summary>
    ''' The 0 to 50 limits come from the grid validator only. The setter itself accepts any integer.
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

        ' Unlike Divider and SectionTitle, this method has no null-parent branch; parentCategory
        ' goes straight to AppendSubCategory.
        cat = propGrid.AppendSubCategory(parentCategory, 1, "Fill-in-the-Blanks")
        cat.Property.Tag = Enumerations.PropertyTagEnumeration.Category

        prop = propGrid.AppendProperty(cat, 3, "Numbering Style", Me, "ElementNumberingStyle", "")
        prop.Property.Feel = propGrid.GetRegisteredFeel("radiobutton")
        prop.Property.Value.Look = New VisualHint.SmartPropertyGrid.PropertyRadioButtonLook
        ' The row height grows with the number of choices. Four displayed values give a row four
        ' lines tall, one line per radio button.
        prop.Property.HeightMultiplier = prop.Property.Value.GetDisplayedValues.Length
        prop.Property.Tag = Enumerations.PropertyTagEnumeration.Refresh
        prop.Property.Comment = "Specifies the numbering style for the blanked out text."

        ' The last string binds the row to LineSpacing by name, even though its caption reads
        ' "Extra Line Spacing".
        prop = propGrid.AppendProperty(cat, 4, "Extra Line Spacing", Me, "LineSpacing", "")
        prop.Property.Feel = propGrid.GetRegisteredFeel("editupdown")
        prop.Property.Tag = Enumerations.PropertyTagEnumeration.Refresh
        prop.Property.Comment = "Sets additional spacing between the text lines in hundredths of an inch. Range 0 to 50."
    End Sub

    Public Sub New()
        MyBase.New()
    End Sub

    Public Function WriteProperties(ByVal writer As System.Xml.XmlTextWriter) As System.Xml.XmlTextWriter
        If writer IsNot Nothing Then
            writer.WriteStartElement("FillBlanks", "http://www.testmaker.example")
            ' An empty name is passed because the FillBlanks element opened above already encloses
            ' the output.
            writer = XmlUtilities.WriteProperties(writer, Me, String.Empty)
            writer.WriteEndElement()
        End If
        Return writer
    End Function

    Public Function ReadProperties(ByVal iterator As System.Xml.XPath.XPathNodeIterator) As Boolean
        ' Cloning keeps the caller's iterator position out of the helper's hands.
        XmlUtilities.ReadProperties(iterator.Clone, Me, "FillBlanks")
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
