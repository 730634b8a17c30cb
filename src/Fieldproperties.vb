' Holds the display settings for a group of text fields: three template strings, a font and a
' color. It saves and loads them as XML through XmlUtilities under the element name "Fields". The
' constructor creates a 12-size default font from FontUtilities. This object owns that font, or
' any font later assigned to FieldFont, and disposes it.
Option Strict On
Option Explicit On

Imports System.ComponentModel
Imports System.Xml
Namespace ZallaLor.ValraVo
<Serializable()> _
Public Class FieldProperties
    Implements IDisposable

    Public Sub New()
        Me.FieldFont = FontUtilities.GetInitialDefaultFont(12)
    End Sub

    ''' <summary>
    ''' The default template strings are kept exactly as written. Field3 starts empty.
    ''' </summary>
    Private _field1 As String = "<d>"
    <Browsable(True)> _
    Public Property Field1() As String
        Get
            Return Me._field1
        End Get
        Set(ByVal Value As String)
            _field1 = Value
        End Set
    End Property

    Private _field2 As String = "- <p> -"
    <Browsable(True)> _
    Public Property Field2() As String
        Get
            Return Me._field2
        End Get
        Set(ByVal Value As String)
            Me._field2 = Value
        End Set
    End Property

    Private _field3 As String = String.Empty
    <Browsable(True)> _
    Public Property Field3() As String
        Get
            Return Me._field3
        End Get
        Set(ByVal Value As String)
            Me._field3 = Value
        End Set
    End Property

    Private _fieldfont As Font
    <Browsable(True)> _
    Public Property FieldFont() As Font
        Get
            Return Me._fieldfont
        End Get
        Set(ByVal Value As Font)
            Me._fieldfont = Value
        End Set
    End Property

    Private _fieldColor As Color = Color.Black
    <Browsable(True)> _
    Public Property FieldColor() As Color
        Get
            Return Me._fieldColor
        End Get
        Set(ByVal Value As Color)
            Me._fieldColor = Value
        End Set
    End Property


    ''' <summary>
    ''' A Nothing writer is returned as is and nothing is written. Otherwise the result is whatever
    ''' XmlUtilities.WriteProperties returns for this object.
    ''' </summary>
    Public Function WriteProperties(ByVal writer As XmlTextWriter) As XmlTextWriter
        If writer Is Nothing Then
            Return writer
        Else
            Return XmlUtilities.WriteProperties(writer, Me, "Fields")
        End If
    End Function

    ''' <summary>
    ''' Always returns True. The outcome of XmlUtilities.ReadProperties is discarded by the Call
    ''' statement.
    ''' </summary>
    Public Function ReadProperties(ByVal iterator As XPath.XPathNodeIterator) As Boolean
        Call XmlUtilities.ReadProperties(iterator, Me, "Fields")

        Return True
    End Function


    ' IDisposable
    Private disposedValue As Boolean = False        ' To detect redundant calls

    ''' <summary>
    ''' Disposing this object also disposes the Font held in FieldFont. A font shared with other
    ''' code would therefore become unusable for that code.
    ''' </summary>
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
                If Me.FieldFont IsNot Nothing Then
                    Me.FieldFont.Dispose()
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
End Class

End Namespace
