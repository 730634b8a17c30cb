' Holds the answer-sheet settings for list-with-prompts questions: the numbering style of their
' elements and whether answer lines are drawn. GetProperties puts only the answer-lines setting
' into a property grid, under a "List with Prompts" subcategory of the category the caller
' supplies. WriteProperties and ReadProperties hand the whole object to XmlUtilities inside a
' ListPrompts element. AnswerSheetQuestionItemProperties creates this object and calls all three
' methods. It also copies the numbering style in from the document settings.
Option Explicit On 

Imports ZallaLor.ValraVo.Enumerations
Imports VisualHint.SmartPropertyGrid
Imports System.ComponentModel
Imports System.Xml

Namespace ZallaLor.ValraVo

    Public Class AnswerSheetListPromptsProperties
        Implements IDisposable
#Region " Private Member Variables " 

        ''' <summary>
        ''' Defaults to Uppercase. GetProperties does not add this value to the grid.
        ''' AnswerSheetQuestionItemProperties.UpdateFromDocument overwrites it from the document's
        ''' ListPrompts AnswerNumberingStyle.
        ''' </summary>
        Private _elementNumberingStyle As NumberingStyleEnumeration = _
            NumberingStyleEnumeration.Uppercase
        ''' <summary>
        ''' True by default, so a new sheet draws answer lines until the user unticks the grid row
        ''' bound to LinesVisible.
        ''' </summary>
        Private _linesVisible As Boolean = True

#End Region 'Private Member Variables

#Region " Public Properties "

        <Browsable(True), _
            PropertyValueDisplayedAs(New String() {"Lower Case", "Upper Case", "Numeric"})> _
            Public Property ElementNumberingStyle() As NumberingStyleEnumeration
            Get
                Return _elementNumberingStyle
            End Get
            Set(ByVal Value As NumberingStyleEnumeration)
                _elementNumberingStyle = Value
            End Set
        End Property

        <PropertyValueDisplayedAs(New String() {"", ""}), _
            Browsable(True)> _
            Public Property LinesVisible() As Boolean
            Get
                Return _linesVisible
            End Get
            Set(ByVal Value As Boolean)
                _linesVisible = Value
            End Set
        End Property

#End Region 'Public Properties

#Region " Public Methods "

        Public Sub GetProperties(ByVal propGrid As PropertyGrid, _
                                 ByVal parentCategory As PropertyEnumerator) 'Not Public API
            ' Only the grid is checked here; parentCategory goes to AppendSubCategory as given.
            If propGrid Is Nothing Then
                Throw New System.ArgumentNullException("propGrid")
            End If

            Dim rootCategory As PropertyEnumerator = Nothing
            Dim prop As PropertyEnumerator = Nothing

            'Add top-most level category
            rootCategory = propGrid.AppendSubCategory(parentCategory, 1, "List with Prompts")
            ' The subcategory row is tagged Category and the editable row below is tagged Refresh.
            ' This lets code that reads the tags tell heading rows from value rows.
            rootCategory.Property.Tag = PropertyTagEnumeration.Category

            ' The row binds to this instance by the property name string, so the string must match
            ' LinesVisible exactly for edits to reach _linesVisible.
            prop = propGrid.AppendProperty(rootCategory, 2, "Show Answer Lines", _
                Me, "LinesVisible", "")
            ' The registered checkbox feel together with PropertyCheckboxLook makes the Boolean
            ' edit and display as a tick box.
            prop.Property.Feel = propGrid.GetRegisteredFeel("checkbox")
            prop.Property.Value.Look = New PropertyCheckboxLook()
            prop.Property.Tag = PropertyTagEnumeration.Refresh
            prop.Property.Comment = "If checked, answer lines are visible. If unchecked, answer lines are not " & _
                "visible but space for the answer is retained."
        End Sub

        Public Function WriteProperties(ByVal writer As XmlTextWriter) As XmlTextWriter 'Not Public API
            ' A Nothing writer writes nothing and is returned unchanged. A caller chaining several
            ' WriteProperties calls therefore gets Nothing back at the end.
            If Not writer Is Nothing Then
                writer.WriteStartElement("ListPrompts", "http://www.zallalor.com")
                ' The writer returned by XmlUtilities replaces the local one, and WriteEndElement
                ' is then called on that returned writer.
                writer = XmlUtilities.WriteProperties(writer, Me, String.Empty)

                writer.WriteEndElement()
            End If

            Return writer
        End Function

        Public Function ReadProperties(ByVal iterator As XPath.XPathNodeIterator) As Boolean 'Not Public API
            ' The name "ListPrompts" must match the element WriteProperties opens. A clone is
            ' passed so the caller's iterator keeps its position. The iterator must not be
            ' Nothing, because Clone is called on it. The function returns True in every case that
            ' does not throw.
            XmlUtilities.ReadProperties(iterator.Clone(), Me, "ListPrompts")
            Return True
        End Function

#End Region 'Public Methods

#Region "IDisposable Support"
        Private disposedValue As Boolean = False        ' To detect redundant calls

        ' IDisposable
        Protected Overridable Sub Dispose(ByVal disposing As Boolean)
            ' The flag is set even on the first call, so later calls skip the body. No owned
            ' objects are released here.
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
            ' Called after Dispose(True) has run, as in the standard dispose pattern, so the
            ' finalizer does not run for an object that was disposed explicitly.
            GC.SuppressFinalize(Me)
        End Sub
#End Region
#End Region

    End Class

End Namespace
