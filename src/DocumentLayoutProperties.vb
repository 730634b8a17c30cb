' Holds a document's page-layout settings and moves them between a property grid and XML. The
' settings are the column count, the colors for the column line, key text, key bubbles and answer
' lines, item and line spacing, and a nested marks settings object. GetProperties adds a Layout
' category to a SmartPropertyGrid, then lets the marks object append its rows to that same
' category. WriteProperties and ReadProperties work the same way for XML, nesting the marks data
' inside the Layout element. Setting KeyTextColor also records the color it replaces in
' PreviousKeyColor. Dispose passes disposal on to the marks object.
Imports System.Drawing
Imports System.ComponentModel
Imports System.Drawing.Design
Imports System.Xml
Imports VisualHint.SmartPropertyGrid

Namespace ZallaLor.ValraVo
Public Class DocumentLayoutProperties
    Implements IDisposable


#Region "Class Members"
    ''' <summary>
    ''' Starts at the one-column value. DocumentPage adds one to this enum value to get the number
    ''' of columns it builds, so the enum's value order must stay matched to the two display strings
    ''' on the Columns property.
    ''' </summary>
    Private _columns As Enumerations.DocumentColumnEnumeration = Enumerations.DocumentColumnEnumeration.OneColumn
    Private _columnLineColor As Color = Color.Black
    Private _keyTextColor As Color = Color.Red
    Private _keyBubbleColor As Color = Color.Red
    ''' <summary>
    ''' Holds the key text color that was in effect before the last KeyTextColor assignment. It
    ''' starts equal to the key text default, so both read red until the first change.
    ''' </summary>
    Private _previousKeyColor As Color = Color.Red
    Private _answerLineColor As Color = Color.Gray
    ''' <summary>
    ''' Item and line spacing are in hundredths of an inch, per the grid comments, and the grid
    ''' validators keep them within 0 to 50. LineSpacing has no initializer, so it starts at 0.
    ''' </summary>
    Private _itemSpacing As Integer = 5
    Private _lineSpacing As Integer
    ''' <summary>
    ''' Created along with this object, so Marks is never Nothing unless a caller assigns Nothing;
    ''' Dispose checks for that case.
    ''' </summary>
    Private _marks As New DocumentMarksProperties
#End Region


#Region "Class Properties"

    ''' <summary>
    ''' The two display strings label the enum values in order in the grid, and GetProperties sizes
    ''' the radio button row from how many there are.
    ''' </summary>
    <PropertyValueDisplayedAsAttribute("1 Column", "2 Columns")>
    <Browsable(True)>
    Public Property Columns As Enumerations.DocumentColumnEnumeration
        Get
            Return _columns
        End Get
        Set(value As Enumerations.DocumentColumnEnumeration)
            _columns = value
        End Set
    End Property

    <Browsable(True)>
    <Editor(GetType(PropertyEditors.EditorColorPicker), GetType(UITypeEditor)), _
    ForceEditorAttribute()>
    Public Property ColumnLineColor As Color
        Get
            Return _columnLineColor
        End Get
        Set(value As Color)
            _columnLineColor = value
        End Set
    End Property

    <Browsable(True)>
    <Editor(GetType(PropertyEditors.EditorColorPicker), GetType(UITypeEditor)), _
    ForceEditorAttribute()>
    Public Property KeyTextColor As Color
        Get
            Return _keyTextColor
        End Get
        Set(value As Color)
            ' Saves the outgoing color before overwriting it. Setting red and then blue leaves
            ' PreviousKeyColor red; assigning the same color again makes both equal.
            _previousKeyColor = _keyTextColor
            _keyTextColor = value
        End Set
    End Property

    <Browsable(True)>
    <Editor(GetType(PropertyEditors.EditorColorPicker), GetType(UITypeEditor)), _
    ForceEditorAttribute()>
    Public Property KeyBubbleColor As Color
        Get
            Return _keyBubbleColor
        End Get
        Set(value As Color)
            _keyBubbleColor = value
        End Set
    End Property

    ''' <summary>
    ''' Unlike the other colors, this one has no color picker editor and GetProperties adds no row
    ''' for it, so it changes only through code or XML reading.
    ''' </summary>
    <Browsable(True)>
    Public Property PreviousKeyColor As Color
        Get
            Return _previousKeyColor
        End Get
        Set(value As Color)
            _previousKeyColor = value
        End Set
    End Property

    <Browsable(True)>
    <Editor(GetType(PropertyEditors.EditorColorPicker), GetType(UITypeEditor)), _
    ForceEditorAttribute()>
    Public Property AnswerLineColor As Color
        Get
            Return _answerLineColor
        End Get
        Set(value As Color)
            _answerLineColor = value
        End Set
    End Property

    <Browsable(True)>
    <PropertyValidatorAttribute(GetType(PropertyValidatorMinMax), 0, 50)>
    Public Property ItemSpacing As Integer
        Get
            Return _itemSpacing
        End Get
        Set(value As Integer)
            _itemSpacing = value
        End Set
    End Property

    <Browsable(True)>
    <PropertyValidatorAttribute(GetType(PropertyValidatorMinMax), 0, 50)>
    Public Property LineSpacing As Integer
        Get
            Return _lineSpacing
        End Get
        Set(value As Integer)
            _lineSpacing = value
        End Set
    End Property

    Public Property Marks As DocumentMarksProperties
        Get
            Return _marks
        End Get
        Set(value As DocumentMarksProperties)
            _marks = value
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Throws on a Nothing grid. Otherwise it appends a Layout root category and its rows, each
    ''' bound by property name to this object. The category is tagged Category and each row is
    ''' tagged Refresh.
    ''' </summary>
    Public Sub GetProperties(propGrid As PropertyGrid)
        If propGrid Is Nothing Then
            Throw New ArgumentNullException("propGrid")
        Else
            ' Display each of the layout properties.
            Dim categ0 As PropertyEnumerator = Nothing
            Dim prop0 As PropertyEnumerator = Nothing

            categ0 = propGrid.AppendRootCategory(1, "Layout")
            categ0.Property.Tag = Enumerations.PropertyTagEnumeration.Category

            ' The Columns row gets a radio button feel and look instead of the default editor,
            ' giving one button per display string.
            prop0 = propGrid.AppendProperty(categ0, 3, "Columns", Me, "Columns", "")
            prop0.Property.Feel = propGrid.GetRegisteredFeel("radiobutton")
            prop0.Property.Value.Look = New PropertyRadioButtonLook()
            ' Makes the row as tall as the number of choices, two here, so each radio button gets
            ' its own line.
            prop0.Property.HeightMultiplier = prop0.Property.Value.GetDisplayedValues().Length
            prop0.Property.Tag = Enumerations.PropertyTagEnumeration.Refresh
            prop0.Property.Comment = "Specifies the number of page columns."

            prop0 = propGrid.AppendProperty(categ0, 1, "Column Line Color", Me, "ColumnLineColor", "")
            prop0.Property.Tag = Enumerations.PropertyTagEnumeration.Refresh
            prop0.Property.Comment = _
                "Specifies the color used to display the page column line. Press the ellipsis button to display the color selection dialog."

            prop0 = propGrid.AppendProperty(categ0, 1, "Key Text Color", Me, "KeyTextColor", "")
            prop0.Property.Tag = Enumerations.PropertyTagEnumeration.Refresh
            prop0.Property.Comment = _
                "Sets the color used to display the answer key text. Press the ellipsis button to display the color selection dialog."

            prop0 = propGrid.AppendProperty(categ0, 1, "Key Bubble Color", Me, "KeyBubbleColor", "")
            prop0.Property.Tag = Enumerations.PropertyTagEnumeration.Refresh
            prop0.Property.Comment = _
                "Sets the color used to display the answer key bubbles. Press the ellipsis button to display the color selection dialog."

            prop0 = propGrid.AppendProperty(categ0, 1, "Answer Line Color", Me, "AnswerLineColor", "")
            prop0.Property.Tag = Enumerations.PropertyTagEnumeration.Refresh
            prop0.Property.Comment = _
                "Specifies the color used to display the answer lines. Press the ellipsis button to display the color selection dialog."

            ' Item and line spacing use an up-down editor; the 0 to 50 range named in the comment
            ' text matches the validator on each property.
            prop0 = propGrid.AppendProperty(categ0, 4, "Item Spacing", Me, "ItemSpacing", "")
            prop0.Property.Feel = propGrid.GetRegisteredFeel("editupdown")
            prop0.Property.Tag = Enumerations.PropertyTagEnumeration.Refresh
            prop0.Property.Comment = "Sets the vertical spacing between the test items in hundredths of an inch. Range 0 to 50."

            prop0 = propGrid.AppendProperty(categ0, 4, "Line Spacing", Me, "LineSpacing", "")
            prop0.Property.Feel = propGrid.GetRegisteredFeel("editupdown")
            prop0.Property.Tag = Enumerations.PropertyTagEnumeration.Refresh
            prop0.Property.Comment = "Sets spacing between text lines in hundredths of an inch. Range 0 to 50."

            'Pass in the root category so the marks properties can be added
            'to the grid. We do it this way to keep the display order the same
            'as the dialog box.
            Me.Marks.GetProperties(propGrid, categ0)
        End If
    End Sub


#Region "Class Methods"
    ''' <summary>
    ''' Returns the writer it was given, so Nothing passes straight through with no output.
    ''' Otherwise it writes a Layout element holding this object's properties, then the marks
    ''' element inside it. ReadProperties relies on that nesting when it looks inside Layout for the
    ''' marks data.
    ''' </summary>
    Public Function WriteProperties(writer As XmlTextWriter) As XmlTextWriter
        If writer IsNot Nothing Then
            ' Record the layout options.
            writer.WriteStartElement("Layout", "http://www.zallalor.com")

            ' Write the layout properties.
            writer = XmlUtilities.WriteProperties(writer, Me, String.Empty)

            ' Write the marks properties.
            writer = Me.Marks.WriteProperties(writer)

            ' End layout options.
            writer.WriteEndElement()
        End If

        Return writer
    End Function

    ''' <summary>
    ''' Expects the iterator to be on the element that contains Layout, since its Current node is
    ''' used directly. It reads this object's values, moves a new iterator onto the Layout child,
    ''' and hands a clone of it to the marks object. Always returns True.
    ''' </summary>
    Public Function ReadProperties(iterator As XPath.XPathNodeIterator) As Boolean
        ' Read the layout properties.
        XmlUtilities.ReadProperties(iterator, Me, "Layout")

        ' Position the xml node pointer for reading the 
        ' marks properties.
        Dim layoutIterator As XPath.XPathNodeIterator = iterator.Current.SelectChildren("Layout", "http://www.zallalor.com")
        ' Moves onto the first Layout child in the same namespace WriteProperties used; that is
        ' the element the marks data was written inside.
        layoutIterator.MoveNext()
        Dim layoutClone As XPath.XPathNodeIterator = layoutIterator.Clone()

        Me.Marks.ReadProperties(layoutClone)

        Return True
    End Function
#End Region

#Region "IDisposable Support"
    ' To detect redundant calls
    Private disposedValue As Boolean

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' The flag makes repeat calls do nothing. Marks is disposed only when disposing is True,
        ' that is, when the call comes through Dispose().
        If Not Me.disposedValue Then
            If disposing Then
                If _marks IsNot Nothing Then
                    _marks.Dispose()
                End If
            End If
        End If
        Me.disposedValue = True
    End Sub

    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(disposing As Boolean) above.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
End Namespace
