Imports System.Collections.ObjectModel
Imports System.Xml
Imports System.Xml.XPath

Namespace ZallaLor.ValraVo

    ''' <summary>
    ''' The paths of the tests opened or saved last, newest first (see
    ''' FileUtilities.AddToRecentDocuments). Saved in the application settings as
    ''' &lt;RecentDocuments&gt;&lt;Document&gt;path&lt;/Document&gt;...&lt;/RecentDocuments&gt;.
    ''' </summary>
    Public Class RecentDocumentCollection
        Inherits Collection(Of String)
        Implements IDisposable

        Public Function WriteProperties(ByVal writer As XmlTextWriter) As XmlTextWriter
            If writer Is Nothing Then Return writer
            writer.WriteStartElement("RecentDocuments")
            For Each path As String In Me
                writer.WriteElementString("Document", path)
            Next
            writer.WriteEndElement()
            Return writer
        End Function

        ''' <summary>
        ''' Replaces the list with the paths saved under iterator.Current (the settings root).
        ''' Without a saved list the collection is left as it is.
        ''' </summary>
        Public Sub ReadProperties(ByVal iterator As XPathNodeIterator)
            If iterator Is Nothing OrElse iterator.Current Is Nothing Then Exit Sub
            Dim listIterator As XPathNodeIterator = iterator.Current.SelectChildren("RecentDocuments", iterator.Current.NamespaceURI)
            If Not listIterator.MoveNext() Then Exit Sub
            Clear()
            Dim documentIterator As XPathNodeIterator = listIterator.Current.SelectChildren(XPathNodeType.Element)
            While documentIterator.MoveNext()
                If documentIterator.Current.Value.Trim().Length > 0 Then Add(documentIterator.Current.Value)
            End While
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Clear()
        End Sub

    End Class

End Namespace
