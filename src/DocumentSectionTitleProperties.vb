' Holds the section title's text alignment and its border, and carries the border along on every
' path. In the grid, Text Alignment is added first and the border's rows then go into the same
' Section Title category. In XML, the border is written inside the SectionTitle element after the
' title's own properties and is read back from that element. The border object is created with the
' instance.
Namespace ZallaLor.ValraVo
Public Class DocumentSectionTitleProperties
    Implements IDisposable

    ''' <summary>
    ''' GetProperties, WriteProperties and ReadProperties all reach the border through Border, so it
    ''' must not be set to Nothing before they run.
    ''' </summary>
    Private _border As New BorderProperties
    Private _textAlignment As Enumerations.AlignmentEnumerationB = Enumerations.AlignmentEnumerationB.Left

    Public Property Border() As BorderProperties
        Get
            Border = _border
        End Get
        Set(ByVal Value As BorderProperties)
            _border = Value
        End Set
    End Property

    <System.ComponentModel.Browsable(True)>
    Public Property TextAlignment() As Enumerations.AlignmentEnumerationB
        Get
            TextAlignment = _textAlignment
        End Get
        Set(ByVal Value As Enumerations.AlignmentEnumerationB)
            _textAlignment = Value
        End Set
    End Property

    Public Sub GetProperties(ByVal propGrid As VisualHint.SmartPropertyGrid.PropertyGrid, ByVal parentCategory As VisualHint.SmartPropertyGrid.PropertyEnumerator)
        If propGrid Is Nothing Then Throw New ArgumentNullException("propGrid")

        Dim cat, prop As VisualHint.SmartPropertyGrid.PropertyEnumerator

        ' A null parent makes Section Title a top-level category. DocumentDesignItemProperties
        ' passes its own category, so there it becomes a subcategory.
        If parentCategory Is Nothing Then
            cat = propGrid.AppendRootCategory(1, "Section Title")
        Else
            cat = propGrid.AppendSubCategory(parentCategory, 1, "Section Title")
        End If
        cat.Property.Tag = Enumerations.PropertyTagEnumeration.Category

        prop = propGrid.AppendProperty(cat, 3, "Text Alignment", Me, "TextAlignment", "")
        prop.Property.Feel = propGrid.GetRegisteredFeel("radiobutton")
        prop.Property.Value.Look = New VisualHint.SmartPropertyGrid.PropertyRadioButtonLook
        ' No display strings are declared for TextAlignment, so the row height follows however
        ' many values the grid displays for the enumeration, one line per radio button.
        prop.Property.HeightMultiplier = prop.Property.Value.GetDisplayedValues.Length
        prop.Property.Tag = Enumerations.PropertyTagEnumeration.Refresh
        prop.Property.Comment = "Determines the alignment for the section title text."

        ' Passing cat puts the border rows inside Section Title rather than beside it.
        Me.Border.GetProperties(propGrid, cat)
    End Sub

    Public Sub New()
        MyBase.New()
    End Sub

    Public Function WriteProperties(ByVal writer As System.Xml.XmlTextWriter) As System.Xml.XmlTextWriter
        If writer IsNot Nothing Then
            writer.WriteStartElement("SectionTitle", "http://www.testmaker.example")
            ' The title's own properties are written before the border's, both inside the
            ' SectionTitle element.
            writer = XmlUtilities.WriteProperties(writer, Me, String.Empty)
            writer = Me.Border.WriteProperties(writer)
            writer.WriteEndElement()
        End If
        Return writer
    End Function

    Public Function ReadProperties(ByVal iterator As System.Xml.XPath.XPathNodeIterator) As Boolean
        Dim i As System.Xml.XPath.XPathNodeIterator

        ' The title's own values are read from a clone, which leaves iterator free for the child
        ' selection that follows.
        XmlUtilities.ReadProperties(iterator.Clone, Me, "SectionTitle")
        i = iterator.Current.SelectChildren("SectionTitle", "http://www.testmaker.example")
        ' MoveNext moves the fresh child iterator onto the SectionTitle element, so the border
        ' reads from inside it. A clone of that position is what Border receives.
        i.MoveNext()

        i = i.Clone
        Me.Border.ReadProperties(i)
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
