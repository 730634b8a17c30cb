Imports System.ComponentModel

Namespace ZallaLor.ValraVo
''' <summary>
''' Represents a filter category.
''' </summary>
<Serializable()> _
Public Class FilterCategory
    Implements IDisposable

    ''' <summary>
    ''' Empty string rather than Nothing, so Value is non-null until a caller assigns Nothing.
    ''' </summary>
    Private _value As String = String.Empty
    Private _selected As Boolean

#Region " Properties "

    <Browsable(True)> _
    Public Property Value() As String
        Get
            Return _value
        End Get
        Set(ByVal value As String)
            _value = value
        End Set
    End Property

    <Browsable(True)> _
    Public Property Selected() As Boolean
        Get
            Return _selected
        End Get
        Set(ByVal value As Boolean)
            _selected = value
        End Set
    End Property

#End Region

#Region " Read/Write Methods "

    ''' <summary>
    ''' Writes the properties of this object to the supplied XmlTextWriter.
    ''' </summary>
    ''' <returns>The XmlTextWriter.</returns>
    Public Function WriteProperties(ByVal writer As Xml.XmlTextWriter) As Xml.XmlTextWriter

        ' With no writer, no element is written and Nothing comes back.
        If Not writer Is Nothing Then
            writer.WriteStartElement("FilterCategory", "http://www.zallalor.com")
            writer = XmlUtilities.WriteProperties(writer, Me, String.Empty)
            ' Ends the element on the writer the helper handed back, which must be the one the
            ' start element went to.
            writer.WriteEndElement()

        End If
        Return writer

    End Function

    ''' <summary>
    ''' Reads the properties of this object from the supplied XPathNodeIterator.
    ''' </summary>
    ''' <param name="iterator">The XPathNodeIterator.</param>
    Public Sub ReadProperties(ByVal iterator As System.Xml.XPath.XPathNodeIterator)

        ' A null iterator leaves Value and Selected unchanged.
        If Not iterator Is Nothing Then
            XmlUtilities.ReadProperties(iterator, Me)

        End If

    End Sub

#End Region

#Region " IDisposable Support "

    ' To detect redundant calls
    Private disposedValue As Boolean

    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
            End If
        End If
        ' Marked disposed on every call; later calls have no further effect.
        Me.disposedValue = True
    End Sub

#Region " IDisposable Support "
    ' Do not change or add Overridable to these methods.
    ' Put cleanup code in Dispose(ByVal disposing As Boolean).
    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

#End Region

End Class
End Namespace
