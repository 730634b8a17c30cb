Imports System.ComponentModel

Namespace ZallaLor.ValraVo
''' <summary>
''' Represents a filter level.
''' </summary>
<Serializable()> _
Public Class FilterLevel
    Implements IDisposable

#Region " Variables "

    ''' <summary>
    ''' Starts as an empty string, not Nothing, so an item never assigned or read still has a
    ''' non-null Value.
    ''' </summary>
    Private _value As String = String.Empty
    Private _selected As Boolean

#End Region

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

        ' A null writer writes nothing and is returned unchanged as Nothing.
        If Not writer Is Nothing Then
            writer.WriteStartElement("FilterLevel", "http://www.zallalor.com")
            writer = XmlUtilities.WriteProperties(writer, Me, String.Empty)
            ' Closes the element on the writer the helper returned, so start and end stay balanced
            ' only if that is the same writer.
            writer.WriteEndElement()

        End If
        Return writer

    End Function

    ''' <summary>
    ''' Reads the properties of this object from the supplied XPathNodeIterator.
    ''' </summary>
    ''' <param name="iterator">The XPathNodeIterator.</param>
    Public Sub ReadProperties(ByVal iterator As System.Xml.XPath.XPathNodeIterator)

        ' With a null iterator, Value and Selected keep their current values.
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
        ' Set on every call, so repeated Dispose calls do nothing more.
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
