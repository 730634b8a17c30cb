Option Explicit On
Option Strict On

Imports System.ComponentModel
Imports System.Xml
Imports System.Xml.XPath
Imports VisualHint.SmartPropertyGrid

Namespace ZallaLor.ValraVo

  ''' <summary>
  ''' Header settings, written as a "DocumentHeader" element in the namespace shown below.
  ''' </summary>
  <Serializable()> _
  Public Class DocumentHeaderProperties
    Implements IDisposable

    <Browsable(True)> _
    Public Property Visible As Boolean = True

    <Browsable(True)> _
    Public Property StartPage() As Integer = 2

    <Browsable(True)> _
    Public Property Padding As Integer = 5

    Public Property Fields As New FieldProperties

    Public Property Line As New LineProperties

    ''' <summary>
    ''' Fields and Line are nested inside DocumentHeader, where ReadProperties selects them as its
    ''' children.
    ''' </summary>
    Public Function WriteProperties(ByVal writer As XmlTextWriter) As XmlTextWriter

      If Not writer Is Nothing Then

        writer.WriteStartElement("DocumentHeader", "http://www.testpublisher.example")
        writer = XmlUtilities.WriteProperties(writer, Me, String.Empty)

        writer = Fields.WriteProperties(writer)

        writer = Line.WriteProperties(writer)

        'Write the end of the document element
        writer.WriteEndElement() '/DocumentHeader

      End If

      Return writer

    End Function

    ''' <summary>
    ''' The iterator's current node must be the parent of DocumentHeader. Passing a clone keeps the
    ''' caller's position.
    ''' </summary>
    Public Function ReadProperties(ByVal iterator As XPathNodeIterator) As Boolean

      'Read the properties from the xml file using the iterator reader
      XmlUtilities.ReadProperties(iterator.Clone, Me, "DocumentHeader")

      'Create a new XPathNodeIterator for the current iterator
      Dim newIterator As XPathNodeIterator = iterator.Current.SelectChildren("DocumentHeader", _
        "http://www.testpublisher.example")

      'Move to the first element in the iterator
      newIterator.MoveNext()

      'Clone the iterator now that it is positioned at the appropriate location
      Dim finalIterator As XPathNodeIterator = newIterator.Clone

      'Call the first sub function
      Fields.ReadProperties(finalIterator)

      'Call the second sub function
      Line.ReadProperties(finalIterator)

      ' Returns True even when no DocumentHeader child exists.
      Return True

    End Function

#Region " IDisposable "

    Private disposedValue As Boolean = False        ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
      If Not Me.disposedValue Then
        If disposing Then
          ' These are the backing fields of the Fields and Line auto-properties.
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
