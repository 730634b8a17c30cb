' Holds the layout settings for list-with-prompts questions: answer numbering, whether answer
' lines are drawn, the width of the left column, and whether the prompt or the answer comes first.
' GetProperties binds all four settings, by name, to rows in a subcategory of the given parent,
' using radio buttons, a checkbox and an up-down editor. WriteProperties and ReadProperties are
' paired through the shared name "ListPrompts", which must match in both.
Namespace ZallaLor.ValraVo
Public Class DocumentListPromptsProperties
    Implements IDisposable

    Private _answerNumberingStyle As Enumerations.NumberingStyleEnumeration = Enumerations.NumberingStyleEnumeration.Uppercase
    Private _linesVisible As Boolean = True
    ''' <summary>
    ''' The width starts at 25, inside the 20 to 80 range the grid allows.
    ''' </summary>
    Private _columnWidth As Integer = 25
    Private _promptOrder As Enumerations.PromptOrderEnumeration = Enumerations.PromptOrderEnumeration.PromptFirst

    <System.ComponentModel.Browsable(True)>
    <VisualHint.SmartPropertyGrid.PropertyValueDisplayedAsAttribute("Lower Case", "Upper Case", "Numeric")>
    Public Property AnswerNumberingStyle() As Enumerations.NumberingStyleEnumeration
        Get
            AnswerNumberingStyle = _answerNumberingStyle
        End Get
        Set(ByVal Value As Enumerations.NumberingStyleEnumeration)
            _answerNumberingStyle = Value
        End Set
    End Property

    ''' <summary>
    ''' Both display strings are empty, so no text is supplied for either checkbox state.
    ''' </summary>
    <VisualHint.SmartPropertyGrid.PropertyValueDisplayedAsAttribute("", "")>
    <System.ComponentModel.Browsable(True)>
    Public Property LinesVisible() As Boolean
        Get
            LinesVisible = _linesVisible
        End Get
        Set(ByVal Value As Boolean)
            _linesVisible = Value
        End Set
    End Property

    ''' <summary>
    ''' The setter does not clamp the value. Only edits made through the grid are held to 20 to 80.
    ''' </summary>
    <System.ComponentModel.Browsable(True)>
    <VisualHint.SmartPropertyGrid.PropertyValidatorAttribute(GetType(VisualHint.SmartPropertyGrid.PropertyValidatorMinMax), 20, 80)>
    Public Property ColumnWidth() As Integer
        Get
            ColumnWidth = _columnWidth
        End Get
        Set(ByVal Value As Integer)
            _columnWidth = Value
        End Set
    End Property

    <System.ComponentModel.Browsable(True)>
    <VisualHint.SmartPropertyGrid.PropertyValueDisplayedAsAttribute("Prompt - Answer", "Answer - Prompt")>
    Public Property PromptOrder() As Enumerations.PromptOrderEnumeration
        Get
            PromptOrder = _promptOrder
        End Get
        Set(ByVal Value As Enumerations.PromptOrderEnumeration)
            _promptOrder = Value
        End Set
    End Property

    Public Sub GetProperties(ByVal propGrid As VisualHint.SmartPropertyGrid.PropertyGrid, ByVal parentCategory As VisualHint.SmartPropertyGrid.PropertyEnumerator)
        If propGrid Is Nothing Then Throw New ArgumentNullException("propGrid")

        Dim cat, prop As VisualHint.SmartPropertyGrid.PropertyEnumerator

        ' parentCategory goes straight to AppendSubCategory without a null check, so callers are
        ' expected to supply one.
        cat = propGrid.AppendSubCategory(parentCategory, 1, "List with Prompts")
        cat.Property.Tag = Enumerations.PropertyTagEnumeration.Category

        ' Each AppendProperty call binds a row to a property through its name string, so renaming
        ' any of the four properties means changing the matching string here.
        prop = propGrid.AppendProperty(cat, 3, "Answer Numbering Style", Me, "AnswerNumberingStyle", "")
        prop.Property.Feel = propGrid.GetRegisteredFeel("radiobutton")
        prop.Property.Value.Look = New VisualHint.SmartPropertyGrid.PropertyRadioButtonLook
        ' Three displayed values make this row three lines tall, one line per radio button.
        prop.Property.HeightMultiplier = prop.Property.Value.GetDisplayedValues.Length
        prop.Property.Tag = Enumerations.PropertyTagEnumeration.Refresh
        prop.Property.Comment = "Specifies the numbering style for the question answers."

        prop = propGrid.AppendProperty(cat, 2, "Show Answer Lines", Me, "LinesVisible", "")
        prop.Property.Feel = propGrid.GetRegisteredFeel("checkbox")
        ' The checkbox look pairs with the checkbox feel set just above, so the value is drawn as
        ' a box rather than as text.
        prop.Property.Value.Look = New VisualHint.SmartPropertyGrid.PropertyCheckboxLook
        prop.Property.Tag = Enumerations.PropertyTagEnumeration.Refresh
        prop.Property.Comment = "If checked, answer lines are visible. If unchecked, answer lines are not visible but space for the answer is retained."

        ' Only the left column's share is stored; the row's comment says the right column is sized
        ' from it.
        prop = propGrid.AppendProperty(cat, 5, "Column Width Percent", Me, "ColumnWidth", "")
        prop.Property.Feel = propGrid.GetRegisteredFeel("editupdown")
        prop.Property.Tag = Enumerations.PropertyTagEnumeration.Refresh
        prop.Property.Comment = "Sets the width of the left column as a percentage of the whole. The right column is sized accordingly. Valid range is 20% to 80%."

        prop = propGrid.AppendProperty(cat, 3, "Prompt Order", Me, "PromptOrder", "")
        prop.Property.Feel = propGrid.GetRegisteredFeel("radiobutton")
        prop.Property.Value.Look = New VisualHint.SmartPropertyGrid.PropertyRadioButtonLook
        ' PromptOrder has two display strings, so this row is two lines tall.
        prop.Property.HeightMultiplier = prop.Property.Value.GetDisplayedValues.Length
        prop.Property.Tag = Enumerations.PropertyTagEnumeration.Refresh
        prop.Property.Comment = "Specifies the order the prompt and answer are displayed in: prompt precedes answer or answer precedes prompt."
    End Sub

    Public Sub New()
        MyBase.New()
    End Sub

    Public Function WriteProperties(ByVal writer As System.Xml.XmlTextWriter) As System.Xml.XmlTextWriter
        If writer IsNot Nothing Then
            writer.WriteStartElement("ListPrompts", "http://www.testmaker.example")
            ' The ListPrompts element already encloses the output, so the helper gets an empty
            ' name.
            writer = XmlUtilities.WriteProperties(writer, Me, String.Empty)
            writer.WriteEndElement()
        End If
        Return writer
    End Function

    Public Function ReadProperties(ByVal iterator As System.Xml.XPath.XPathNodeIterator) As Boolean
        ' The helper reads from a clone, so the caller's iterator keeps its position.
        XmlUtilities.ReadProperties(iterator.Clone, Me, "ListPrompts")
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
