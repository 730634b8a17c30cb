' Holds the two layout settings for list questions, the answer numbering style and whether answer
' lines show, and connects them to a SmartPropertyGrid and to XML. GetProperties adds a "List"
' sub-category under a parent category that the caller supplies. It binds each row to a property
' of this instance by name, so an edit in the grid goes straight into the backing field.
' WriteProperties wraps the properties in a "List" element, and ReadProperties looks for that same
' name, so the two strings must change together.
Imports System.ComponentModel
Imports VisualHint.SmartPropertyGrid

Namespace ZallaLor.ValraVo
    Public Class DocumentListProperties
#Region "Implements IDisposable"

        Implements IDisposable

#Region "IDisposable Support"

        Private disposedValue As Boolean ' To detect redundant calls

        Protected Overridable Sub Dispose(ByVal disposing As Boolean)
            If Not Me.disposedValue Then
                If disposing Then
                End If
            End If
            Me.disposedValue = True
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Dispose(True)
            GC.SuppressFinalize(Me)
        End Sub

#End Region

#End Region

#Region "Variables"

        ''' <summary>
        ''' These defaults hold until the grid or ReadProperties overwrites them: Uppercase
        ''' numbering, shown in the grid as "Upper Case", and visible answer lines.
        ''' </summary>
        Private _answerNumberingStyle As Enumerations.NumberingStyleEnumeration = Enumerations.NumberingStyleEnumeration.Uppercase

        Private _linesVisible As Boolean = True

#End Region

#Region "Properties"

        <Browsable(True)> _
        <PropertyValueDisplayedAs(New String() {"Lower Case", "Upper Case", "Numeric"})> _
        Public Property AnswerNumberingStyle() As Enumerations.NumberingStyleEnumeration
            Get
                Return _answerNumberingStyle
            End Get
            Set(ByVal Value As Enumerations.NumberingStyleEnumeration)
                _answerNumberingStyle = Value
            End Set
        End Property

        <PropertyValueDisplayedAs(New String() {"", ""})> _
        <Browsable(True)> _
        Public Property LinesVisible() As Boolean
            Get
                Return _linesVisible
            End Get
            Set(ByVal Value As Boolean)
                _linesVisible = Value
            End Set
        End Property
#End Region

#Region "Methods"

        Public Sub GetProperties(ByVal propGrid As PropertyGrid, ByVal parentCategory As PropertyEnumerator)
            ' Only propGrid is checked; parentCategory is passed to AppendSubCategory as it was
            ' given.
            If (propGrid Is Nothing) Then Throw New ArgumentNullException("propGrid")

            Dim listCategory As PropertyEnumerator = Nothing
            Dim listItem As PropertyEnumerator = Nothing

            listCategory = propGrid.AppendSubCategory(parentCategory, 1, "List")
            ' The header row carries the Category tag and each item row below it carries Refresh,
            ' so a check of the tag can tell a header from a setting.
            listCategory.Property.Tag = Enumerations.PropertyTagEnumeration.Category

            ' The grid finds the property on Me by the string "AnswerNumberingStyle", so renaming
            ' the property without changing this string breaks the binding.
            listItem = propGrid.AppendProperty(listCategory, 3, "Answer Numbering Style", Me, "AnswerNumberingStyle", "")
            listItem.Property.Feel = propGrid.GetRegisteredFeel("radiobutton")
            listItem.Property.Value.Look = New PropertyRadioButtonLook()
            ' The row gets one line per displayed label: the three labels on AnswerNumberingStyle
            ' make it three lines tall, so each radio button has its own line.
            listItem.Property.HeightMultiplier = listItem.Property.Value.GetDisplayedValues.Length
            listItem.Property.Tag = Enumerations.PropertyTagEnumeration.Refresh
            listItem.Property.Comment = "Specifies the numbering style for the question answers."

            listItem = propGrid.AppendProperty(listCategory, 2, "Show Answer Lines", Me, "LinesVisible", "")
            listItem.Property.Feel = propGrid.GetRegisteredFeel("checkbox")
            listItem.Property.Value.Look = New PropertyCheckboxLook()
            listItem.Property.Tag = Enumerations.PropertyTagEnumeration.Refresh
            listItem.Property.Comment = "If checked, answer lines are visible. If unchecked, answer lines are not visible but space for the answer is retained."

        End Sub

#Region "Read/Write"

        Public Function WriteProperties(ByVal writer As System.Xml.XmlTextWriter) As System.Xml.XmlTextWriter
            If Not (writer Is Nothing) Then
                writer.WriteStartElement("List", "http://www.zallalor.com")

                ' The helper's return value replaces writer, and the end tag is written on that
                ' returned writer, which keeps the property elements inside the "List" element.
                writer = XmlUtilities.WriteProperties(writer, Me, String.Empty)

                writer.WriteEndElement()
            End If

            Return writer
        End Function

        Public Function ReadProperties(ByVal iterator As System.Xml.XPath.XPathNodeIterator) As Boolean
            ' Clone gives the helper its own iterator at the same position, so any moving it does
            ' leaves the caller's iterator where it was; the function returns True whatever the
            ' helper finds.
            XmlUtilities.ReadProperties(iterator.Clone, Me, "List")

            Return True
        End Function

#End Region

#End Region

    End Class
End Namespace
