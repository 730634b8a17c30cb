' Collects every answer-sheet question setting into one object. It holds three spacing values and
' one settings object for each question type. GetProperties builds a "Question Items" root
' category in a property grid and asks six of the section objects to add their own subcategories
' under it. WriteProperties writes the spacing values and then each section, in alphabetical
' order, inside one QuestionItems element. ReadProperties finds that element again and hands it to
' each section in the same order. UpdateFromDocument pulls numbering settings from the document's
' question-item settings, and Dispose releases most of the sections.
Option Explicit On 

Imports ZallaLor.ValraVo.Enumerations
Imports System.Reflection
Imports System.ComponentModel
Imports System.Collections.Generic
Imports VisualHint.SmartPropertyGrid
Imports System.Xml

Namespace ZallaLor.ValraVo

    Public Class AnswerSheetQuestionItemProperties
        Implements IDisposable
#Region " Private Member Variables " 

        ''' <summary>
        ''' Defaults to 5 hundredths of an inch, which is 0.05 inch, per the units stated in the
        ''' grid comment below.
        ''' </summary>
        Private _elementSpacing As Integer = 5
        Private _indent As Integer = 5
        Private _subIndent As Integer = 5

        ''' <summary>
        ''' Each section is created here, so the properties return a usable object unless a setter
        ''' later assigns Nothing.
        ''' </summary>
        Private _multipleChoice As New AnswerSheetMultipleChoiceProperties()
        Private _trueFalse As New AnswerSheetTrueFalseProperties()
        Private _matching As New AnswerSheetMatchingProperties()
        Private _list As New AnswerSheetListProperties()
        Private _listPrompts As New AnswerSheetListPromptsProperties()
        Private _order As New AnswerSheetOrderProperties()
        Private _shortAnswer As New AnswerSheetShortAnswerProperties()
        Private _longAnswer As New AnswerSheetLongAnswerProperties()
        Private _fillBlanks As New AnswerSheetFillBlanksProperties()
        Private _diagram As New AnswerSheetDiagramProperties()

#End Region 'Private Member Variables

#Region " Public Properties "

        ''' <summary>
        ''' The validator limits grid edits to 0 through 50 hundredths of an inch (0 to 0.5 inch).
        ''' The setter stores any value assigned from code.
        ''' </summary>
        <Browsable(True)> _
            <PropertyValidator(GetType(PropertyValidatorMinMax), 0, 50)> _
            Public Property ElementSpacing() As Integer
            Get
                Return _elementSpacing
            End Get
            Set(ByVal Value As Integer)
                _elementSpacing = Value
            End Set
        End Property

        <PropertyValidator(GetType(PropertyValidatorMinMax), 0, 50)> _
        <Browsable(True)> _
            Public Property Indent() As Integer
            Get
                Return _indent
            End Get
            Set(ByVal Value As Integer)
                _indent = Value
            End Set
        End Property

        <Browsable(True)> _
            <PropertyValidator(GetType(PropertyValidatorMinMax), 0, 50)> _
            Public Property SubIndent() As Integer
            Get
                Return _subIndent
            End Get
            Set(ByVal Value As Integer)
                _subIndent = Value
            End Set
        End Property

        ''' <summary>
        ''' A setter only swaps the reference. The replaced object is no longer held by this class,
        ''' so this class's Dispose will not reach it.
        ''' </summary>
        Public Property MultipleChoice() As AnswerSheetMultipleChoiceProperties
            Get
                Return _multipleChoice
            End Get
            Set(ByVal Value As AnswerSheetMultipleChoiceProperties)
                _multipleChoice = Value
            End Set
        End Property

        Public Property TrueFalse() As AnswerSheetTrueFalseProperties
            Get
                Return _trueFalse
            End Get
            Set(ByVal Value As AnswerSheetTrueFalseProperties)
                _trueFalse = Value
            End Set
        End Property

        Public Property Matching() As AnswerSheetMatchingProperties
            Get
                Return _matching
            End Get
            Set(ByVal Value As AnswerSheetMatchingProperties)
                _matching = Value
            End Set
        End Property


        Public Property List() As AnswerSheetListProperties
            Get
                Return _list
            End Get
            Set(ByVal Value As AnswerSheetListProperties)
                _list = Value
            End Set
        End Property

        Public Property ListPrompts() As AnswerSheetListPromptsProperties
            Get
                Return _listPrompts
            End Get
            Set(ByVal Value As AnswerSheetListPromptsProperties)
                _listPrompts = Value
            End Set
        End Property

        Public Property Order() As AnswerSheetOrderProperties
            Get
                Return _order
            End Get
            Set(ByVal Value As AnswerSheetOrderProperties)
                _order = Value
            End Set
        End Property

        Public Property ShortAnswer() As AnswerSheetShortAnswerProperties
            Get
                Return _shortAnswer
            End Get
            Set(ByVal Value As AnswerSheetShortAnswerProperties)
                _shortAnswer = Value
            End Set
        End Property

        Public Property LongAnswer() As AnswerSheetLongAnswerProperties
            Get
                Return _longAnswer
            End Get
            Set(ByVal Value As AnswerSheetLongAnswerProperties)
                _longAnswer = Value
            End Set
        End Property

        Public Property FillBlanks() As AnswerSheetFillBlanksProperties
            Get
                Return _fillBlanks
            End Get
            Set(ByVal Value As AnswerSheetFillBlanksProperties)
                _fillBlanks = Value
            End Set
        End Property

        Public Property Diagram() As AnswerSheetDiagramProperties
            Get
                Return _diagram
            End Get
            Set(ByVal Value As AnswerSheetDiagramProperties)
                _diagram = Value
            End Set
        End Property

#End Region 'Public Properties

#Region " Public Methods "

        ''' <summary>
        ''' Unlike the section methods, this one takes no parent: it creates a top-level category
        ''' itself and passes that category down as the parent.
        ''' </summary>
        Public Sub GetProperties(ByVal propGrid As PropertyGrid) 'Not Public API
            If propGrid Is Nothing Then
                Throw New System.ArgumentNullException("propGrid")
            End If

            Dim rootCategory As PropertyEnumerator = Nothing
            Dim prop As PropertyEnumerator = Nothing

            'Add top-most level category
            rootCategory = propGrid.AppendRootCategory(1, "Question Items")
            ' This is the heading for every question-item row. The sections add their own headings
            ' under it.
            rootCategory.Property.Tag = PropertyTagEnumeration.Category

            ' All three spacing rows use the editupdown feel and the Refresh tag. They differ only
            ' in the bound property name and the label.
            prop = propGrid.AppendProperty(rootCategory, 4, "Vertical Element Spacing", Me, "ElementSpacing", "")
            prop.Property.Feel = propGrid.GetRegisteredFeel("editupdown")
            prop.Property.Tag = PropertyTagEnumeration.Refresh
            prop.Property.Comment = "Sets the vertical spacing between the question elements in hundredths of" & _
            " an inch. Range 0 to 50."

            prop = propGrid.AppendProperty(rootCategory, 4, "Indent", Me, "Indent", "")
            prop.Property.Feel = propGrid.GetRegisteredFeel("editupdown")
            prop.Property.Tag = PropertyTagEnumeration.Refresh
            prop.Property.Comment = "Sets the question indent in hundredths of an inch. Range 0 to 50."

            prop = propGrid.AppendProperty(rootCategory, 4, "Sub-Indent", Me, "SubIndent", "")
            prop.Property.Feel = propGrid.GetRegisteredFeel("editupdown")
            prop.Property.Tag = PropertyTagEnumeration.Refresh
            prop.Property.Comment = "Sets the indent for question elements in hundredths of an inch. Range 0" & _
                " to 50."

            ' The order of these calls sets the order of the subcategories under "Question Items".
            ' Matching, Order, FillBlanks and Diagram add nothing to the grid here.
            Me.List.GetProperties(propGrid, rootCategory)
            Me.ListPrompts.GetProperties(propGrid, rootCategory)
            Me.LongAnswer.GetProperties(propGrid, rootCategory)
            Me.MultipleChoice.GetProperties(propGrid, rootCategory)
            Me.ShortAnswer.GetProperties(propGrid, rootCategory)
            Me.TrueFalse.GetProperties(propGrid, rootCategory)

        End Sub

        ''' <summary>
        ''' The caller must pass a non-Nothing argument whose section properties are set, or the
        ''' first dereference throws NullReferenceException. Only numbering-related values are
        ''' copied. Visibility, spacing and bubble size stay as the answer sheet has them.
        ''' </summary>
        Public Sub UpdateFromDocument(ByVal documentProperties As DocumentQuestionItemProperties)

            ' For multiple choice, alternate numbering and lettering are copied along with the
            ' numbering style. The document side names the style AnswerNumberingStyle, while this
            ' side names it ElementNumberingStyle.
            Me.MultipleChoice.AlternateNumbering = documentProperties.MultipleChoice.AlternateNumbering
            Me.MultipleChoice.Lettering = documentProperties.MultipleChoice.Lettering
            Me.MultipleChoice.ElementNumberingStyle = documentProperties.MultipleChoice.AnswerNumberingStyle

            ' Matching copies both the primary and the secondary style, reading properties with
            ' the same names on both sides.
            Me.Matching.ElementNumberingStyle = documentProperties.Matching.ElementNumberingStyle
            Me.Matching.SecondaryElementNumberingStyle = documentProperties.Matching.SecondaryElementNumberingStyle

            ' Order, List, ListPrompts and TrueFalse each map the document's AnswerNumberingStyle
            ' onto their ElementNumberingStyle.
            Me.Order.ElementNumberingStyle = documentProperties.Order.AnswerNumberingStyle

            Me.List.ElementNumberingStyle = documentProperties.List.AnswerNumberingStyle

            Me.ListPrompts.ElementNumberingStyle = documentProperties.ListPrompts.AnswerNumberingStyle

            Me.TrueFalse.ElementNumberingStyle = documentProperties.TrueFalse.AnswerNumberingStyle

            ' FillBlanks reads the document's ElementNumberingStyle rather than
            ' AnswerNumberingStyle.
            Me.FillBlanks.ElementNumberingStyle = documentProperties.FillBlanks.ElementNumberingStyle

        End Sub

        ''' <summary>
        ''' Writes one QuestionItems element. XmlUtilities writes this object's own values first,
        ''' then each section appends its child element, and the whole element is closed last.
        ''' </summary>
        Public Function WriteProperties(ByVal writer As XmlTextWriter) As XmlTextWriter 'Not Public API
            If Not writer Is Nothing Then
                writer.WriteStartElement("QuestionItems", "http://www.zallalor.com")
                ' The writer is reassigned after every call, because each callee returns the
                ' writer that the next step must use.
                writer = XmlUtilities.WriteProperties(writer, Me, String.Empty)

                ' Alphabetical by section, and the same order that ReadProperties uses. Keeping
                ' both lists in step makes it easy to check that every written section is also
                ' read.
                writer = Me.Diagram.WriteProperties(writer)
                writer = Me.FillBlanks.WriteProperties(writer)
                writer = Me.List.WriteProperties(writer)
                writer = Me.ListPrompts.WriteProperties(writer)
                writer = Me.LongAnswer.WriteProperties(writer)
                writer = Me.Matching.WriteProperties(writer)
                writer = Me.MultipleChoice.WriteProperties(writer)
                writer = Me.Order.WriteProperties(writer)
                writer = Me.ShortAnswer.WriteProperties(writer)
                writer = Me.TrueFalse.WriteProperties(writer)

                ' Closes QuestionItems only after all ten section elements have been written
                ' inside it.
                writer.WriteEndElement()
            End If

            Return writer
        End Function

        Public Function ReadProperties(ByVal iterator As XPath.XPathNodeIterator) As Boolean 'Not Public API
            'for safety, make a copy of the node list using clone so we don't iterate over our
            'original node set. (clone doesn't make a copy, just another iterator for the same set,
            'which can be cloned so we get a new set.)
            XmlUtilities.ReadProperties(iterator.Clone(), Me, "QuestionItems")

            'Load properties for each individual item
            Dim items As XPath.XPathNodeIterator = Nothing
            ' This holds a second iterator positioned on the QuestionItems element, which is
            ' shared by all the section readers.
            Dim iteratorClone As XPath.XPathNodeIterator = Nothing

            ' The iterator's current node must be the parent of the QuestionItems element.
            ' SelectChildren returns that element only when both its name and its namespace match
            ' the ones WriteProperties used.
            items = iterator.Current.SelectChildren("QuestionItems", "http://www.zallalor.com")
            ' A fresh XPathNodeIterator starts before its first node. This MoveNext makes Current
            ' the QuestionItems element itself.
            items.MoveNext()
            ' Cloning gives the sections an iterator at this same position, separate from items.
            iteratorClone = items.Clone()

            ' Each section is given the QuestionItems element and looks for its own child element
            ' by name.
            Me.Diagram.ReadProperties(iteratorClone)
            Me.FillBlanks.ReadProperties(iteratorClone)
            Me.List.ReadProperties(iteratorClone)
            Me.ListPrompts.ReadProperties(iteratorClone)
            Me.LongAnswer.ReadProperties(iteratorClone)
            Me.Matching.ReadProperties(iteratorClone)
            Me.MultipleChoice.ReadProperties(iteratorClone)
            Me.Order.ReadProperties(iteratorClone)
            Me.ShortAnswer.ReadProperties(iteratorClone)
            Me.TrueFalse.ReadProperties(iteratorClone)

            ' Always True when no exception is thrown, so the result does not report whether the
            ' elements were found.
            Return True
        End Function

#End Region 'Public Methods

#Region "IDisposable Support"
        Private disposedValue As Boolean = False        ' To detect redundant calls

        ' IDisposable
        Protected Overridable Sub Dispose(ByVal disposing As Boolean)
            ' On the first call with disposing True, each section that is not Nothing is disposed.
            ' The Nothing checks cover sections replaced with Nothing through a setter.
            If Not Me.disposedValue Then
                If disposing Then
                    If Not _diagram Is Nothing Then
                        _diagram.Dispose()
                    End If

                    If Not _fillBlanks Is Nothing Then
                        _fillBlanks.Dispose()
                    End If

                    If Not _list Is Nothing Then
                        _list.Dispose()
                    End If

                    If Not _longAnswer Is Nothing Then
                        _longAnswer.Dispose()
                    End If

                    If Not _matching Is Nothing Then
                        _matching.Dispose()
                    End If

                    If Not _multipleChoice Is Nothing Then
                        _multipleChoice.Dispose()
                    End If

                    If Not _order Is Nothing Then
                        _order.Dispose()
                    End If

                    If Not _shortAnswer Is Nothing Then
                        _shortAnswer.Dispose()
                    End If

                    If Not _trueFalse Is Nothing Then
                        _trueFalse.Dispose()
                    End If

                End If

            End If
            ' Set even when disposing is False, so a later Dispose() call will not dispose the
            ' sections.
            Me.disposedValue = True
        End Sub

#Region " IDisposable Support "
        ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
        Public Sub Dispose() Implements IDisposable.Dispose
            ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
            Dispose(True)
            ' Standard pattern step: suppress finalization once Dispose(True) has run.
            GC.SuppressFinalize(Me)
        End Sub
#End Region
#End Region

    End Class

End Namespace
