' Holds the spacing settings shared by all question items, plus one settings object per question
' type. It forwards grid display, XML writing and reading, and disposal to those objects.
' GetProperties creates a Question Items category and has each type add its rows under it.
' WriteProperties nests each type's element inside a QuestionItems element, and ReadProperties
' finds that element and hands one positioned iterator to each type in the order they were
' written.
Imports VisualHint.SmartPropertyGrid
Imports System.Xml

Namespace ZallaLor.ValraVo
Public Class DocumentQuestionItemProperties
    Implements IDisposable


#Region "Class Members"
    ''' <summary>
    ''' Padding lies between a question and its answer, in hundredths of an inch per the grid
    ''' comment, and the grid validator limits it to 0 to 50.
    ''' </summary>
    Private _questionPadding As Integer = 10
    ''' <summary>
    ''' DocumentPage passes this value to every PageColumn it builds, so changing it alters column
    ''' layout on every page; like padding, it is limited to 0 to 50.
    ''' </summary>
    Private _elementSpacing As Integer = 5
    ''' <summary>
    ''' One settings object per question type. Each is created with this object, so the forwarding
    ''' calls below find an instance unless a caller assigns Nothing.
    ''' </summary>
    Private _multipleChoice As New DocumentMultipleChoiceProperties
    Private _trueFalse As New DocumentTrueFalseProperties
    Private _matching As New DocumentMatchingProperties
    Private _list As New DocumentListProperties
    Private _listPrompts As New DocumentListPromptsProperties
    Private _order As New DocumentOrderProperties
    Private _shortAnswer As New DocumentShortAnswerProperties
    Private _longAnswer As New DocumentLongAnswerProperties
    Private _fillBlanks As New DocumentFillBlanksProperties
    Private _diagram As New DocumentDiagramProperties
#End Region

#Region "Class Properties"
    <ComponentModel.Browsable(True)>
    <PropertyValidatorAttribute(GetType(PropertyValidatorMinMax), 0, 50)>
    Public Property QuestionPadding As Integer
        Get
            Return _questionPadding
        End Get
        Set(value As Integer)
            _questionPadding = value
        End Set
    End Property

    <ComponentModel.Browsable(True)>
    <PropertyValidatorAttribute(GetType(PropertyValidatorMinMax), 0, 50)>
    Public Property ElementSpacing As Integer
        Get
            Return _elementSpacing
        End Get
        Set(value As Integer)
            _elementSpacing = value
        End Set
    End Property

    Public Property MultipleChoice As DocumentMultipleChoiceProperties
        Get
            Return _multipleChoice
        End Get
        Set(value As DocumentMultipleChoiceProperties)
            _multipleChoice = value
        End Set
    End Property

    Public Property TrueFalse As DocumentTrueFalseProperties
        Get
            Return _trueFalse
        End Get
        Set(value As DocumentTrueFalseProperties)
            _trueFalse = value
        End Set
    End Property

    Public Property Matching As DocumentMatchingProperties
        Get
            Return _matching
        End Get
        Set(value As DocumentMatchingProperties)
            _matching = value
        End Set
    End Property

    Public Property List As DocumentListProperties
        Get
            Return _list
        End Get
        Set(value As DocumentListProperties)
            _list = value
        End Set
    End Property

    Public Property ListPrompts As DocumentListPromptsProperties
        Get
            Return _listPrompts
        End Get
        Set(value As DocumentListPromptsProperties)
            _listPrompts = value
        End Set
    End Property

    Public Property Order As DocumentOrderProperties
        Get
            Return _order
        End Get
        Set(value As DocumentOrderProperties)
            _order = value
        End Set
    End Property

    Public Property ShortAnswer As DocumentShortAnswerProperties
        Get
            Return _shortAnswer
        End Get
        Set(value As DocumentShortAnswerProperties)
            _shortAnswer = value
        End Set
    End Property

    Public Property LongAnswer As DocumentLongAnswerProperties
        Get
            Return _longAnswer
        End Get
        Set(value As DocumentLongAnswerProperties)
            _longAnswer = value
        End Set
    End Property

    Public Property FillBlanks As DocumentFillBlanksProperties
        Get
            Return _fillBlanks
        End Get
        Set(value As DocumentFillBlanksProperties)
            _fillBlanks = value
        End Set
    End Property

    Public Property Diagram As DocumentDiagramProperties
        Get
            Return _diagram
        End Get
        Set(value As DocumentDiagramProperties)
            _diagram = value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Throws on a Nothing grid. Otherwise it appends a Question Items root category with the two
    ''' spacing rows, then hands that category to each question type so their rows nest under it.
    ''' </summary>
    Public Sub GetProperties(propGrid As PropertyGrid)
        If propGrid Is Nothing Then
            Throw New ArgumentNullException("propGrid")
        Else
            ' Note: Display each of the question items properties.
            ' **** Begin Question Items Properties Display Code ****
            Dim categ1 As PropertyEnumerator = Nothing
            Dim prop1 As PropertyEnumerator = Nothing

            categ1 = propGrid.AppendRootCategory(1, "Question Items")
            categ1.Property.Tag = Enumerations.PropertyTagEnumeration.Category
            ' Binds the row to QuestionPadding by name with an up-down editor, and uses the same
            ' Refresh tag as the layout rows.
            prop1 = propGrid.AppendProperty(categ1, 4, "Question Padding", Me, "QuestionPadding", "")
            prop1.Property.Feel = propGrid.GetRegisteredFeel("editupdown")
            prop1.Property.Tag = Enumerations.PropertyTagEnumeration.Refresh
            prop1.Property.Comment = _
                "Sets the vertical spacing between the question and the answer in hundredths of an inch. Range 0 to 50."

            prop1 = propGrid.AppendProperty(categ1, 4, "Element Spacing", Me, "ElementSpacing", "")
            prop1.Property.Feel = propGrid.GetRegisteredFeel("editupdown")
            prop1.Property.Tag = Enumerations.PropertyTagEnumeration.Refresh
            prop1.Property.Comment = _
            "Sets the vertical spacing between the answer elements in hundredths of an inch. Range 0 to 50."


            ' Note: Add the display code for each of the subclass properties.
            Me.FillBlanks.GetProperties(propGrid, categ1)
            ' The question types are appended in alphabetical order of their names, which sets
            ' their order in the grid.
            Me.List.GetProperties(propGrid, categ1)
            Me.ListPrompts.GetProperties(propGrid, categ1)
            Me.LongAnswer.GetProperties(propGrid, categ1)
            Me.Matching.GetProperties(propGrid, categ1)
            Me.MultipleChoice.GetProperties(propGrid, categ1)
            Me.Order.GetProperties(propGrid, categ1)
            Me.ShortAnswer.GetProperties(propGrid, categ1)
            Me.TrueFalse.GetProperties(propGrid, categ1)
            ' **** End Question Items Properties Display Code ****
        End If
    End Sub

#Region "Class Methods"
    ''' <summary>
    ''' Returns the writer it was given, so Nothing passes straight through. Otherwise it writes a
    ''' QuestionItems element holding the spacing values, followed by one element per question type
    ''' starting with Diagram. ReadProperties finds the type elements by selecting the QuestionItems
    ''' children.
    ''' </summary>
    Public Function WriteProperties(writer As XmlTextWriter) As XmlTextWriter
        If writer IsNot Nothing Then
            ' Record the question items options.
            writer.WriteStartElement("QuestionItems", "http://www.zallalor.com")

            ' Write the question items properties.
            writer = XmlUtilities.WriteProperties(writer, Me, String.Empty)

            ' Note: Write the properties for each subclass.
            ' **** Begin Question Items writing code ****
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
            ' **** End Question Items writing code ****

            ' End question items options.
            writer.WriteEndElement()
        End If

        Return writer
    End Function

    ''' <summary>
    ''' Expects the iterator to be on the element that contains QuestionItems. The spacing values
    ''' are read through a clone, so the caller's iterator keeps its position for the Current lookup
    ''' that follows. Always returns True.
    ''' </summary>
    Public Function ReadProperties(iterator As XPath.XPathNodeIterator) As Boolean
        ' Read the question items properties.
        XmlUtilities.ReadProperties(iterator.Clone(), Me, "QuestionItems")

        ' Position the xml node pointer for reading the 
        ' question items properties.
        Dim qiIterator As XPath.XPathNodeIterator = iterator.Current.SelectChildren("QuestionItems", "http://www.zallalor.com")
        ' Moves onto the first QuestionItems element, the one WriteProperties creates around the
        ' question type elements.
        qiIterator.MoveNext()
        ' Each type is handed this same clone in turn, in the order the types were written, rather
        ' than a fresh clone per type.
        Dim qiClone As XPath.XPathNodeIterator = qiIterator.Clone()

        ' Note: Retrieve properties for each subclass.
        Me.Diagram.ReadProperties(qiClone)
        Me.FillBlanks.ReadProperties(qiClone)
        Me.List.ReadProperties(qiClone)
        Me.ListPrompts.ReadProperties(qiClone)
        Me.LongAnswer.ReadProperties(qiClone)
        Me.Matching.ReadProperties(qiClone)
        Me.MultipleChoice.ReadProperties(qiClone)
        Me.Order.ReadProperties(qiClone)
        Me.ShortAnswer.ReadProperties(qiClone)
        Me.TrueFalse.ReadProperties(qiClone)

        Return True
    End Function
#End Region

#Region "IDisposable Support"
    ' To detect redundant calls
    Private disposedValue As Boolean

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' Disposes each question type settings object once; the two spacing integers need no
        ' cleanup.
        If Not Me.disposedValue Then
            If disposing Then
                If _diagram IsNot Nothing Then
                    _diagram.Dispose()
                End If

                If _fillBlanks IsNot Nothing Then
                    _fillBlanks.Dispose()
                End If

                If _list IsNot Nothing Then
                    _list.Dispose()
                End If

                If _listPrompts IsNot Nothing Then
                    _listPrompts.Dispose()
                End If

                If _longAnswer IsNot Nothing Then
                    _longAnswer.Dispose()
                End If

                If _matching IsNot Nothing Then
                    _matching.Dispose()
                End If

                If _multipleChoice IsNot Nothing Then
                    _multipleChoice.Dispose()
                End If

                If _order IsNot Nothing Then
                    _order.Dispose()
                End If

                If _shortAnswer IsNot Nothing Then
                    _shortAnswer.Dispose()
                End If

                If _trueFalse IsNot Nothing Then
                    _trueFalse.Dispose()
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
