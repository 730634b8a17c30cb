' Holds the two numbering styles for matching questions: one for the primary elements and one for
' the secondary elements. Both are filled from the document settings by
' AnswerSheetQuestionItemProperties.UpdateFromDocument. The Shared GetProperties adds only an
' empty "Matching" heading to a grid. WriteProperties and ReadProperties save and load the
' instance through XmlUtilities inside a Matching element.
Option Explicit On 
Imports ZallaLor.ValraVo.Enumerations
Imports VisualHint.SmartPropertyGrid
Imports System.ComponentModel
Imports System.Xml

Namespace ZallaLor.ValraVo

    Public Class AnswerSheetMatchingProperties
        Implements IDisposable
#Region " Private Member Variables " 

        ''' <summary>
        ''' Uppercase by default. It is replaced from the document's Matching ElementNumberingStyle.
        ''' </summary>
        Private _elementNumberingStyle As NumberingStyleEnumeration = _
            NumberingStyleEnumeration.Uppercase
        ''' <summary>
        ''' Kept separately from the primary style, so the two sides of a matching question can be
        ''' numbered differently, for example Numeric on one side and Upper Case on the other.
        ''' </summary>
        Private _secondaryElementNumberingStyle As NumberingStyleEnumeration = _
            NumberingStyleEnumeration.Uppercase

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

        <Browsable(True), _
            PropertyValueDisplayedAs(New String() {"Lower Case", "Upper Case", "Numeric"})> _
            Public Property SecondaryElementNumberingStyle() As NumberingStyleEnumeration
            Get
                Return _secondaryElementNumberingStyle
            End Get
            Set(ByVal Value As NumberingStyleEnumeration)
                _secondaryElementNumberingStyle = Value
            End Set
        End Property

#End Region 'Public Properties

#Region " Public Methods "

        ''' <summary>
        ''' Being Shared, this method reads no instance state. It appends a "Matching" subcategory
        ''' with no property rows. AnswerSheetQuestionItemProperties.GetProperties does not call it.
        ''' </summary>
        Public Shared Sub GetProperties(ByVal propGrid As PropertyGrid, _
                                        ByVal parentCategory As PropertyEnumerator) 'Not Public API
            ' The grid is still required even though no rows are added.
            If propGrid Is Nothing Then
                Throw New System.ArgumentNullException("propGrid")
            End If

            Dim rootCategory As PropertyEnumerator = Nothing

            'Add top-most level category
            rootCategory = propGrid.AppendSubCategory(parentCategory, 1, "Matching")
            ' Tagged Category like the other section headings, so it is handled the same way as
            ' they are.
            rootCategory.Property.Tag = PropertyTagEnumeration.Category
        End Sub

        Public Function WriteProperties(ByVal writer As XmlTextWriter) As XmlTextWriter 'Not Public API
            ' Returns Nothing without writing when no writer is supplied.
            If Not writer Is Nothing Then
                writer.WriteStartElement("Matching", "http://www.zallalor.com")
                ' Both numbering styles reach the XML only through this XmlUtilities call on Me.
                writer = XmlUtilities.WriteProperties(writer, Me, String.Empty)

                ' The closing tag is written on the writer that XmlUtilities returned.
                writer.WriteEndElement()
            End If

            Return writer
        End Function

        Public Function ReadProperties(ByVal iterator As XPath.XPathNodeIterator) As Boolean 'Not Public API
            ' Loads through a clone of the iterator. The name "Matching" pairs with
            ' WriteProperties, and the function returns True unless an exception is thrown.
            XmlUtilities.ReadProperties(iterator.Clone(), Me, "Matching")
            Return True
        End Function

#End Region 'Public Methods

#Region "IDisposable Support"
        Private disposedValue As Boolean = False        ' To detect redundant calls

        ' IDisposable
        Protected Overridable Sub Dispose(ByVal disposing As Boolean)
            ' Nothing is owned, so disposal only records the flag that makes repeat calls
            ' harmless.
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
            ' Standard pattern step: after explicit disposal the finalizer is suppressed.
            GC.SuppressFinalize(Me)
        End Sub
#End Region
#End Region

    End Class

End Namespace
