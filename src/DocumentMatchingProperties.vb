' Holds the layout settings for matching questions: the numbering style of the elements, a
' secondary numbering style, and the width of the left part of each match element as a percentage.
' GetProperties puts these under a "Matching" sub-category of a SmartPropertyGrid and binds each
' row by property name to this instance. The two numbering styles appear as radio buttons and the
' width appears as an up/down editor. WriteProperties and ReadProperties persist the same
' properties as a "Matching" XML element through XmlUtilities.
Imports System.ComponentModel
Imports VisualHint.SmartPropertyGrid

Namespace ZallaLor.ValraVo
    Public Class DocumentMatchingProperties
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
        ''' Both numbering styles start as Uppercase and are set independently; changing one never
        ''' touches the other.
        ''' </summary>
        Private _elementNumberingStyle As Enumerations.NumberingStyleEnumeration = Enumerations.NumberingStyleEnumeration.Uppercase
        Private _secondaryElementNumberingStyle As Enumerations.NumberingStyleEnumeration = Enumerations.NumberingStyleEnumeration.Uppercase
        ''' <summary>
        ''' The default of 50 lies inside the 20 to 80 range that the validator on ColumnWidth
        ''' allows.
        ''' </summary>
        Private _columnWidth As Integer = 50

#End Region


        <Browsable(True)> _
        <PropertyValueDisplayedAs(New String() {"Lower Case", "Upper Case", "Numeric"})> _
        Public Property ElementNumberingStyle() As Enumerations.NumberingStyleEnumeration
            Get
                Return _elementNumberingStyle
            End Get
            Set(ByVal Value As Enumerations.NumberingStyleEnumeration)
                _elementNumberingStyle = Value
            End Set
        End Property

        <Browsable(True)> _
        <PropertyValueDisplayedAs(New String() {"Lower Case", "Upper Case", "Numeric"})> _
        Public Property SecondaryElementNumberingStyle() As Enumerations.NumberingStyleEnumeration
            Get
                Return _secondaryElementNumberingStyle
            End Get
            Set(ByVal Value As Enumerations.NumberingStyleEnumeration)
                _secondaryElementNumberingStyle = Value
            End Set
        End Property

        ''' <summary>
        ''' The 20 to 80 bound comes from the validator attribute that the grid applies to edits.
        ''' The setter stores any integer it is given, so code that assigns ColumnWidth directly
        ''' must keep the value in range itself.
        ''' </summary>
        <Browsable(True)> _
        <PropertyValidator(GetType(PropertyValidatorMinMax), 20, 80)> _
        Public Property ColumnWidth() As Integer
            Get
                Return _columnWidth
            End Get
            Set(ByVal Value As Integer)
                _columnWidth = Value
            End Set
        End Property

#Region "Methods"

        Public Sub GetProperties(ByVal propGrid As PropertyGrid, ByVal parentCategory As PropertyEnumerator)
            If (propGrid Is Nothing) Then Throw New ArgumentNullException("propGrid")

            Dim matchingCategory As PropertyEnumerator = Nothing
            Dim matchingItem As PropertyEnumerator = Nothing

            matchingCategory = propGrid.AppendSubCategory(parentCategory, 1, "Matching")
            matchingCategory.Property.Tag = Enumerations.PropertyTagEnumeration.Category

            ' The third argument is only the label the grid shows; the binding uses
            ' "ElementNumberingStyle", which must match the property name exactly.
            matchingItem = propGrid.AppendProperty(matchingCategory, 3, "Element Numbering Style", Me, "ElementNumberingStyle", "")
            matchingItem.Property.Feel = propGrid.GetRegisteredFeel("radiobutton")
            matchingItem.Property.Value.Look = New PropertyRadioButtonLook()
            ' There are three labels, so the row is three lines tall and each radio button gets
            ' its own line.
            matchingItem.Property.HeightMultiplier = matchingItem.Property.Value.GetDisplayedValues.Length
            matchingItem.Property.Tag = Enumerations.PropertyTagEnumeration.Refresh
            matchingItem.Property.Comment = "Specifies the numbering style for the question elements."

            matchingItem = propGrid.AppendProperty(matchingCategory, 3, "Secondary Element Numbering Style", Me, "SecondaryElementNumberingStyle", "")
            matchingItem.Property.Feel = propGrid.GetRegisteredFeel("radiobutton")
            matchingItem.Property.Value.Look = New PropertyRadioButtonLook()
            matchingItem.Property.HeightMultiplier = matchingItem.Property.Value.GetDisplayedValues.Length
            matchingItem.Property.Tag = Enumerations.PropertyTagEnumeration.Refresh
            matchingItem.Property.Comment = "Specifies the secondary numbering style for the question elements."

            ' This row sets no Look and no HeightMultiplier, so it keeps a single line. Its range
            ' comes from the PropertyValidator on ColumnWidth, not from this call.
            matchingItem = propGrid.AppendProperty(matchingCategory, 5, "Column Width Percent", Me, "ColumnWidth", "")
            matchingItem.Property.Feel = propGrid.GetRegisteredFeel("editupdown")
            matchingItem.Property.Tag = Enumerations.PropertyTagEnumeration.Refresh
            matchingItem.Property.Comment = "Sets the width of the left match element part as a percentage of the whole match element. The second part is sized accordingly. Valid range is 20% to 80%."

        End Sub

#Region "Read/Write"

        Public Function WriteProperties(ByVal writer As System.Xml.XmlTextWriter) As System.Xml.XmlTextWriter
            If Not (writer Is Nothing) Then
                ' The element name "Matching" has to equal the name that ReadProperties passes, or
                ' saved settings are not found when they are read back.
                writer.WriteStartElement("Matching", "http://www.zallalor.com")

                writer = XmlUtilities.WriteProperties(writer, Me, String.Empty)

                writer.WriteEndElement()
            End If

            Return writer
        End Function

        Public Function ReadProperties(ByVal iterator As System.Xml.XPath.XPathNodeIterator) As Boolean
            ' The helper reads from a clone, so the caller's iterator keeps its position. The
            ' function returns True even when no "Matching" element is found.
            XmlUtilities.ReadProperties(iterator.Clone, Me, "Matching")

            Return True
        End Function

#End Region

#End Region

    End Class
End Namespace
