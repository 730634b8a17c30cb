Option Explicit On
Option Strict On

Imports System.ComponentModel
Imports System.Xml
Imports System.Xml.XPath
Imports VisualHint.SmartPropertyGrid

Namespace ZallaLor.ValraVo

  ''' <summary>
  ''' Footer settings, written as a "DocumentFooter" element in the namespace shown below.
  ''' </summary>
  <Serializable()> _
  Public Class DocumentFooterProperties
    Implements IDisposable

    <Browsable(True)> _
    Public Property Visible As Boolean = True

    <Browsable(True)> _
    Public Property StartPage As Integer = 1

    <Browsable(True)> _
    Public Property Padding As Integer = 5

    Public Property Fields As New FieldProperties

    Public Property Line As New LineProperties

    Public Sub New()
      Me.Fields.Field3 = "© 2014 Example Publisher"
    End Sub

    ''' <summary>
    ''' Fields and Line are written inside the DocumentFooter element, where ReadProperties looks
    ''' for them as its children.
    ''' </summary>
    Public Function WriteProperties(ByVal writer As XmlTextWriter) As XmlTextWriter

      If Not writer Is Nothing Then

        writer.WriteStartElement("DocumentFooter", "http://www.testpublisher.example")
        writer = XmlUtilities.WriteProperties(writer, Me, String.Empty)

        writer = Fields.WriteProperties(writer)

        writer = Line.WriteProperties(writer)

        'Write the end of the document element
        writer.WriteEndElement() '/DocumentFooter

      End If

      Return writer

    End Function

    ''' <summary>
    ''' The iterator's current node must be the parent of DocumentFooter. A clone goes to
    ''' XmlUtilities so the caller's position is not moved.
    ''' </summary>
    Public Function ReadProperties(ByVal iterator As XPathNodeIterator) As Boolean

      'Read the properties from the xml file using the iterator reader
      XmlUtilities.ReadProperties(iterator.Clone, Me, "DocumentFooter")

      'Create a new XPathNodeIterator for the current iterator
      Dim newIterator As XPathNodeIterator = iterator.Current.SelectChildren("DocumentFooter", _
        "http://www.testpublisher.example")

      'Move to the first element in the iterator
      newIterator.MoveNext()

      'Clone the iterator now that it is positioned at the appropriate location
      Dim finalIterator As XPathNodeIterator = newIterator.Clone

      'Call the first sub function
      Fields.ReadProperties(finalIterator)

      'Call the second sub function
      Line.ReadProperties(finalIterator)

      ' Returns True whether or not a DocumentFooter child was found.
      Return True

    End Function

#Region " IDisposable "

    Private disposedValue As Boolean = False        ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
      If Not Me.disposedValue Then
        If disposing Then
          ' _fields and _line are the backing fields of the Fields and Line auto-properties, so
          ' renaming those properties renames these fields.
          If _fields IsNot Nothing Then
            _fields.Dispose()
          End If
          If _line IsNot Nothing Then
            _line.Dispose()
          End If
        End If
      End If
      Me.disposedValue = True
    End Sub

#Region " IDisposable Support "

    Public Sub Dispose() Implements IDisposable.Dispose
      ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
      Dispose(True)
      GC.SuppressFinalize(Me)
    End Sub

#End Region

#End Region

  End Class

End Namespace
