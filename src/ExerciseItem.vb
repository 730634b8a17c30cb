' Defines the exercise content items: plain order prompts, rich-text match and list entries, match
' index entries and sentence-diagram word items, each paired with a Collection(Of T) that disposes
' what it holds. Each item writes itself to an XmlTextWriter through XmlUtilities and adds its
' rich-text spans or word characters explicitly. It reads itself back from an XPathNodeIterator
' positioned on its own element. Each collection wraps its items in one container element in the
' project's XML namespace. On reading, the collection finds the first such container at or below
' the current node and builds one new item per child element. Clone on a collection clones each
' item into a new collection, and Dispose disposes each item and then empties the list.
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Xml.Serialization
Imports System.Xml
Imports System.Xml.XPath
Imports System.Collections.ObjectModel

Namespace ZallaLor.ValraVo
#Region "Exercise Item Lists"
#Region "Order Item"
    ''' <summary>
    ''' Prompt item. For use with Scramble Sentences and 
    ''' Sort exercises.
    ''' </summary>
    <Serializable()> _
    Public Class OrderItem
        Implements IDisposable
        Implements ICloneable
        ''' <summary>
        ''' Starts as an empty string, so readers of TextString get a string rather than Nothing
        ''' unless a caller assigns Nothing.
        ''' </summary>
        Private _textString As String = String.Empty
        ''' <summary>
        ''' Browsable(True) keeps the property visible in property-grid designers.
        ''' </summary>
        <System.ComponentModel.Browsable(True)> _
        Public Property TextString() As String
            Get
                Return _textString
            End Get
            Set(ByVal value As String)
                _textString = value
            End Set
        End Property
        ''' <summary>
        ''' This method opens and closes the OrderItem element itself and passes String.Empty as the
        ''' name argument, while XmlUtilities writes the content from this instance. The same writer
        ''' is returned so the collection can keep using the result.
        ''' </summary>
        Public Function WriteProperties(ByVal writer As XmlTextWriter) As XmlTextWriter
            writer.WriteStartElement("OrderItem")
            writer = XmlUtilities.WriteProperties(writer, Me, String.Empty)
            writer.WriteEndElement()
            Return writer
        End Function
        ''' <summary>
        ''' The iterator must be positioned on this item's own element, as the collection does with
        ''' its child iterator. A Nothing iterator leaves the item at its defaults.
        ''' </summary>
        Public Sub ReadProperties(ByVal iterator As XPathNodeIterator)
            If iterator Is Nothing = False Then XmlUtilities.ReadProperties(iterator, Me)
        End Sub
        ''' <summary>
        ''' MemberwiseClone is enough here because the only data is an immutable string. It also
        ''' copies the disposed flag, so cloning a disposed item gives a copy already marked
        ''' disposed. With no As clause the function returns Object, and callers rely on implicit
        ''' conversion.
        ''' </summary>
        Public Function Clone() Implements System.ICloneable.Clone
            Dim o As OrderItem = MyBase.MemberwiseClone()
            Return o
        End Function
#Region "IDisposable Support"
        ' To detect redundant calls
        Private disposedValue As Boolean

        ' IDisposable
        Protected Overridable Overloads Sub Dispose(ByVal disposing As Boolean)
            ' The flag makes repeated Dispose calls no-ops; this class has no managed members to
            ' release.
            If Not Me.disposedValue Then
                If disposing Then
                    ' Dispose any managed objects.
                End If
            End If
            ' The flag is set whether or not disposing is True, so a later call with True still
            ' does nothing.
            Me.disposedValue = True
        End Sub

#Region " IDisposable Support "
        ' Do not change or add Overridable to these methods.
        ' Put cleanup code in Dispose(ByVal disposing As Boolean).
        Public Overloads Sub Dispose() Implements IDisposable.Dispose
            ' No finalizer is declared in this class, so SuppressFinalize only completes the
            ' standard disposable pattern.
            Dispose(True)
            GC.SuppressFinalize(Me)
        End Sub
#End Region
#End Region
    End Class
#End Region
#Region "Order Item Collection"
    ''' <summary>
    ''' Holds OrderItems in insertion order. Items is the list underneath Collection(Of T), and
    ''' adding through it skips InsertItem, which no class here overrides, so Items.Add and Add
    ''' behave alike.
    ''' </summary>
    <Serializable()> _
    Public Class OrderItemCollection
        Inherits Collection(Of OrderItem)
        Implements IDisposable
        Implements ICloneable
        Public Sub New()
        End Sub
        ''' <summary>
        ''' A Nothing writer or an empty collection writes nothing at all, so an empty list
        ''' round-trips as no element and ReadProperties then returns without change. For example,
        ''' three items give one OrderItems element holding three OrderItem children.
        ''' </summary>
        Public Function WriteProperties(ByVal writer As XmlTextWriter) As XmlTextWriter
            If writer Is Nothing = False AndAlso Me.Count > 0 Then
                ' The container name and namespace must stay in step with the SelectDescendants
                ' call in ReadProperties, which matches on both.
                writer.WriteStartElement("OrderItems", "http://www.zallalor.com")
                Dim n As Integer
                For Each item As OrderItem In Me
                    item.WriteProperties(writer)
                    n += 1
                Next
                writer.WriteEndElement()
            End If
            Return writer
        End Function
        ''' <summary>
        ''' Found items are appended, so any items already present are kept. A caller wanting a
        ''' fresh load must clear the collection first.
        ''' </summary>
        Public Sub ReadProperties(ByVal iterator As XPathNodeIterator)
            If iterator Is Nothing = False Then
                ' SelectDescendants with matchSelf True tests the current node itself and then its
                ' whole subtree in document order, so a container nested several levels down still
                ' matches.
                Dim listIterator As XPathNodeIterator = iterator.Current.SelectDescendants("OrderItems", "http://www.zallalor.com", True)
                ' Count works on a clone of the iterator and leaves listIterator before its first
                ' node, so the MoveNext below still lands on the first container.
                If listIterator.Count = 0 Then Return
                ' Only the first matching container is read; any later ones are ignored.
                listIterator.MoveNext()
                ' Each child element becomes an item whatever its name, while text and comment
                ' children are skipped by the Element filter.
                Dim ii As XPathNodeIterator = listIterator.Current.SelectChildren(XPathNodeType.Element)
                While ii.MoveNext()
                    Dim item As New OrderItem()
                    ' The child iterator is handed over while positioned on the child, so each
                    ' item reads only its own element.
                    item.ReadProperties(ii)
                    Items.Add(item)
                End While
            End If
        End Sub
        ''' <summary>
        ''' Each item is cloned into a new collection, so the two collections hold distinct item
        ''' objects, and disposing one disposes none of the other's items.
        ''' </summary>
        Public Function Clone() As Object Implements System.ICloneable.Clone
            Dim o As New OrderItemCollection()
            For Each c As OrderItem In Me.Items
                o.Items.Add(c.Clone)
            Next
            Return o
        End Function
#Region "IDisposable Support"
        ' To detect redundant calls
        Private disposedValue As Boolean
        ' IDisposable
        Protected Overridable Overloads Sub Dispose(ByVal disposing As Boolean)
            ' Runs once; the second and later calls find the flag set and do nothing.
            If Not Me.disposedValue Then
                If disposing Then
                    ' Nothing entries are skipped, since Collection(Of T) accepts Nothing as an
                    ' item for reference types.
                    For Each item As OrderItem In Me
                        If item Is Nothing = False Then item.Dispose()
                    Next
                    ' Clear drops every reference after disposal, so the collection is empty and
                    ' reusable but its former items are unusable.
                    Me.Clear()
                End If
            End If
            Me.disposedValue = True
        End Sub

        ' This code added by Visual Basic to correctly implement the disposable pattern.
        Public Overloads Sub Dispose() Implements IDisposable.Dispose
            ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
            Dispose(True)
            GC.SuppressFinalize(Me)
        End Sub
#End Region
    End Class
#End Region
#Region "Left Match Item"
#End Region
#Region "Left Match Item Collection"
    ''' <summary>
    ''' Same container pattern as OrderItemCollection, under a LeftMatchItems element, with each
    ''' child element read into a new LeftMatchItem.
    ''' </summary>
    <Serializable()> _
    Public Class LeftMatchItemCollection
        Inherits Collection(Of LeftMatchItem)
        Implements IDisposable
        Implements ICloneable
        Public Sub New()
        End Sub
        ''' <summary>
        ''' Writes nothing for a Nothing writer or an empty list. Otherwise it writes one
        ''' LeftMatchItems container holding each item's own element in list order.
        ''' </summary>
        Public Function WriteProperties(ByVal writer As XmlTextWriter) As XmlTextWriter
            If writer Is Nothing = False AndAlso Me.Count > 0 Then
                writer.WriteStartElement("LeftMatchItems", "http://www.zallalor.com")
                Dim n As Integer
                For Each item As LeftMatchItem In Me
                    item.WriteProperties(writer)
                    n += 1
                Next
                writer.WriteEndElement()
            End If
            Return writer
        End Function
        ''' <summary>
        ''' Appends to the existing items. The iterator's current node must be the container or one
        ''' of its ancestors.
        ''' </summary>
        Public Sub ReadProperties(ByVal iterator As XPathNodeIterator)
            If iterator Is Nothing = False Then
                Dim i As XPathNavigator = iterator.Current
                ' The first LeftMatchItems element at or below the current node in document order
                ' is the one read.
                Dim listIterator As XPathNodeIterator = i.SelectDescendants("LeftMatchItems", "http://www.zallalor.com", True)
                If listIterator.Count = 0 Then Return
                listIterator.MoveNext()
                Dim ii As XPathNodeIterator = listIterator.Current.SelectChildren(XPathNodeType.Element)
                While ii.MoveNext()
                    Dim item As New LeftMatchItem()
                    item.ReadProperties(ii)
                    Items.Add(item)
                End While
            End If
        End Sub
        ''' <summary>
        ''' The copy receives whatever LeftMatchItem.Clone returns for each entry, in the same
        ''' order.
        ''' </summary>
        Public Function Clone() As Object Implements System.ICloneable.Clone
            Dim o As New LeftMatchItemCollection()
            For Each c As LeftMatchItem In Me.Items
                o.Items.Add(c.Clone)
            Next
            Return o
        End Function
#Region "IDisposable Support"
        ' To detect redundant calls
        Private disposedValue As Boolean
        ' IDisposable
        Protected Overridable Overloads Sub Dispose(ByVal disposing As Boolean)
            ' Disposes each non-null item once, then clears the list; later calls are no-ops.
            If Not Me.disposedValue Then
                If disposing Then
                    For Each item As LeftMatchItem In Me
                        If item Is Nothing = False Then item.Dispose()
                    Next
                    Me.Clear()
                End If
            End If
            Me.disposedValue = True
        End Sub

        ' This code added by Visual Basic to correctly implement the disposable pattern.
        Public Overloads Sub Dispose() Implements IDisposable.Dispose
            ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
            Dispose(True)
            GC.SuppressFinalize(Me)
        End Sub
#End Region
    End Class
#End Region
#Region "Right Match Item"
    ''' <summary>
    ''' Match entry holding plain text, RTF text, a rich-text character list, the span list those
    ''' characters are rebuilt from, and an optional image.
    ''' </summary>
    <Serializable()> _
    Public Class RightMatchItem
        Implements IDisposable
        Implements ICloneable
        Private _textString As String = String.Empty
        ''' <summary>
        ''' Kept as a separate string; nothing in this class links it to TextString or the spans, so
        ''' setting one does not update the others.
        ''' </summary>
        Private _textRtf As String = String.Empty
        ''' <summary>
        ''' WriteProperties writes TextSpans explicitly, and ReadProperties rebuilds this list from
        ''' them, so the spans are what a load restores.
        ''' </summary>
        Private _textCharacters As New RichTextCharacterCollection
        Private _textSpans As New RichTextSpanCollection
        ''' <summary>
        ''' Held by reference only: Dispose does not dispose it and Clone shares it with the copy.
        ''' </summary>
        Private _image As Image
        <System.ComponentModel.Browsable(True)> _
        Public Property TextString() As String
            Get
                Return _textString
            End Get
            Set(ByVal value As String)
                _textString = value
            End Set
        End Property
        <System.ComponentModel.Browsable(True)> _
        Public Property TextRtf() As String
            Get
                Return _textRtf
            End Get
            Set(ByVal value As String)
                _textRtf = value
            End Set
        End Property
        ''' <summary>
        ''' Friend limits replacement to this assembly. The setter swaps the reference without
        ''' disposing the list it replaces.
        ''' </summary>
        Friend Property TextCharacters() As RichTextCharacterCollection
            Get
                Return _textCharacters
            End Get
            Set(ByVal value As RichTextCharacterCollection)
                _textCharacters = value
            End Set
        End Property
        Friend Property TextSpans() As RichTextSpanCollection
            Get
                Return _textSpans
            End Get
            Set(ByVal value As RichTextSpanCollection)
                _textSpans = value
            End Set
        End Property
        <System.ComponentModel.Browsable(True)> _
        Public Property Image() As Image
            Get
                Return _image
            End Get
            Set(ByVal value As Image)
                _image = value
            End Set
        End Property
        ''' <summary>
        ''' The element holds the XmlUtilities properties first and then a TextSpans section, and
        ''' ReadProperties reads both from the same element.
        ''' </summary>
        Public Function WriteProperties(ByVal writer As XmlTextWriter) As XmlTextWriter
            writer.WriteStartElement("RightMatchItem")
            writer = XmlUtilities.WriteProperties(writer, Me, String.Empty)
            writer = TextSpans.WriteProperties(writer, "TextSpans")
            writer.WriteEndElement()
            Return writer
        End Function
        ''' <summary>
        ''' Spans must be read before characters are rebuilt, because RichTextSpansToCharacters
        ''' works from whatever TextSpans holds at that moment.
        ''' </summary>
        Public Sub ReadProperties(ByVal iterator As XPathNodeIterator)
            If iterator Is Nothing = False Then
                XmlUtilities.ReadProperties(iterator, Me)
                TextSpans.ReadProperties(iterator, "TextSpans")
                TextCharacters = RichTextUtilities.RichTextSpansToCharacters(TextSpans)
            End If
        End Sub
        ''' <summary>
        ''' MemberwiseClone copies every field reference, including Image. The two rich-text lists
        ''' are then replaced by what their own Clone methods return, so Dispose on the copy acts on
        ''' those rather than on the original's lists.
        ''' </summary>
        Public Function Clone() Implements System.ICloneable.Clone
            Dim o As RightMatchItem = MyBase.MemberwiseClone()
            o.TextCharacters = TextCharacters.Clone
            o.TextSpans = TextSpans.Clone
            Return o
        End Function
#Region "IDisposable Support"
        ' To detect redundant calls
        Private disposedValue As Boolean
        ' IDisposable
        Protected Overridable Overloads Sub Dispose(ByVal disposing As Boolean)
            ' Disposes both rich-text collections on the first call only; the image is left to
            ' whoever supplied it.
            If Not Me.disposedValue Then
                If disposing Then
                    If _textCharacters Is Nothing = False Then _textCharacters.Dispose()
                    If _textSpans Is Nothing = False Then _textSpans.Dispose()
                End If
            End If
            Me.disposedValue = True
        End Sub

        ' This code added by Visual Basic to correctly implement the disposable pattern.
        Public Overloads Sub Dispose() Implements IDisposable.Dispose
            ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
            Dispose(True)
            GC.SuppressFinalize(Me)
        End Sub
#End Region
    End Class
#End Region
#Region "Right Match Item Collection"
    ''' <summary>
    ''' Container for RightMatchItems, written under a RightMatchItems element and read back the
    ''' same way as the other collections.
    ''' </summary>
    <Serializable()> _
    Public Class RightMatchItemCollection
        Inherits Collection(Of RightMatchItem)
        Implements IDisposable
        Implements ICloneable
        Public Sub New()
        End Sub
        ''' <summary>
        ''' An empty collection writes no container. Each item writes its properties and spans
        ''' inside its own RightMatchItem element.
        ''' </summary>
        Public Function WriteProperties(ByVal writer As XmlTextWriter) As XmlTextWriter
            If writer Is Nothing = False AndAlso Me.Count > 0 Then
                writer.WriteStartElement("RightMatchItems", "http://www.zallalor.com")
                Dim n As Integer
                For Each item As RightMatchItem In Me
                    item.WriteProperties(writer)
                    n += 1
                Next
                writer.WriteEndElement()
            End If
            Return writer
        End Function
        ''' <summary>
        ''' Each child element of the first RightMatchItems container becomes a new item, whose
        ''' characters are rebuilt from its spans as it reads.
        ''' </summary>
        Public Sub ReadProperties(ByVal iterator As XPathNodeIterator)
            If iterator Is Nothing = False Then
                Dim i As XPathNavigator = iterator.Current
                Dim listIterator As XPathNodeIterator = i.SelectDescendants("RightMatchItems", "http://www.zallalor.com", True)
                If listIterator.Count = 0 Then Return
                listIterator.MoveNext()
                Dim ii As XPathNodeIterator = listIterator.Current.SelectChildren(XPathNodeType.Element)
                While ii.MoveNext()
                    Dim item As New RightMatchItem()
                    item.ReadProperties(ii)
                    Items.Add(item)
                End While
            End If
        End Sub
        ''' <summary>
        ''' Per-item Clone gives each copied entry its own rich-text list objects while still
        ''' sharing any Image.
        ''' </summary>
        Public Function Clone() As Object Implements System.ICloneable.Clone
            Dim o As New RightMatchItemCollection()
            For Each c As RightMatchItem In Me.Items
                o.Items.Add(c.Clone)
            Next
            Return o
        End Function
#Region "IDisposable Support"
        ' To detect redundant calls
        Private disposedValue As Boolean
        ' IDisposable
        Protected Overridable Overloads Sub Dispose(ByVal disposing As Boolean)
            ' Each item's Dispose releases its character and span collections before Clear empties
            ' this list.
            If Not Me.disposedValue Then
                If disposing Then
                    For Each item As RightMatchItem In Me
                        If item Is Nothing = False Then item.Dispose()
                    Next
                    Me.Clear()
                End If
            End If
            Me.disposedValue = True
        End Sub

        ' This code added by Visual Basic to correctly implement the disposable pattern.
        Public Overloads Sub Dispose() Implements IDisposable.Dispose
            ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
            Dispose(True)
            GC.SuppressFinalize(Me)
        End Sub
#End Region
    End Class
#End Region
#Region "List Item"
    ''' <summary>
    ''' Same data shape as RightMatchItem, but the caller chooses the element name, so one class
    ''' serves both list entries and prompt entries.
    ''' </summary>
    <Serializable()> _
    Public Class ListItem
        Implements IDisposable
        Implements ICloneable
        Private _textString As String = String.Empty
        Private _textRtf As String = String.Empty
        Private _textCharacters As New RichTextCharacterCollection
        Private _textSpans As New RichTextSpanCollection
        Private _image As Image
        <System.ComponentModel.Browsable(True)> _
        Public Property TextString() As String
            Get
                Return _textString
            End Get
            Set(ByVal value As String)
                _textString = value
            End Set
        End Property
        <System.ComponentModel.Browsable(True)> _
        Public Property TextRtf() As String
            Get
                Return _textRtf
            End Get
            Set(ByVal value As String)
                _textRtf = value
            End Set
        End Property
        Friend Property TextCharacters() As RichTextCharacterCollection
            Get
                Return _textCharacters
            End Get
            Set(ByVal value As RichTextCharacterCollection)
                _textCharacters = value
            End Set
        End Property
        Friend Property TextSpans() As RichTextSpanCollection
            Get
                Return _textSpans
            End Get
            Set(ByVal value As RichTextSpanCollection)
                _textSpans = value
            End Set
        End Property
        <System.ComponentModel.Browsable(True)> _
        Public Property Image() As Image
            Get
                Return _image
            End Get
            Set(ByVal value As Image)
                _image = value
            End Set
        End Property
        ''' <summary>
        ''' The prefix becomes the element name. ListItemCollection supplies either ListItem or
        ''' PromptItem depending on its own container name.
        ''' </summary>
        Public Function WriteProperties(ByVal writer As XmlTextWriter, ByVal prefix As String) As XmlTextWriter
            writer.WriteStartElement(prefix)
            writer = XmlUtilities.WriteProperties(writer, Me, String.Empty)
            writer = TextSpans.WriteProperties(writer, "TextSpans")
            writer.WriteEndElement()
            Return writer
        End Function
        ''' <summary>
        ''' Reading does not depend on the element name, so the same method loads both ListItem and
        ''' PromptItem elements.
        ''' </summary>
        Public Sub ReadProperties(ByVal iterator As XPathNodeIterator)
            If iterator Is Nothing = False Then
                XmlUtilities.ReadProperties(iterator, Me)
                ' RichTextCharacters is not saved out. It is only an aid to drawing on the view
                ' -- Now it is saved out in TextSpans. Moved init of RichTextCharacters here
                TextSpans.ReadProperties(iterator, "TextSpans")
                ' Characters are derived after the spans load, so drawing code sees text matching
                ' the saved spans.
                TextCharacters = RichTextUtilities.RichTextSpansToCharacters(TextSpans)
            End If
        End Sub
        ''' <summary>
        ''' Image stays shared with the copy, while both rich-text lists are replaced by their Clone
        ''' results.
        ''' </summary>
        Public Function Clone() Implements System.ICloneable.Clone
            Dim o As ListItem = MyBase.MemberwiseClone()
            o.TextCharacters = TextCharacters.Clone
            o.TextSpans = TextSpans.Clone
            Return o
        End Function
#Region "IDisposable Support"
        ' To detect redundant calls
        Private disposedValue As Boolean
        ' IDisposable
        Protected Overridable Overloads Sub Dispose(ByVal disposing As Boolean)
            ' Only the two rich-text collections are disposed; strings and image are left alone.
            If Not Me.disposedValue Then
                If disposing Then
                    If _textCharacters Is Nothing = False Then _textCharacters.Dispose()
                    If _textSpans Is Nothing = False Then _textSpans.Dispose()
                End If
            End If
            Me.disposedValue = True
        End Sub

        ' This code added by Visual Basic to correctly implement the disposable pattern.
        Public Overloads Sub Dispose() Implements IDisposable.Dispose
            ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
            Dispose(True)
            GC.SuppressFinalize(Me)
        End Sub
#End Region
    End Class
#End Region
#Region "List Item Collection"
    ''' <summary>
    ''' One collection type serves two lists, told apart only by the container name passed to
    ''' WriteProperties and ReadProperties.
    ''' </summary>
    <Serializable()> _
    Public Class ListItemCollection
        Inherits Collection(Of ListItem)
        Implements IDisposable
        Implements ICloneable
        Public Sub New()
        End Sub
        ''' <summary>
        ''' The prefix picks the child element name: ListItems gives ListItem children and
        ''' PromptItems gives PromptItem children. Any other prefix leaves subPrefix empty, and each
        ''' item then uses that empty string as its element name.
        ''' </summary>
        Public Function WriteProperties(ByVal writer As XmlTextWriter, ByVal prefix As String) As XmlTextWriter
            If writer Is Nothing = False Then
                Dim n As Integer
                Dim subPrefix As String = String.Empty
                Select Case prefix
                    Case "ListItems" : subPrefix = "ListItem"
                    Case "PromptItems" : subPrefix = "PromptItem"
                End Select
                ' The Nothing check comes first, but an empty list still writes nothing, matching
                ' the early return in ReadProperties.
                If Me.Count > 0 Then
                    writer.WriteStartElement(prefix, "http://www.zallalor.com")
                    For Each item As ListItem In Me
                        item.WriteProperties(writer, subPrefix)
                        n += 1
                    Next
                    writer.WriteEndElement()
                End If
            End If
            Return writer
        End Function
        ''' <summary>
        ''' The prefix must equal the container name used when writing. For example, reading with
        ''' PromptItems ignores a ListItems container even if it appears first.
        ''' </summary>
        Public Sub ReadProperties(ByVal iterator As XPathNodeIterator, ByVal prefix As String)
            If iterator Is Nothing = False Then
                Dim listIterator As XPathNodeIterator = iterator.Current.SelectDescendants(prefix, "http://www.zallalor.com", True)
                If listIterator.Count = 0 Then Return
                listIterator.MoveNext()
                Dim ii As XPathNodeIterator = listIterator.Current.SelectChildren(XPathNodeType.Element)
                While ii.MoveNext()
                    Dim item As New ListItem()
                    item.ReadProperties(ii)
                    Items.Add(item)
                End While
            End If
        End Sub
        ''' <summary>
        ''' Clones each ListItem into a new collection. The copy has no prefix of its own, since the
        ''' prefix is given on each write or read.
        ''' </summary>
        Public Function Clone() As Object Implements System.ICloneable.Clone
            Dim o As New ListItemCollection()
            For Each c As ListItem In Me.Items
                o.Items.Add(c.Clone)
            Next
            Return o
        End Function
#Region "IDisposable Support"
        ' To detect redundant calls
        Private disposedValue As Boolean
        ' IDisposable
        Protected Overridable Overloads Sub Dispose(ByVal disposing As Boolean)
            ' Disposes each entry's rich-text collections and then empties the list; later calls
            ' are no-ops.
            If Not Me.disposedValue Then
                If disposing Then
                    For Each item As ListItem In Me
                        If item Is Nothing = False Then item.Dispose()
                    Next
                    Me.Clear()
                End If
            End If
            Me.disposedValue = True
        End Sub

        ' This code added by Visual Basic to correctly implement the disposable pattern.
        Public Overloads Sub Dispose() Implements IDisposable.Dispose
            ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
            Dispose(True)
            GC.SuppressFinalize(Me)
        End Sub
#End Region
    End Class
#End Region
#Region "Match Index Item"
    ''' <summary>
    ''' Wraps one index string, which starts empty rather than Nothing.
    ''' </summary>
    <Serializable()> _
    Public Class MatchIndex
        Implements IDisposable
        Implements ICloneable
        <System.ComponentModel.Browsable(True)> _
        Public Property Index As String = String.Empty
        ''' <summary>
        ''' Unlike the other items, this method opens no element itself: it passes MatchIndex to
        ''' XmlUtilities as the name argument. A Nothing writer is returned unchanged.
        ''' </summary>
        Public Function WriteProperties(ByVal writer As XmlTextWriter) As XmlTextWriter
            If writer Is Nothing = False Then
                writer = XmlUtilities.WriteProperties(writer, Me, "MatchIndex")
            End If
            Return writer
        End Function
        ''' <summary>
        ''' Reads from the element the iterator is on; a Nothing iterator leaves Index empty.
        ''' </summary>
        Public Sub ReadProperties(ByVal iterator As XPathNodeIterator)
            If iterator Is Nothing = False Then XmlUtilities.ReadProperties(iterator, Me)
        End Sub
        ''' <summary>
        ''' A memberwise copy is complete because the only data is an immutable string plus the
        ''' disposed flag.
        ''' </summary>
        Public Function Clone() As Object Implements System.ICloneable.Clone
            Dim c As MatchIndex = MyBase.MemberwiseClone
            Return c
        End Function
#Region "IDisposable Support"
        ' To detect redundant calls
        Private disposedValue As Boolean
        ' IDisposable
        Protected Overridable Overloads Sub Dispose(ByVal disposing As Boolean)
            If Not Me.disposedValue Then
                If disposing Then
                    ' Dispose any managed objects.

                End If
            End If
            Me.disposedValue = True
        End Sub
        ' This code added by Visual Basic to correctly implement the disposable pattern.
        Public Overloads Sub Dispose() Implements IDisposable.Dispose
            ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
            Dispose(True)
            GC.SuppressFinalize(Me)
        End Sub
#End Region
    End Class
#End Region
#Region "Match Index Item Collection"
    ''' <summary>
    ''' Holds MatchIndex entries, stored under a MatchIndexes container.
    ''' </summary>
    <Serializable()> _
    Public Class MatchIndexCollection
        Inherits Collection(Of MatchIndex)
        Implements IDisposable
        Implements ICloneable
        Public Sub New()
        End Sub
        ''' <summary>
        ''' Writes nothing when empty; otherwise one MatchIndexes element, and each entry writes its
        ''' own content through XmlUtilities.
        ''' </summary>
        Public Function WriteProperties(ByVal writer As XmlTextWriter) As XmlTextWriter
            If writer Is Nothing = False AndAlso Me.Count > 0 Then
                writer.WriteStartElement("MatchIndexes", "http://www.zallalor.com")
                Dim n As Integer
                For Each item As MatchIndex In Me
                    item.WriteProperties(writer)
                    n += 1
                Next
                writer.WriteEndElement()
            End If
            Return writer
        End Function
        ''' <summary>
        ''' The first MatchIndexes element at or below the current node supplies the entries, each
        ''' child element becoming one MatchIndex appended to the list.
        ''' </summary>
        Public Sub ReadProperties(ByVal iterator As XPathNodeIterator)
            If iterator Is Nothing = False Then
                Dim i As XPathNavigator = iterator.Current
                Dim listIterator As XPathNodeIterator = i.SelectDescendants("MatchIndexes", "http://www.zallalor.com", True)
                If listIterator.Count = 0 Then Return
                listIterator.MoveNext()
                Dim ii As XPathNodeIterator = listIterator.Current.SelectChildren(XPathNodeType.Element)
                While ii.MoveNext()
                    Dim item As New MatchIndex()
                    item.ReadProperties(ii)
                    Items.Add(item)
                End While
            End If
        End Sub
        ''' <summary>
        ''' Clones each entry so the copy's Index values can change without touching the original's.
        ''' </summary>
        Public Function Clone() As Object Implements System.ICloneable.Clone
            Dim o As New MatchIndexCollection()
            For Each c As MatchIndex In Me.Items
                o.Items.Add(c.Clone)
            Next
            Return o
        End Function
#Region "IDisposable Support"
        ' To detect redundant calls
        Private disposedValue As Boolean
        ' IDisposable
        Protected Overridable Overloads Sub Dispose(ByVal disposing As Boolean)
            ' MatchIndex disposal releases nothing, so the main effect here is the Clear that
            ' empties the list.
            If Not Me.disposedValue Then
                If disposing Then
                    For Each item As MatchIndex In Me
                        If item Is Nothing = False Then item.Dispose()
                    Next
                    Me.Clear()
                End If
            End If
            Me.disposedValue = True
        End Sub

        ' This code added by Visual Basic to correctly implement the disposable pattern.
        Public Overloads Sub Dispose() Implements IDisposable.Dispose
            ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
            Dispose(True)
            GC.SuppressFinalize(Me)
        End Sub
#End Region
    End Class
#End Region
#Region "Word Item"
    ''' <summary>
    ''' A word in a sentence-diagram exercise, kept both as plain text and as a list of rich-text
    ''' characters carrying font, colour and measured size.
    ''' </summary>
    <Serializable()> _
    Public Class WordItem
        Implements IDisposable
        Implements ICloneable
        ' word item is used to compose prompt and answer text in sentence diagramming exercise
        <System.ComponentModel.Browsable(True)> _
        Public Property WordText As String = String.Empty
        ''' <summary>
        ''' As an auto-property its backing field is _WordCharacters, which Dispose names as
        ''' _wordCharacters because Visual Basic names ignore case.
        ''' </summary>
        Friend Property WordCharacters As RichTextCharacterCollection = New RichTextCharacterCollection
        <System.ComponentModel.Browsable(True)> _
        Public Property WordPosition As Integer
        Public Sub New()
        End Sub
        ''' <summary>
        ''' Rebuilds WordText from scratch by joining each character's Text in list order; for
        ''' example, characters r, u and n give run. An empty list gives an empty string.
        ''' </summary>
        Public Sub CharactersToWord()
            ' Convert WordCharacters to WordText
            WordText = String.Empty
            For Each c As RichTextCharacter In WordCharacters
                WordText &= c.Text
            Next
        End Sub
        ''' <summary>
        ''' Writes a WordItem element in the project namespace, holding the XmlUtilities properties
        ''' followed by the character list.
        ''' </summary>
        Public Function WriteProperties(ByVal writer As XmlTextWriter) As XmlTextWriter
            If writer Is Nothing = False Then
                writer.WriteStartElement("WordItem", "http://www.zallalor.com")
                writer = XmlUtilities.WriteProperties(writer, Me, String.Empty)
                writer = WordCharacters.WriteProperties(writer)
                writer.WriteEndElement()
            End If
            Return writer
        End Function
        ''' <summary>
        ''' After loading, any character whose stored width is 0 is measured again with its own
        ''' font; widths already saved are kept as they are.
        ''' </summary>
        Public Sub ReadProperties(ByVal iterator As XPathNodeIterator)
            If iterator Is Nothing = False Then
                XmlUtilities.ReadProperties(iterator, Me)
                WordCharacters.ReadProperties(iterator)
                For Each c As RichTextCharacter In WordCharacters
                    If c.Width = 0 Then
                        ' A space (character code 32) is measured as the letter f, so spaces get
                        ' the same nonzero width as that letter. Each character's Text must be
                        ' non-empty, since Asc raises an ArgumentException on an empty string.
                        If Asc(c.Text) = 32 Then
                            c.Width = StringUtilities.GetNonBufferedStringWidth("f", c.Font)
                        Else
                            c.Width = StringUtilities.GetNonBufferedStringWidth(c.Text, c.Font)
                        End If
                    End If
                Next
            End If
        End Sub
        ''' <summary>
        ''' A Nothing font skips the measuring pass and changes only the colour.
        ''' </summary>
        Public Sub ApplyFontChange(ByVal newFont As Font, ByVal newColor As Color)
            If newFont Is Nothing = False Then
                For Each c As RichTextCharacter In WordCharacters
                    ' Each character gets its own Font clone, so disposing one character's font
                    ' affects neither the other characters nor the caller's newFont.
                    c.Font = newFont.Clone
                    If Asc(c.Text) = 32 Then
                        ' Widths are measured with newFont, which has the same face and size as
                        ' the clone just assigned, with the same space-as-f rule as
                        ' ReadProperties.
                        c.Width = StringUtilities.GetNonBufferedStringWidth("f", newFont)
                    Else
                        c.Width = StringUtilities.GetNonBufferedStringWidth(c.Text, newFont)
                    End If
                    ' Font.Height is the font's line spacing in pixels, so every character in the
                    ' word gets the same height.
                    c.Height = c.Font.Height
                Next
            End If
            ' Colour is set in its own pass so it applies even when newFont is Nothing.
            For Each c As RichTextCharacter In WordCharacters
                c.Color = newColor
            Next
        End Sub
        ''' <summary>
        ''' The character list is replaced by its Clone result, so font or colour changes on the
        ''' copy act on a separate list object.
        ''' </summary>
        Public Function Clone() Implements System.ICloneable.Clone
            Dim o As WordItem = MyBase.MemberwiseClone
            o.WordCharacters = WordCharacters.Clone
            Return o
        End Function
#Region "IDisposable Support"
        ' To detect redundant calls
        Private disposedValue As Boolean
        ' IDisposable
        Protected Overridable Overloads Sub Dispose(ByVal disposing As Boolean)
            ' Disposes the character list once and then sets the field to Nothing. Afterwards
            ' WordCharacters returns Nothing, and CharactersToWord or ApplyFontChange would have
            ' no list to walk.
            If Not Me.disposedValue Then
                If disposing Then
                    ' Dispose any managed objects.
                    If _wordCharacters Is Nothing = False Then
                        _wordCharacters.Dispose()
                        _wordCharacters = Nothing
                    End If
                End If
            End If
            Me.disposedValue = True
        End Sub
        ' This code added by Visual Basic to correctly implement the disposable pattern.
        Public Overloads Sub Dispose() Implements IDisposable.Dispose
            ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
            Dispose(True)
            GC.SuppressFinalize(Me)
        End Sub
#End Region
    End Class
#End Region
#Region "Word Item Collection"
    ''' <summary>
    ''' Ordered list of words for a sentence-diagram exercise, kept under a WordItems container.
    ''' </summary>
    <Serializable()> _
    Public Class WordItemCollection
        Inherits Collection(Of WordItem)
        Implements IDisposable
        Implements ICloneable
        Public Sub New()
        End Sub
        ''' <summary>
        ''' Nothing is written for an empty list. Each word writes its own WordItem element inside
        ''' the single WordItems container, in list order.
        ''' </summary>
        Public Function WriteProperties(ByVal writer As XmlTextWriter) As XmlTextWriter
            If writer Is Nothing = False AndAlso Me.Count > 0 Then
                writer.WriteStartElement("WordItems", "http://www.zallalor.com")
                Dim n As Integer
                For Each item As WordItem In Me
                    item.WriteProperties(writer)
                    n += 1
                Next
                writer.WriteEndElement()
            End If
            Return writer
        End Function
        ''' <summary>
        ''' Words are appended in document order from the first WordItems container found, and each
        ''' recomputes any zero character widths as it reads.
        ''' </summary>
        Public Sub ReadProperties(ByVal iterator As XPathNodeIterator)
            If iterator Is Nothing = False Then
                Dim item As WordItem = Nothing
                Dim listIterator As XPathNodeIterator = iterator.Current.SelectDescendants("WordItems", "http://www.zallalor.com", True)
                If listIterator.Count = 0 Then Return
                listIterator.MoveNext()
                Dim ii As XPathNodeIterator = listIterator.Current.SelectChildren(XPathNodeType.Element)
                While ii.MoveNext
                    item = New WordItem
                    item.ReadProperties(ii)
                    ' Add goes through InsertItem, which is not overridden, so it acts the same as
                    ' the Items.Add used elsewhere.
                    Add(item)
                End While
            End If
        End Sub
        ''' <summary>
        ''' Keeps only the first actualWordCount words. For example, with five words and a count of
        ''' 3, words 0 to 2 are cloned aside, the list is cleared, and those three are cloned back.
        ''' </summary>
        Public Sub Clean(ByVal actualWordCount As Integer)
            ' DO NOT USE, has not been adjusted to new word system
            Dim newWords As New WordItemCollection()
            Dim word As WordItem = Nothing
            ' Return Items to match actual word count
            ' Get actual words
            For counter As Integer = 0 To actualWordCount - 1
                ' A count larger than the list raises ArgumentOutOfRangeException on
                ' Items(counter). A count of 0 or less copies nothing, so the Clear below leaves
                ' the list empty.
                word = Items(counter).Clone
                newWords.Items.Add(word)
            Next
            ' Clear extra words
            Items.Clear()
            ' Re-add actual words
            For Each word In newWords
                ' A second clone is added, so the list holds new objects and the intermediate
                ' copies can be disposed with newWords.
                Items.Add(word.Clone)
            Next
            ' Disposes only the intermediate clones held by newWords; the words just added to this
            ' list are separate objects.
            newWords.Dispose()
        End Sub
        ''' <summary>
        ''' Clones each word, and with it its character list, into a new collection in the same
        ''' order.
        ''' </summary>
        Public Function Clone() As Object Implements System.ICloneable.Clone
            Dim o As New WordItemCollection()
            For Each c As WordItem In Me.Items
                o.Items.Add(c.Clone)
            Next
            Return o
        End Function
#Region "IDisposable Support"
        ' To detect redundant calls
        Private disposedValue As Boolean
        ' IDisposable
        Protected Overridable Overloads Sub Dispose(ByVal disposing As Boolean)
            ' Runs once: each word disposes its character list, then Clear removes all entries.
            If Not Me.disposedValue Then
                If disposing Then
                    For Each item As WordItem In Me
                        If item Is Nothing = False Then
                            item.Dispose()
                            item = Nothing
                        End If
                    Next
                    Me.Clear()
                End If
            End If
            Me.disposedValue = True
        End Sub

        ' This code added by Visual Basic to correctly implement the disposable pattern.
        Public Overloads Sub Dispose() Implements IDisposable.Dispose
            ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
            Dispose(True)
            GC.SuppressFinalize(Me)
        End Sub
#End Region
    End Class
#End Region
#End Region
End Namespace
