' Holds the diagram section's settings for the property grid and XML. GetProperties is Shared and
' adds only an empty "Diagram" subcategory under the given parent, with no property rows. Writing
' wraps the helper's output in a Diagram element. Reading hands a clone of the iterator to the
' helper under that same name, so the two names must stay equal.
Namespace ZallaLor.ValraVo
Public Class DocumentDiagramProperties
    Implements IDisposable

    ''' <summary>
    ''' Being Shared, this method has no instance to bind rows to, so the category it creates stays
    ''' empty.
    ''' </summary>
    Public Shared Sub GetProperties(ByVal propGrid As VisualHint.SmartPropertyGrid.PropertyGrid, ByVal parentCategory As VisualHint.SmartPropertyGrid.PropertyEnumerator)
        If propGrid Is Nothing Then Throw New ArgumentNullException("propGrid")

        Dim cat As VisualHint.SmartPropertyGrid.PropertyEnumerator

        ' parentCategory is passed straight through without a null check.
        cat = propGrid.AppendSubCategory(parentCategory, 1, "Diagram")
        cat.Property.Tag = Enumerations.PropertyTagEnumeration.Category
    End Sub

    Public Sub New()
        MyBase.New()
    End Sub

    Public Function WriteProperties(ByVal writer As System.Xml.XmlTextWriter) As System.Xml.XmlTextWriter
        If writer IsNot Nothing Then
            writer.WriteStartElement("Diagram", "http://www.testmaker.example")
            writer = XmlUtilities.WriteProperties(writer, Me, String.Empty)
            writer.WriteEndElement()
        End If
        Return writer
    End Function

    Public Function ReadProperties(ByVal iterator As System.Xml.XPath.XPathNodeIterator) As Boolean
        ' Cloning keeps the caller's iterator out of the helper's hands.
        XmlUtilities.ReadProperties(iterator.Clone, Me, "Diagram")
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
