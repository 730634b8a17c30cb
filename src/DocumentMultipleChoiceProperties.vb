' Holds the layout settings for multiple-choice questions and connects them to a SmartPropertyGrid
' and to XML. The settings are column count, numbering style, alternate numbering, lettering
' format, numbers inside bubbles, bubble visibility, spacing and bubble size. GetProperties adds a
' "Multiple Choice" sub-category and binds one row per property by name. Enum properties become
' radio-button rows whose height follows their label count, booleans become checkboxes, and the
' spacing becomes an up/down editor. WriteProperties and ReadProperties round-trip the properties
' through a "MultipleChoice" element. LegacyValueToColumns turns a column count stored as display
' text back into the enum.
Imports System.ComponentModel
Imports VisualHint.SmartPropertyGrid

Namespace ZallaLor.ValraVo
    Public Class DocumentMultipleChoiceProperties
#Region "Implements IDisposable"

        Implements IDisposable

#Region "IDisposable Support"

        Private disposedValue As Boolean ' To detect redundant calls

        ''' <summary>
        ''' The disposing branch is empty, so every call only sets disposedValue; calling Dispose
        ''' again changes nothing.
        ''' </summary>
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
        ''' These defaults apply until the grid or a read overwrites them: one column, Uppercase
        ''' numbering, Normal lettering and Medium bubbles.
        ''' </summary>
        Private _columns As Enumerations.DocumentColumnEnumeration = Enumerations.DocumentColumnEnumeration.OneColumn
        Private _answerNumberingStyle As Enumerations.NumberingStyleEnumeration = Enumerations.NumberingStyleEnumeration.Uppercase

        ''' <summary>
        ''' A Boolean field that has no initializer starts False, so alternate numbering and numbers
        ''' inside bubbles begin switched off while the bubbles begin visible.
        ''' </summary>
        Private _alternateNumbering As Boolean
        Private _lettering As Enumerations.MultipleChoiceLetteringFormatEnumeration = Enumerations.MultipleChoiceLetteringFormatEnumeration.Normal

        Private _answerNumberingInCircles As Boolean
        Private _answerCirclesVisible As Boolean = True
        ''' <summary>
        ''' The field name keeps its spelling, while the public property is AnswerCirclesSpacing.
        ''' The grid binds to the property name, so the field can be renamed freely. The default of
        ''' 5 lies inside the validator's range of 0 to 20.
        ''' </summary>
        Private _answserCirclesSpacing As Integer = 5
        Private _bubbleSize As Enumerations.BubbleSizeEnumeration = Enumerations.BubbleSizeEnumeration.Medium

#End Region

#Region "Properties"

        ''' <summary>
        ''' These labels are the same strings that LegacyValueToColumns accepts. With two labels,
        ''' the row in GetProperties is two lines tall.
        ''' </summary>
        <Browsable(True)> _
        <PropertyValueDisplayedAs(New String() {"1 Column", "2 Columns"})> _
        Public Property Columns() As Enumerations.DocumentColumnEnumeration
            Get
                Return _columns
            End Get
            Set(ByVal Value As Enumerations.DocumentColumnEnumeration)
                _columns = Value
            End Set
        End Property

        <PropertyValueDisplayedAs(New String() {"Lower Case", "Upper Case", "Numeric"})> _
        <Browsable(True)> _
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
        Public Property AlternateNumbering() As Boolean
            Get
                Return _alternateNumbering
            End Get
            Set(ByVal Value As Boolean)
                _alternateNumbering = Value
            End Set
        End Property

        ''' <summary>
        ''' The three labels make the lettering row three lines tall. The grid text says this
        ''' setting has no effect when the numbering style is numeric.
        ''' </summary>
        <Browsable(True)> _
        <PropertyValueDisplayedAs(New String() {"All Letters", "No Letter I", "No Letter E or I"})> _
        Public Property Lettering() As Enumerations.MultipleChoiceLetteringFormatEnumeration
            Get
                Return _lettering
            End Get
            Set(ByVal Value As Enumerations.MultipleChoiceLetteringFormatEnumeration)
                _lettering = Value
            End Set
        End Property


        <PropertyValueDisplayedAs(New String() {"", ""})> _
        <Browsable(True)> _
        Public Property AnswerNumberingInCircles() As Boolean
            Get
                Return _answerNumberingInCircles
            End Get
            Set(ByVal Value As Boolean)
                _answerNumberingInCircles = Value
            End Set
        End Property

        <PropertyValueDisplayedAs(New String() {"", ""})> _
        <Browsable(True)> _
        Public Property AnswerCirclesVisible() As Boolean
            Get
                Return _answerCirclesVisible
            End Get
            Set(ByVal Value As Boolean)
                _answerCirclesVisible = Value
            End Set
        End Property

        ''' <summary>
        ''' The grid enforces the range of 0 to 20 through this validator. The setter accepts any
        ''' integer, so direct assignments must stay in range themselves.
        ''' </summary>
        <PropertyValidator(GetType(PropertyValidatorMinMax), 0, 20)> _
        <Browsable(True)> _
        Public Property AnswerCirclesSpacing() As Integer
            Get
                Return _answserCirclesSpacing
            End Get
            Set(ByVal Value As Integer)
                _answserCirclesSpacing = Value
            End Set
        End Property


        <PropertyValueDisplayedAs(New String() {"Small", "Medium", "Large"})> _
        <Browsable(True)> _
        Public Property BubbleSize() As Enumerations.BubbleSizeEnumeration
            Get
                Return _bubbleSize
            End Get
            Set(ByVal Value As Enumerations.BubbleSizeEnumeration)
                _bubbleSize = Value
            End Set
        End Property

#End Region


#Region "Methods"

        Public Sub GetProperties(ByVal propGrid As PropertyGrid, ByVal parentCategory As PropertyEnumerator)
            ' Only propGrid is checked; parentCategory is handed to AppendSubCategory as given.
            If (propGrid Is Nothing) Then Throw New ArgumentNullException("propGrid")

            Dim multipleChoiceCategory As PropertyEnumerator = Nothing
            Dim multipleChoiceItem As PropertyEnumerator = Nothing

            multipleChoiceCategory = propGrid.AppendSubCategory(parentCategory, 1, "Multiple Choice")
            multipleChoiceCategory.Property.Tag = Enumerations.PropertyTagEnumeration.Category

            multipleChoiceItem = propGrid.AppendProperty(multipleChoiceCategory, 3, "Columns", Me, "Columns", "")
            multipleChoiceItem.Property.Feel = propGrid.GetRegisteredFeel("radiobutton")
            multipleChoiceItem.Property.Value.Look = New PropertyRadioButtonLook()
            ' The row height follows the label count: "1 Column" and "2 Columns" give a height of
            ' 2, so each radio button gets its own line.
            multipleChoiceItem.Property.HeightMultiplier = multipleChoiceItem.Property.Value.GetDisplayedValues.Length
            multipleChoiceItem.Property.Tag = Enumerations.PropertyTagEnumeration.Refresh
            multipleChoiceItem.Property.Comment = "Specifies the number of columns the choices are displayed in."

            multipleChoiceItem = propGrid.AppendProperty(multipleChoiceCategory, 3, "Numbering Style", Me, "AnswerNumberingStyle", "")
            multipleChoiceItem.Property.Feel = propGrid.GetRegisteredFeel("radiobutton")
            multipleChoiceItem.Property.Value.Look = New PropertyRadioButtonLook()
            multipleChoiceItem.Property.HeightMultiplier = multipleChoiceItem.Property.Value.GetDisplayedValues.Length
            multipleChoiceItem.Property.Tag = Enumerations.PropertyTagEnumeration.Refresh
            multipleChoiceItem.Property.Comment = "Specifies the numbering style for the choices."

            ' Checkbox rows set no HeightMultiplier, so they stay one line tall whatever labels
            ' the property carries.
            multipleChoiceItem = propGrid.AppendProperty(multipleChoiceCategory, 2, "Alternate Numbering", Me, "AlternateNumbering", "")
            multipleChoiceItem.Property.Feel = propGrid.GetRegisteredFeel("checkbox")
            multipleChoiceItem.Property.Value.Look = New PropertyCheckboxLook()
            multipleChoiceItem.Property.Tag = Enumerations.PropertyTagEnumeration.Refresh
            multipleChoiceItem.Property.Comment = "Determines whether the choice numbering is alternated between odd and even choices."

            multipleChoiceItem = propGrid.AppendProperty(multipleChoiceCategory, 3, "Lettering Format", Me, "Lettering", "")
            multipleChoiceItem.Property.Feel = propGrid.GetRegisteredFeel("radiobutton")
            multipleChoiceItem.Property.Value.Look = New PropertyRadioButtonLook()
            multipleChoiceItem.Property.HeightMultiplier = multipleChoiceItem.Property.Value.GetDisplayedValues.Length
            multipleChoiceItem.Property.Tag = Enumerations.PropertyTagEnumeration.Refresh
            multipleChoiceItem.Property.Comment = "Specifies the lettering format for the choice numbering when a letter style is selected. Does not apply if the numeric numbering style is selected."

            multipleChoiceItem = propGrid.AppendProperty(multipleChoiceCategory, 2, "Numbering in Bubbles", Me, "AnswerNumberingInCircles", "")
            multipleChoiceItem.Property.Feel = propGrid.GetRegisteredFeel("checkbox")
            multipleChoiceItem.Property.Value.Look = New PropertyCheckboxLook()
            multipleChoiceItem.Property.Tag = Enumerations.PropertyTagEnumeration.Refresh
            multipleChoiceItem.Property.Comment = "Determines whether the choice numbering is located inside bubbles (circles)."

            multipleChoiceItem = propGrid.AppendProperty(multipleChoiceCategory, 2, "Bubbles Visible", Me, "AnswerCirclesVisible", "")
            multipleChoiceItem.Property.Feel = propGrid.GetRegisteredFeel("checkbox")
            multipleChoiceItem.Property.Value.Look = New PropertyCheckboxLook()
            multipleChoiceItem.Property.Tag = Enumerations.PropertyTagEnumeration.Refresh
            multipleChoiceItem.Property.Comment = "Determines whether the choice bubbles (circles) are shown on the document."

            ' The label here reads "Number Spacing", but the row is bound to AnswerCirclesSpacing.
            ' The up/down editor gets its 0 to 20 range from the validator on that property.
            multipleChoiceItem = propGrid.AppendProperty(multipleChoiceCategory, 4, "Number Spacing", Me, "AnswerCirclesSpacing", "")
            multipleChoiceItem.Property.Feel = propGrid.GetRegisteredFeel("editupdown")
            multipleChoiceItem.Property.Tag = Enumerations.PropertyTagEnumeration.Refresh
            multipleChoiceItem.Property.Comment = "Specifies the horizontal spacing between the element numbering (with or without bubbles) and the corresponding elements. Increased spacing may be required for OMR (Optical Mark Recognition). Range 0 to 20."

            multipleChoiceItem = propGrid.AppendProperty(multipleChoiceCategory, 3, "Bubble Size", Me, "BubbleSize", "")
            multipleChoiceItem.Property.Feel = propGrid.GetRegisteredFeel("radiobutton")
            multipleChoiceItem.Property.Value.Look = New PropertyRadioButtonLook()
            ' There are three size labels, so the row is three lines tall.
            multipleChoiceItem.Property.HeightMultiplier = multipleChoiceItem.Property.Value.GetDisplayedValues.Length
            multipleChoiceItem.Property.Tag = Enumerations.PropertyTagEnumeration.Refresh
            multipleChoiceItem.Property.Comment = "Sets the size of the choice bubbles relative to the current font size."

        End Sub


#Region "Read/Write"

        Public Function WriteProperties(ByVal writer As System.Xml.XmlTextWriter) As System.Xml.XmlTextWriter
            If Not (writer Is Nothing) Then
                ' The element name here must equal the "MultipleChoice" name in ReadProperties, or
                ' saved settings are not found when read back.
                writer.WriteStartElement("MultipleChoice", "http://www.zallalor.com")

                ' The property elements are written between the start tag above and the end tag
                ' below, on the writer that the helper returns.
                writer = XmlUtilities.WriteProperties(writer, Me, String.Empty)

                writer.WriteEndElement()
            End If

            Return writer
        End Function

        Public Function ReadProperties(ByVal iterator As System.Xml.XPath.XPathNodeIterator) As Boolean
            ' This call passes the caller's iterator itself, not a clone. Any moving that the
            ' helper does is therefore visible to the caller afterwards. The function returns True
            ' regardless of what was read.
            XmlUtilities.ReadProperties(iterator, Me, "MultipleChoice")

            Return True
        End Function

        ''' <summary>
        ''' Maps a column count stored as display text onto the enum. For example, "2 Columns" sets
        ''' TwoColumns.
        ''' </summary>
        Public Sub LegacyValueToColumns(ByVal value As String)
            ' The match is exact and case-sensitive. Any other string, "3 Columns" or Nothing
            ' alike, matches no Case, so Columns keeps its current value.
            Select Case value
                Case "1 Column"
                    Columns = Enumerations.DocumentColumnEnumeration.OneColumn
                Case "2 Columns"
                    Columns = Enumerations.DocumentColumnEnumeration.TwoColumns
            End Select
        End Sub

#End Region

#End Region

    End Class
End Namespace
