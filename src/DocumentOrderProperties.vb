' Holds the answer numbering style for order questions. GetProperties adds it to the grid as a
' radio-button row in an "Order" subcategory, and it is stored as an Order element in XML.
' ReadProperties looks for the same name, so the two names must match.
Namespace ZallaLor.ValraVo
Public Class DocumentOrderProperties
    Implements IDisposable

    ''' <summary>
    ''' Starts as Uppercase, one of the three choices shown in the grid.
    ''' </summary>
    Private _answerNumberingStyle As Enumerations.NumberingStyleEnumeration = Enumerations.NumberingStyleEnumeration.Uppercase

    ''' <summary>
    ''' This method is declared before the property it binds to; that is harmless, because
    ''' AppendProperty finds the property by its name string.
    ''' </summary>
    Public Sub GetProperties(ByVal propGrid As VisualHint.SmartPropertyGrid.PropertyGrid, ByVal parentCategory As VisualHint.SmartPropertyGrid.PropertyEnumerator)
        If propGrid Is Nothing Then Throw New ArgumentNullException("propGrid")

        Dim cat, prop As VisualHint.SmartPropertyGrid.PropertyEnumerator

        ' parentCategory is used as given, with no null check.
        cat = propGrid.AppendSubCategory(parentCategory, 1, "Order")
        cat.Property.Tag = Enumerations.PropertyTagEnumeration.Category

        prop = propGrid.AppendProperty(cat, 3, "Answer Numbering Style", Me, "AnswerNumberingStyle", "")
        prop.Property.Feel = propGrid.GetRegisteredFeel("radiobutton")
        prop.Property.Value.Look = New VisualHint.SmartPropertyGrid.PropertyRadioButtonLook
        ' Three display strings make the radio row three lines tall.
        prop.Property.HeightMultiplier = prop.Property.Value.GetDisplayedValues.Length
        prop.Property.Tag = Enumerations.PropertyTagEnumeration.Refresh
        prop.Property.Comment = "Specifies the numbering style for the question answers."
    End Sub

    <VisualHint.SmartPropertyGrid.PropertyValueDisplayedAsAttribute("Lower Case", "Upper Case", "Numeric")>
    <System.ComponentModel.Browsable(True)>
    Public Property AnswerNumberingStyle() As Enumerations.NumberingStyleEnumeration
        Get
            AnswerNumberingStyle = _answerNumberingStyle
        End Get
        Set(ByVal Value As Enumerations.NumberingStyleEnumeration)
            _answerNumberingStyle = Value
        End Set
    End Property

    Public Sub New()
        MyBase.New()
    End Sub

    Public Function WriteProperties(ByVal writer As System.Xml.XmlTextWriter) As System.Xml.XmlTextWriter
        If writer IsNot Nothing Then
            writer.WriteStartElement("Order", "http://www.testmaker.example")
            ' An empty name is passed because the Order element opened above already encloses the
            ' output.
            writer = XmlUtilities.WriteProperties(writer, Me, String.Empty)
            writer.WriteEndElement()
        End If
        Return writer
    End Function

    Public Function ReadProperties(ByVal iterator As System.Xml.XPath.XPathNodeIterator) As Boolean
        ' A clone is handed over, so the caller's iterator is not moved by the helper.
        XmlUtilities.ReadProperties(iterator.Clone, Me, "Order")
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
