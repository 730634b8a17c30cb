' Groups the divider and section-title settings under one "Design Items" node, both in the
' property grid and in the saved XML. Both child objects are created with the instance, and each
' one builds its own grid rows and writes and reads its own XML. This class only supplies the
' enclosing category or element, and it handles Divider before SectionTitle in the grid, write and
' read paths. Dispose passes disposal on to both children.
Namespace ZallaLor.ValraVo
Public Class DocumentDesignItemProperties
    Implements IDisposable

    Private _sectionTitle As New DocumentSectionTitleProperties
    Private _divider As New DocumentDividerProperties

    Public Property SectionTitle() As DocumentSectionTitleProperties
        Get
            SectionTitle = _sectionTitle
        End Get
        Set(ByVal Value As DocumentSectionTitleProperties)
            _sectionTitle = Value
        End Set
    End Property

    Public Property Divider() As DocumentDividerProperties
        Get
            Divider = _divider
        End Get
        Set(ByVal Value As DocumentDividerProperties)
            _divider = Value
        End Set
    End Property

    ''' <summary>
    ''' Divider and SectionTitle must not be Nothing when this runs, because their setters accept
    ''' Nothing. Both children get the new root category as their parent, so their own root-or-sub
    ''' check always takes the subcategory branch.
    ''' </summary>
    Public Sub GetProperties(ByVal propGrid As VisualHint.SmartPropertyGrid.PropertyGrid)
        If propGrid Is Nothing Then Throw New ArgumentNullException("propGrid")

        Dim cat As VisualHint.SmartPropertyGrid.PropertyEnumerator

        cat = propGrid.AppendRootCategory(1, "Design Items")
        cat.Property.Tag = Enumerations.PropertyTagEnumeration.Category

        Divider.GetProperties(propGrid, cat)
        SectionTitle.GetProperties(propGrid, cat)
    End Sub

    Public Sub New()
        MyBase.New()
    End Sub

    Public Function WriteProperties(ByVal writer As System.Xml.XmlTextWriter) As System.Xml.XmlTextWriter
        If writer IsNot Nothing Then
            writer.WriteStartElement("DesignItems", "http://www.testmaker.example")
            ' The object's own properties go inside the DesignItems element under an empty name,
            ' and then each child adds its content. The writer returned by each call is the one
            ' passed to the next call.
            writer = XmlUtilities.WriteProperties(writer, Me, String.Empty)
            writer = Me.Divider.WriteProperties(writer)
            writer = Me.SectionTitle.WriteProperties(writer)
            writer.WriteEndElement()
        End If
        Return writer
    End Function

    Public Function ReadProperties(ByVal iterator As System.Xml.XPath.XPathNodeIterator) As Boolean
        Dim i As System.Xml.XPath.XPathNodeIterator

        ' The helper gets a clone, so the caller's iterator is not the one handed over.
        XmlUtilities.ReadProperties(iterator.Clone, Me, "DesignItems")
        i = iterator.Current.SelectChildren("DesignItems", "http://www.testmaker.example")
        ' A fresh XPath child iterator sits before its first node, so MoveNext positions it on the
        ' first DesignItems element. The clone made next starts at that node, and both children
        ' read from it.
        i.MoveNext()

        i = i.Clone
        Me.Divider.ReadProperties(i)
        Me.SectionTitle.ReadProperties(i)
        ' True is returned whatever the XML contained.
        Return True
    End Function

#Region " IDisposable Support "
    Private disposedValue As Boolean = False        ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        ' The flag is set even when disposing is False, so any later call skips the child
        ' disposals.
        If Not Me.disposedValue Then
            If disposing Then
                If Me._divider IsNot Nothing Then Me._divider.Dispose()
                If Me._sectionTitle IsNot Nothing Then Me._sectionTitle.Dispose()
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
