Imports System.Drawing
Imports System.ComponentModel
Imports System.Drawing.Design
Imports System.Xml
Imports VisualHint.SmartPropertyGrid

Namespace ZallaLor.ValraVo
''' <summary>
''' Answer-sheet page layout settings. They are shown under the Layout grid category and saved as a
''' namespaced Layout element inside AnswerSheetOptions.
''' </summary>
Public Class AnswerSheetLayoutProperties
    Implements IDisposable

#Region "Class Members"
    ''' <summary>
    ''' The value plus one is the number of page columns, 1 to 4.
    ''' </summary>
    Private _columns As Enumerations.FourColumnEnumeration = Enumerations.FourColumnEnumeration.OneColumn
    ''' <summary>
    ''' Column dividers default to black. AnswerSheetPage passes this colour to every column, but
    ''' only columns other than the last draw a line.
    ''' </summary>
    Private _columnLineColor As Color = Color.Black
    Private _keyTextColor As Color = Color.Red
    Private _answerLineColor As Color = Color.Gray
    Private _itemSpacing As Integer = 5
    ''' <summary>
    ''' No initializer, so line spacing starts at 0, unlike ItemSpacing's 5.
    ''' </summary>
    Private _lineSpacing As Integer
#End Region

#Region "Class Properties"

    <PropertyValueDisplayedAs(New String() {"1 Column", "2 Columns", "3 Columns", "4 Columns"})>
    <Browsable(True)>
    Public Property Columns As Enumerations.FourColumnEnumeration
        Get
            Return _columns
        End Get
        Set(value As Enumerations.FourColumnEnumeration)
            ' No range check here. AnswerSheetPage clamps the count: a stored value of 5 gives
            ' Min(4, 5 + 1) = 4 columns, and a negative value gives 1 column.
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

    ''' <summary>
    ''' Colour of the answers shown on the key, and of the filled key bubbles.
    ''' </summary>
    <Browsable(True)>
    <Editor(GetType(PropertyEditors.EditorColorPicker), GetType(UITypeEditor)), _
    ForceEditorAttribute()>
    Public Property KeyTextColor As Color
        Get
            ' AnswerSheetListElement recolours all of its answer text with this colour.
            ' AnswerSheetMultipleChoice fills the key bubbles with it.
            Return _keyTextColor
        End Get
        Set(value As Color)
            _keyTextColor = value
        End Set
    End Property

    <Browsable(True)>
    <Editor(GetType(PropertyEditors.EditorColorPicker), GetType(UITypeEditor)), _
    ForceEditorAttribute()>
    Public Property AnswerLineColor As Color
        Get
            ' Used for the lines drawn under list answers and for the short blanks in matching and
            ' ordering entries.
            Return _answerLineColor
        End Get
        Set(value As Color)
            _answerLineColor = value
        End Set
    End Property

    ''' <summary>
    ''' Hundredths of an inch between entries; the grid limits it to 0 to 50.
    ''' </summary>
    <Browsable(True)>
    <PropertyValidatorAttribute(GetType(PropertyValidatorMinMax), 0, 50)>
    Public Property ItemSpacing As Integer
        Get
            Return _itemSpacing
        End Get
        Set(value As Integer)
            ' The setter accepts any integer. The 0 to 50 range holds only for edits made through
            ' the grid validator.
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
            ' Passed to MyRichLabel by AnswerSheetListElement as the gap between its answer lines.
            _lineSpacing = value
        End Set
    End Property

#End Region

#Region "Class Methods"
    ''' <summary>
    ''' Builds the Layout category and its six rows. Each row binds to this object by the property
    ''' name given as a string, so renaming a property also means changing the matching argument
    ''' here. A null grid throws ArgumentNullException.
    ''' </summary>
    Public Sub GetProperties(propGrid As PropertyGrid)
        If propGrid Is Nothing Then
            Throw New ArgumentNullException("propGrid")
        Else
            Dim categ0 As PropertyEnumerator = Nothing
            Dim prop0 As PropertyEnumerator = Nothing

            categ0 = propGrid.AppendRootCategory(1, "Layout")
            ' The category row is tagged Category, while every property row below is tagged
            ' Refresh.
            categ0.Property.Tag = Enumerations.PropertyTagEnumeration.Category

            prop0 = propGrid.AppendProperty(categ0, 3, "Columns", Me, "Columns", "")
            ' The radio-button feel and look show Columns as four choices rather than a drop-down.
            prop0.Property.Feel = propGrid.GetRegisteredFeel("radiobutton")
            prop0.Property.Value.Look = New PropertyRadioButtonLook()
            ' One row per choice, so each radio button gets its own line.
            prop0.Property.HeightMultiplier = prop0.Property.Value.GetDisplayedValues().Length
            prop0.Property.Tag = Enumerations.PropertyTagEnumeration.Refresh
            prop0.Property.Comment = "Specifies the number of page columns."

            prop0 = propGrid.AppendProperty(categ0, 1, "Column Line Color", Me, "ColumnLineColor", "")
            prop0.Property.Tag = Enumerations.PropertyTagEnumeration.Refresh
            prop0.Property.Comment = _
                "Specifies the color used to display the page column lines. Press the ellipsis button to display the color selection dialog."

            prop0 = propGrid.AppendProperty(categ0, 1, "Key Color", Me, "KeyTextColor", "")
            prop0.Property.Tag = Enumerations.PropertyTagEnumeration.Refresh
            prop0.Property.Comment = _
                "Sets the color used to display the answer key text and bubbles. Press the ellipsis button to display the color selection dialog."

            prop0 = propGrid.AppendProperty(categ0, 1, "Answer Line Color", Me, "AnswerLineColor", "")
            prop0.Property.Tag = Enumerations.PropertyTagEnumeration.Refresh
            prop0.Property.Comment = _
                "Specifies the color used to display the answer lines. Press the ellipsis button to display the color selection dialog."

            prop0 = propGrid.AppendProperty(categ0, 4, "Item Spacing", Me, "ItemSpacing", "")
            ' The up-down feel steps the value, and the validator on the property keeps it within
            ' 0 to 50.
            prop0.Property.Feel = propGrid.GetRegisteredFeel("editupdown")
            prop0.Property.Tag = Enumerations.PropertyTagEnumeration.Refresh
            prop0.Property.Comment = "Sets the vertical spacing between the answer entries in hundredths of an inch. Range 0 to 50."

            prop0 = propGrid.AppendProperty(categ0, 4, "Line Spacing", Me, "LineSpacing", "")
            prop0.Property.Feel = propGrid.GetRegisteredFeel("editupdown")
            prop0.Property.Tag = Enumerations.PropertyTagEnumeration.Refresh
            prop0.Property.Comment = "Sets spacing between answer lines in hundredths of an inch. Range 0 to 50."
        End If
    End Sub

    ''' <summary>
    ''' All browsable values are written as one Layout element in the same namespace that
    ''' ReadProperties looks up. With a null writer nothing is written and Nothing is returned.
    ''' Otherwise the writer is returned so the caller can keep writing after this block.
    ''' </summary>
    Public Function WriteProperties(writer As XmlTextWriter) As XmlTextWriter
        If writer IsNot Nothing Then
            writer.WriteStartElement("Layout", "http://www.zallalor.com")
            writer = XmlUtilities.WriteProperties(writer, Me, String.Empty)
            writer.WriteEndElement()
        End If

        Return writer
    End Function

    ''' <summary>
    ''' Expects iterator.Current to be the element that contains Layout.
    ''' </summary>
    Public Function ReadProperties(iterator As XPath.XPathNodeIterator) As Boolean
        ' Reads the values back by the same element name WriteProperties uses. True is returned
        ' whatever was found.
        XmlUtilities.ReadProperties(iterator, Me, "Layout")
        Return True
    End Function
#End Region

#Region "IDisposable Support"
    ' To detect redundant calls
    Private disposedValue As Boolean

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' Only value types are held; the flag guards repeated calls.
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
