Imports System.Collections.ObjectModel
Imports System.Xml
Imports System.Xml.XPath

Namespace ZallaLor.ValraVo

    ''' <summary>
    ''' The filter levels of a test, saved in a FilterLevels element.
    ''' </summary>
    <Serializable()> _
    Public Class FilterLevelCollection
        Inherits FilterCollection(Of FilterLevel)

        Public Sub New()
            MyBase.New("FilterLevels")
        End Sub
    End Class

    ''' <summary>
    ''' The filter categories of a test, saved in a FilterCategories element.
    ''' </summary>
    <Serializable()> _
    Public Class FilterCategoryCollection
        Inherits FilterCollection(Of FilterCategory)

        Public Sub New()
            MyBase.New("FilterCategories")
        End Sub
    End Class

    ''' <summary>
    ''' What the two filter collections share. The items (FilterLevel, FilterCategory) write and read
    ''' themselves; their methods are called late-bound, since the two classes share no interface.
    ''' </summary>
    <Serializable()> _
    Public MustInherit Class FilterCollection(Of T As {IDisposable, New})
        Inherits Collection(Of T)
        Implements IDisposable

        Private Const ZallaLorNamespace As String = "http://www.zallalor.com"
        Private ReadOnly _elementName As String

        Protected Sub New(ByVal elementName As String)
            _elementName = elementName
        End Sub

        ''' <summary>
        ''' Replaces the contents with the items of source (the same item objects, not copies).
        ''' </summary>
        Public Sub GetCopy(ByVal source As Collection(Of T))
            Clear()
            If source Is Nothing Then Exit Sub
            For Each item As T In source
                Add(item)
            Next
        End Sub

        ''' <summary>
        ''' Writes one element holding an element per item. A writer of Nothing is returned as it is.
        ''' </summary>
        Public Function WriteProperties(ByVal writer As XmlTextWriter) As XmlTextWriter
            If writer Is Nothing Then Return writer
            writer.WriteStartElement(_elementName, ZallaLorNamespace)
            For Each item As Object In Me
                writer = item.WriteProperties(writer)
            Next
            writer.WriteEndElement()
            Return writer
        End Function

        ''' <summary>
        ''' Adds the items saved under iterator.Current (the Test element). Without a saved element
        ''' the collection is left as it is.
        ''' </summary>
        Public Sub ReadProperties(ByVal iterator As XPathNodeIterator)
            If iterator Is Nothing OrElse iterator.Current Is Nothing Then Exit Sub
            Dim listIterator As XPathNodeIterator = iterator.Current.SelectChildren(_elementName, ZallaLorNamespace)
            If Not listIterator.MoveNext() Then Exit Sub
            Dim itemIterator As XPathNodeIterator = listIterator.Current.SelectChildren(XPathNodeType.Element)
            While itemIterator.MoveNext()
                Dim item As Object = New T
                item.ReadProperties(itemIterator)
                Add(CType(item, T))
            End While
        End Sub

#Region " IDisposable Support "
        Private disposedValue As Boolean ' To detect redundant calls

        Protected Overridable Sub Dispose(ByVal disposing As Boolean)
            If Not Me.disposedValue AndAlso disposing Then
                For Each item As T In Me
                    If item IsNot Nothing Then item.Dispose()
                Next
                Clear()
            End If
            Me.disposedValue = True
        End Sub

        ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
        Public Sub Dispose() Implements IDisposable.Dispose
            Dispose(True)
            GC.SuppressFinalize(Me)
        End Sub
#End Region

    End Class

End Namespace
