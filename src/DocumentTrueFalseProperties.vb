' Holds the layout settings for true/false questions and connects them to a SmartPropertyGrid and
' to XML. The settings are column count, numbering style, numbers inside bubbles, bubble
' visibility, bubble spacing and bubble size. GetProperties adds a "True False" sub-category and
' binds each row by property name to this instance, so grid edits land directly in the fields.
' WriteProperties and ReadProperties round-trip the properties through a "TrueFalse" element, and
' LegacyValueToColumns converts a column count stored as display text into the enum.
Imports System.ComponentModel
Imports VisualHint.SmartPropertyGrid

Namespace ZallaLor.ValraVo
    Public Class DocumentTrueFalseProperties
#Region "Implements IDisposable"

        Implements IDisposable

#Region "IDisposable Support"

        Private disposedValue As Boolean ' To detect redundant calls

        ''' <summary>
        ''' The disposing branch has no work in it, so each call only sets disposedValue and a
        ''' repeated call changes nothing.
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
        ''' These defaults hold until the grid or ReadProperties changes them: one column, Uppercase
        ''' numbering and Medium bubbles.
        ''' </summary>
        Private _columns As Enumerations.DocumentColumnEnumeration = Enumerations.DocumentColumnEnumeration.OneColumn
        Private _answerNumberingStyle As Enumerations.NumberingStyleEnumeration = Enumerations.NumberingStyleEnumeration.Uppercase

        ''' <summary>
        ''' This field has no initializer, so numbers start outside the bubbles while the bubbles
        ''' themselves start visible.
        ''' </summary>
        Private _answerNumberingInCircles As Boolean
        Private _answerCirclesVisible As Boolean = True
        ''' <summary>
        ''' The public property that wraps this field is AnswerCirclesSpacing, and that property
        ''' name is what the grid binds to. The default of 5 is within the allowed range of 0 to 20.
        ''' </summary>
        Private _answserCirclesSpacing As Integer = 5
        Private _bubbleSize As Enumerations.BubbleSizeEnumeration = Enumerations.BubbleSizeEnumeration.Medium

#End Region

#Region "Properties"

        ''' <summary>
        ''' LegacyValueToColumns accepts exactly these two strings, so a label changed here should
        ''' also change there to keep old values readable.
        ''' </summary>
        <PropertyValueDisplayedAs(New String() {"1 Column", "2 Columns"})> _
        <Browsable(True)> _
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


        <Browsable(True)> _
        <PropertyValueDisplayedAs(New String() {"", ""})> _
        Public Property AnswerNumberingInCircles() As Boolean
            Get
                Return _answerNumberingInCircles
            End Get
            Set(ByVal Value As Boolean)
                _answerNumberingInCircles = Value
            End Set
        End Property

        <Browsable(True)> _
        <PropertyValueDisplayedAs(New String() {"", ""})> _
        Public Property AnswerCirclesVisible() As Boolean
            Get
                Return _answerCirclesVisible
            End Get
            Set(ByVal Value As Boolean)
                _answerCirclesVisible = Value
            End Set
        End Property


        ''' <summary>
        ''' The grid limits edits to 0 to 20 through this validator, but the setter stores any
        ''' integer, so code that assigns the property directly has to respect the range.
        ''' </summary>
        <Browsable(True)> _
        <PropertyValidator(GetType(PropertyValidatorMinMax), 0, 20)> _
        Public Property AnswerCirclesSpacing() As Integer
            Get
                Return _answserCirclesSpacing
            End Get
            Set(ByVal Value As Integer)
                _answserCirclesSpacing = Value
            End Set
        End Property


        <Browsable(True)> _
        <PropertyValueDisplayedAs(New String() {"Small", "Medium", "Large"})> _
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
            ' Only propGrid is checked; parentCategory is passed on to AppendSubCategory
            ' unchecked.
            If (propGrid Is Nothing) Then Throw New ArgumentNullException("propGrid")

            Dim trueFalseCategory As PropertyEnumerator = Nothing
            Dim trueFalseItem As PropertyEnumerator = Nothing

            trueFalseCategory = propGrid.AppendSubCategory(parentCategory, 1, "True False")
            ' The header row is tagged Category while every item row is tagged Refresh, which lets
            ' the two kinds be told apart by tag.
            trueFalseCategory.Property.Tag = Enumerations.PropertyTagEnumeration.Category

            trueFalseItem = propGrid.AppendProperty(trueFalseCategory, 3, "Columns", Me, "Columns", "")
            trueFalseItem.Property.Feel = propGrid.GetRegisteredFeel("radiobutton")
            trueFalseItem.Property.Value.Look = New PropertyRadioButtonLook()
            ' Two column labels give a two-line row, with one radio button per line.
            trueFalseItem.Property.HeightMultiplier = trueFalseItem.Property.Value.GetDisplayedValues.Length
            trueFalseItem.Property.Tag = Enumerations.PropertyTagEnumeration.Refresh
            trueFalseItem.Property.Comment = "Specifies the number of columns the choices are displayed in."

            trueFalseItem = propGrid.AppendProperty(trueFalseCategory, 3, "Numbering Style", Me, "AnswerNumberingStyle", "")
            trueFalseItem.Property.Feel = propGrid.GetRegisteredFeel("radiobutton")
            trueFalseItem.Property.Value.Look = New PropertyRadioButtonLook()
            trueFalseItem.Property.HeightMultiplier = trueFalseItem.Property.Value.GetDisplayedValues.Length
            trueFalseItem.Property.Tag = Enumerations.PropertyTagEnumeration.Refresh
            trueFalseItem.Property.Comment = "Specifies the numbering style for the choices."

            ' Checkbox rows leave HeightMultiplier unset and so stay a single line.
            trueFalseItem = propGrid.AppendProperty(trueFalseCategory, 2, "Numbering in Bubbles", Me, "AnswerNumberingInCircles", "")
            trueFalseItem.Property.Feel = propGrid.GetRegisteredFeel("checkbox")
            trueFalseItem.Property.Value.Look = New PropertyCheckboxLook()
            trueFalseItem.Property.Tag = Enumerations.PropertyTagEnumeration.Refresh
            trueFalseItem.Property.Comment = "Determines whether the choice numbering is located inside bubbles (circles)."

            trueFalseItem = propGrid.AppendProperty(trueFalseCategory, 2, "Bubbles Visible", Me, "AnswerCirclesVisible", "")
            trueFalseItem.Property.Feel = propGrid.GetRegisteredFeel("checkbox")
            trueFalseItem.Property.Value.Look = New PropertyCheckboxLook()
            trueFalseItem.Property.Tag = Enumerations.PropertyTagEnumeration.Refresh
            trueFalseItem.Property.Comment = "Determines whether the choice bubbles (circles) are shown."

            ' The up/down editor sets no Look or height; its 0 to 20 range comes from the
            ' validator on AnswerCirclesSpacing.
            trueFalseItem = propGrid.AppendProperty(trueFalseCategory, 4, "Bubble Spacing", Me, "AnswerCirclesSpacing", "")
            trueFalseItem.Property.Feel = propGrid.GetRegisteredFeel("editupdown")
            trueFalseItem.Property.Tag = Enumerations.PropertyTagEnumeration.Refresh
            trueFalseItem.Property.Comment = "Specifies the horizontal spacing between the choice bubbles (circles) and the corresponding element. Increased spacing may be required for OMR (Optical Mark Recognition). Range 0 to 20."

            trueFalseItem = propGrid.AppendProperty(trueFalseCategory, 3, "Bubble Size", Me, "BubbleSize", "")
            trueFalseItem.Property.Feel = propGrid.GetRegisteredFeel("radiobutton")
            trueFalseItem.Property.Value.Look = New PropertyRadioButtonLook()
            ' The three size labels make this row three lines tall.
            trueFalseItem.Property.HeightMultiplier = trueFalseItem.Property.Value.GetDisplayedValues.Length
            trueFalseItem.Property.Tag = Enumerations.PropertyTagEnumeration.Refresh
            trueFalseItem.Property.Comment = "Sets the size of the choice bubbles relative to the current font size."

        End Sub

#Region "Read/Write"

        Public Function WriteProperties(ByVal writer As System.Xml.XmlTextWriter) As System.Xml.XmlTextWriter
            If Not (writer Is Nothing) Then
                ' "TrueFalse" must match the name that ReadProperties searches for, or saved
                ' settings are skipped when read back.
                writer.WriteStartElement("TrueFalse", "http://www.zallalor.com")

                writer = XmlUtilities.WriteProperties(writer, Me, String.Empty)

                writer.WriteEndElement()
            End If

            Return writer
        End Function

        Public Function ReadProperties(ByVal iterator As System.Xml.XPath.XPathNodeIterator) As Boolean
            ' Reading goes through a clone, so the caller's iterator is left at its position. The
            ' function returns True even when no "TrueFalse" element exists.
            XmlUtilities.ReadProperties(iterator.Clone, Me, "TrueFalse")

            Return True
        End Function

        Public Sub LegacyValueToColumns(ByVal value As String)
            ' An exact, case-sensitive match: "1 Column" sets OneColumn and "2 Columns" sets
            ' TwoColumns. Any other text, including Nothing, leaves Columns unchanged.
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
