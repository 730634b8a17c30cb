Imports System.ComponentModel
Imports System.Drawing.Imaging
Imports System.Globalization
Imports System.IO
Imports System.Reflection
Imports System.Xml
Imports System.Xml.XPath

Namespace ZallaLor.ValraVo

    ''' <summary>
    ''' Saves and loads the simple settings of an object as XML elements, one per property. The
    ''' settings classes, the test items and the application settings all rest on this.
    ''' </summary>
    ''' <remarks>
    ''' A property is saved when it is public, readable and writable, marked Browsable(True), and of
    ''' type String, Boolean, a number, an enumeration, Color, Font or Image. Values that only the
    ''' layout computes carry no Browsable attribute and are not saved.
    ''' Each value is written as &lt;PropertyName&gt;text&lt;/PropertyName&gt; in the namespace of the
    ''' enclosing element: numbers and Booleans in invariant culture, enumerations by name, a Color
    ''' by name or as #AARRGGBB, a Font as FontUtilities.GetStringFromFont gives it ("Arial|10|Bold"),
    ''' an Image as Base64 (JPEG kept as JPEG, anything else as PNG). Nothing and Color.Empty are
    ''' written as an empty element and read back as Nothing (a String as String.Empty).
    ''' A prefix names an element that wraps the values: WriteProperties writes it, and
    ''' ReadProperties looks for it among the children of iterator.Current. Without a prefix the
    ''' values are read from the children of iterator.Current itself.
    ''' </remarks>
    Module XmlUtilities

        ' The saved properties of each type, in declaration order.
        Private ReadOnly savedProperties As New Dictionary(Of Type, List(Of PropertyInfo))

        ''' <summary>
        ''' Writes the saved properties of source, inside an element named prefix unless prefix is
        ''' empty. Returns the writer.
        ''' </summary>
        Public Function WriteProperties(ByVal writer As XmlTextWriter, ByVal source As Object, ByVal prefix As String) As XmlTextWriter
            If writer Is Nothing OrElse source Is Nothing Then Return writer

            If Not String.IsNullOrEmpty(prefix) Then writer.WriteStartElement(prefix)
            For Each prop As PropertyInfo In GetSavedProperties(source.GetType())
                Dim value As Object = prop.GetValue(source, Nothing)
                Dim text As String = String.Empty
                If value IsNot Nothing Then text = ToXmlText(value)
                writer.WriteElementString(prop.Name, text)
            Next
            If Not String.IsNullOrEmpty(prefix) Then writer.WriteEndElement()

            Return writer
        End Function

        ''' <summary>
        ''' Reads back what WriteProperties wrote. Elements are matched by local name, whatever
        ''' their namespace, and applied in document order. Elements that hold other elements,
        ''' unknown names and values that cannot be converted are passed over. The iterator is not
        ''' moved.
        ''' </summary>
        Public Sub ReadProperties(ByVal iterator As XPathNodeIterator, ByVal target As Object, Optional ByVal prefix As String = "")
            If iterator Is Nothing OrElse iterator.Current Is Nothing OrElse target Is Nothing Then Exit Sub

            Dim parent As XPathNavigator = iterator.Current
            If Not String.IsNullOrEmpty(prefix) Then
                parent = FindChild(parent, prefix)
                If parent Is Nothing Then Exit Sub
            End If

            Dim properties As List(Of PropertyInfo) = GetSavedProperties(target.GetType())
            Dim children As XPathNodeIterator = parent.SelectChildren(XPathNodeType.Element)
            While children.MoveNext()
                Dim node As XPathNavigator = children.Current
                Dim prop As PropertyInfo = FindProperty(properties, node.LocalName)
                If prop Is Nothing OrElse node.SelectChildren(XPathNodeType.Element).Count > 0 Then Continue While
                Try
                    prop.SetValue(target, FromXmlText(node.Value, prop.PropertyType), Nothing)
                Catch ex As Exception When TypeOf ex Is FormatException OrElse TypeOf ex Is ArgumentException OrElse TypeOf ex Is OverflowException _
                    OrElse TypeOf ex Is InvalidCastException OrElse TypeOf ex Is IndexOutOfRangeException OrElse TypeOf ex Is TargetInvocationException
                    ' A damaged value leaves the property at its current value.
                End Try
            End While
        End Sub

        ''' <summary>
        ''' Records which program and version wrote the file, in an ApplicationInfo element.
        ''' </summary>
        Public Function WriteApplicationInfo(ByVal writer As XmlTextWriter) As XmlTextWriter
            If writer Is Nothing Then Return writer

            writer.WriteStartElement("ApplicationInfo")
            writer.WriteElementString("ProductName", Application.ProductName)
            writer.WriteElementString("ProductVersion", Application.ProductVersion)
            writer.WriteEndElement()

            Return writer
        End Function

        Private Function GetSavedProperties(ByVal sourceType As Type) As List(Of PropertyInfo)
            Dim properties As List(Of PropertyInfo) = Nothing
            If savedProperties.TryGetValue(sourceType, properties) Then Return properties

            properties = New List(Of PropertyInfo)
            For Each prop As PropertyInfo In sourceType.GetProperties(BindingFlags.Public Or BindingFlags.Instance)
                Dim browsable As BrowsableAttribute = CType(Attribute.GetCustomAttribute(prop, GetType(BrowsableAttribute), True), BrowsableAttribute)
                If browsable IsNot Nothing AndAlso browsable.Browsable AndAlso prop.CanRead AndAlso prop.GetSetMethod() IsNot Nothing _
                    AndAlso prop.GetIndexParameters().Length = 0 AndAlso IsSimpleType(prop.PropertyType) _
                    AndAlso FindProperty(properties, prop.Name) Is Nothing Then
                    properties.Add(prop)
                End If
            Next
            savedProperties(sourceType) = properties
            Return properties
        End Function

        ' The property with the given name, or Nothing.
        Private Function FindProperty(ByVal properties As List(Of PropertyInfo), ByVal name As String) As PropertyInfo
            For Each prop As PropertyInfo In properties
                If prop.Name = name Then Return prop
            Next
            Return Nothing
        End Function

        Private Function IsSimpleType(ByVal valueType As Type) As Boolean
            Return valueType Is GetType(String) OrElse valueType.IsPrimitive OrElse valueType.IsEnum OrElse valueType Is GetType(Decimal) _
                OrElse valueType Is GetType(Color) OrElse valueType Is GetType(Font) OrElse GetType(Image).IsAssignableFrom(valueType)
        End Function

        Private Function ToXmlText(ByVal value As Object) As String
            If TypeOf value Is Color Then
                Dim valueColor As Color = CType(value, Color)
                If valueColor.IsEmpty Then Return String.Empty
                If valueColor.IsNamedColor Then Return valueColor.Name
                Return "#" & valueColor.ToArgb().ToString("X8", CultureInfo.InvariantCulture)
            ElseIf TypeOf value Is Font Then
                Return FontUtilities.GetStringFromFont(CType(value, Font))
            ElseIf TypeOf value Is Image Then
                Dim valueImage As Image = CType(value, Image)
                Using stream As New MemoryStream
                    Dim format As ImageFormat = ImageFormat.Png
                    If valueImage.RawFormat.Equals(ImageFormat.Jpeg) Then format = ImageFormat.Jpeg
                    valueImage.Save(stream, format)
                    Return Convert.ToBase64String(stream.ToArray())
                End Using
            End If
            Return Convert.ToString(value, CultureInfo.InvariantCulture)
        End Function

        Private Function FromXmlText(ByVal text As String, ByVal valueType As Type) As Object
            If valueType Is GetType(String) Then Return text
            If valueType.IsEnum Then Return [Enum].Parse(valueType, text, True)
            If valueType Is GetType(Color) Then
                If text.Length = 0 Then Return Color.Empty
                If text.StartsWith("#", StringComparison.Ordinal) Then Return Color.FromArgb(Integer.Parse(text.Substring(1), NumberStyles.HexNumber, CultureInfo.InvariantCulture))
                Return Color.FromName(text)
            End If
            If valueType Is GetType(Font) Then
                If text.Length = 0 Then Return Nothing
                Return FontUtilities.GetFontFromString(text)
            End If
            If GetType(Image).IsAssignableFrom(valueType) Then Return ImageUtilities.ImageFromBase64String(text)
            Return Convert.ChangeType(text, valueType, CultureInfo.InvariantCulture)
        End Function

        ' The first child element with the given local name, in any namespace, or Nothing.
        Private Function FindChild(ByVal parent As XPathNavigator, ByVal localName As String) As XPathNavigator
            Dim children As XPathNodeIterator = parent.SelectChildren(XPathNodeType.Element)
            While children.MoveNext()
                If children.Current.LocalName = localName Then Return children.Current.Clone()
            End While
            Return Nothing
        End Function

    End Module

End Namespace
