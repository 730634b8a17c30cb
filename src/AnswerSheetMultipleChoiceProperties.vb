' Holds the answer-sheet settings for multiple-choice questions: numbering style, alternate
' numbering, lettering format, and the visibility, spacing and size of the answer bubbles.
' GetProperties shows only the three bubble settings in the grid. The first three settings are
' copied from the document by AnswerSheetQuestionItemProperties.UpdateFromDocument.
' WriteProperties and ReadProperties pass the whole object to XmlUtilities inside a MultipleChoice
' element. The owning question-item settings create, display, save, load and dispose this
' instance.
Option Explicit On 

Imports ZallaLor.ValraVo.Enumerations
Imports VisualHint.SmartPropertyGrid
Imports System.ComponentModel
Imports System.Xml

Namespace ZallaLor.ValraVo

    Public Class AnswerSheetMultipleChoiceProperties
        Implements IDisposable
#Region " Private Member Variables " 

        ''' <summary>
        ''' Uppercase until UpdateFromDocument copies the document's MultipleChoice
        ''' AnswerNumberingStyle into it.
        ''' </summary>
        Private _elementNumberingStyle As NumberingStyleEnumeration = _
            NumberingStyleEnumeration.Uppercase
        ''' <summary>
        ''' No initializer, so this is False until the document's AlternateNumbering is copied in.
        ''' </summary>
        Private _alternateNumbering As Boolean
        ''' <summary>
        ''' Normal by default. The grid labels for the values are Normal, No Vowels and No Letter I.
        ''' UpdateFromDocument overwrites it from the document.
        ''' </summary>
        Private _lettering As MultipleChoiceLetteringFormatEnumeration = _
            MultipleChoiceLetteringFormatEnumeration.Normal
        ''' <summary>
        ''' True by default, so bubbles are drawn unless they are switched off.
        ''' </summary>
        Private _answerCirclesVisible As Boolean = True
        ''' <summary>
        ''' Default 5 lies inside the 0 to 20 range the grid validator applies to
        ''' AnswerCirclesSpacing. The setter itself stores any Integer assigned from code.
        ''' </summary>
        Private _answserCirclesSpacing As Integer = 5
        ''' <summary>
        ''' Medium by default; the grid offers Small, Medium and Large.
        ''' </summary>
        Private _bubbleSize As BubbleSizeEnumeration = BubbleSizeEnumeration.Medium

#End Region 'Private Member Variables

#Region " Public Properties "

        <PropertyValueDisplayedAs(New String() {"Lower Case", "Upper Case", "Numeric"})> _
            Public Property ElementNumberingStyle() As NumberingStyleEnumeration
            Get
                Return _elementNumberingStyle
            End Get
            Set(ByVal Value As NumberingStyleEnumeration)
                _elementNumberingStyle = Value
            End Set
        End Property

        <PropertyValueDisplayedAs(New String() {"", ""})> _
            Public Property AlternateNumbering() As Boolean
            Get
                Return _alternateNumbering
            End Get
            Set(ByVal Value As Boolean)
                _alternateNumbering = Value
            End Set
        End Property

        <PropertyValueDisplayedAs(New String() {"Normal", "No Vowels", "No Letter I"})> _
            Public Property Lettering() As MultipleChoiceLetteringFormatEnumeration
            Get
                Return _lettering
            End Get
            Set(ByVal Value As MultipleChoiceLetteringFormatEnumeration)
                _lettering = Value
            End Set
        End Property

        <PropertyValueDisplayedAs(New String() {"", ""}), _
            Browsable(True)> _
            Public Property AnswerCirclesVisible() As Boolean
            Get
                Return _answerCirclesVisible
            End Get
            Set(ByVal Value As Boolean)
                _answerCirclesVisible = Value
            End Set
        End Property

        ''' <summary>
        ''' PropertyValidatorMinMax limits grid edits to 0 through 20. For example, typing 25 in the
        ''' grid is refused, while assigning 25 in code is stored unchanged.
        ''' </summary>
        <PropertyValidator(GetType(PropertyValidatorMinMax), 0, 20), _
            Browsable(True)> _
            Public Property AnswerCirclesSpacing() As Integer
            Get
                Return _answserCirclesSpacing
            End Get
            Set(ByVal Value As Integer)
                _answserCirclesSpacing = Value
            End Set
        End Property

        <PropertyValueDisplayedAs(New String() {"Small", "Medium", "Large"}), _
            Browsable(True)> _
            Public Property BubbleSize() As BubbleSizeEnumeration
            Get
                Return _bubbleSize
            End Get
            Set(ByVal Value As BubbleSizeEnumeration)
                _bubbleSize = Value
            End Set
        End Property

#End Region 'Public Properties

#Region " Public Methods "

        ''' <summary>
        ''' Adds three rows under a "Multiple Choice" subcategory, in this order: visibility,
        ''' spacing, size. Numbering style, alternate numbering and lettering are not added here.
        ''' </summary>
        Public Sub GetProperties(ByVal propGrid As PropertyGrid, _
                                 ByVal parentCategory As PropertyEnumerator) 'Not Public API
            If propGrid Is Nothing Then
                Throw New System.ArgumentNullException("propGrid")
            End If

            Dim rootCategory As PropertyEnumerator = Nothing
            Dim prop As PropertyEnumerator = Nothing

            'Add top-most level category
            rootCategory = propGrid.AppendSubCategory(parentCategory, 1, "Multiple Choice")
            rootCategory.Property.Tag = PropertyTagEnumeration.Category

            ' The binding name must match the property AnswerCirclesVisible, not the field.
            prop = propGrid.AppendProperty(rootCategory, 2, "Bubbles Visible", _
                Me, "AnswerCirclesVisible", "")
            prop.Property.Feel = propGrid.GetRegisteredFeel("checkbox")
            prop.Property.Value.Look = New PropertyCheckboxLook()
            prop.Property.Tag = PropertyTagEnumeration.Refresh
            prop.Property.Comment = "Determines whether the choice bubbles (circles) are shown."

            prop = propGrid.AppendProperty(rootCategory, 4, "Bubble Spacing", Me, "AnswerCirclesSpacing", "")
            ' The editupdown feel gives a numeric spinner, which works within the 0 to 20 range
            ' declared on the property.
            prop.Property.Feel = propGrid.GetRegisteredFeel("editupdown")
            prop.Property.Tag = PropertyTagEnumeration.Refresh
            prop.Property.Comment = "Specifies the horizontal spacing between the choice bubbles " & _
                "(circles). Increased spacing may be required for OMR (Optical Mark Recognition)." & _
                " Range 0 to 20."

            ' The radiobutton feel shows one button for each BubbleSize value listed in the
            ' attribute.
            prop = propGrid.AppendProperty(rootCategory, 3, "Bubble Size", Me, "BubbleSize", "")
            prop.Property.Feel = propGrid.GetRegisteredFeel("radiobutton")
            prop.Property.Value.Look = New PropertyRadioButtonLook()
            ' The row height is multiplied by the number of displayed values. With Small, Medium
            ' and Large that is 3, so each radio button gets its own line.
            prop.Property.HeightMultiplier = prop.Property.Value.GetDisplayedValues().Length
            prop.Property.Tag = PropertyTagEnumeration.Refresh
            prop.Property.Comment = "Sets the size of the choice bubbles relative to the current font size."

        End Sub

        Public Function WriteProperties(ByVal writer As XmlTextWriter) As XmlTextWriter 'Not Public API
            ' A Nothing writer produces no output, and Nothing is returned.
            If Not writer Is Nothing Then
                writer.WriteStartElement("MultipleChoice", "http://www.zallalor.com")
                ' Every setting, including those not shown in the grid, reaches the XML only
                ' through this call.
                writer = XmlUtilities.WriteProperties(writer, Me, String.Empty)

                writer.WriteEndElement()
            End If

            Return writer
        End Function

        Public Function ReadProperties(ByVal iterator As XPath.XPathNodeIterator) As Boolean 'Not Public API
            ' The iterator is handed to XmlUtilities as received. "MultipleChoice" must match the
            ' element WriteProperties opens. The function always returns True unless an exception
            ' is thrown.
            XmlUtilities.ReadProperties(iterator, Me, "MultipleChoice")
            Return True
        End Function

#End Region 'Public Methods

#Region "IDisposable Support"
        Private disposedValue As Boolean = False        ' To detect redundant calls

        ' IDisposable
        Protected Overridable Sub Dispose(ByVal disposing As Boolean)
            ' The flag turns repeat calls into no-ops; there are no owned resources.
            If Not Me.disposedValue Then
                If disposing Then
                End If

            End If
            Me.disposedValue = True
        End Sub

#Region " IDisposable Support "
        ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
        Public Sub Dispose() Implements IDisposable.Dispose
            ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
            Dispose(True)
            ' Suppresses finalization once disposal has been done explicitly.
            GC.SuppressFinalize(Me)
        End Sub
#End Region
#End Region

    End Class

End Namespace
