' Holds the display settings for a drawn line: visibility, color, width and padding. The defaults
' are visible, black, width 1 and padding 2. The settings are saved and loaded as XML through
' XmlUtilities under the element name "Line". The object holds no unmanaged resources, so Dispose
' only sets its flag.
Option Strict On
Option Explicit On

Imports System.ComponentModel
Imports System.Xml
Imports System.Drawing
Namespace ZallaLor.ValraVo
<Serializable()> _
Public Class LineProperties
    Implements IDisposable

    Public Sub New()
    End Sub

    Private _visible As Boolean = True
    <Browsable(True)> _
    Public Property Visible() As Boolean
        Get
            Return Me._visible
        End Get
        Set(ByVal Value As Boolean)
            Me._visible = Value
        End Set
    End Property

    Private _lineColor As Color = Drawing.Color.Black
    <Browsable(True)> _
    Public Property LineColor() As Color
        Get
            Return Me._lineColor
        End Get
        Set(ByVal Value As Color)
            Me._lineColor = Value
        End Set
    End Property

    Private _lineWidth As Integer = 1
    <Browsable(True)> _
    Public Property LineWidth() As Integer
        Get
            Return Me._lineWidth
        End Get
        Set(ByVal Value As Integer)
            Me._lineWidth = Value
        End Set
    End Property

    Private _linePadding As Integer = 2
    <Browsable(True)> _
    Public Property LinePadding() As Integer
        Get
            Return Me._linePadding
        End Get
        Set(ByVal Value As Integer)
            Me._linePadding = Value
        End Set
    End Property

    ''' <summary>
    ''' A Nothing writer is returned unchanged and nothing is written. Otherwise the result is
    ''' whatever XmlUtilities.WriteProperties returns.
    ''' </summary>
    Public Function WriteProperties(ByVal writer As XmlTextWriter) As XmlTextWriter
        If writer Is Nothing Then
            Return writer
        Else
            Return XmlUtilities.WriteProperties(writer, Me, "Line")
        End If
    End Function

    ''' <summary>
    ''' Returns True whatever happens in XmlUtilities.ReadProperties, because its result is
    ''' discarded.
    ''' </summary>
    Public Function ReadProperties(ByVal iterator As XPath.XPathNodeIterator) As Boolean
        Call XmlUtilities.ReadProperties(iterator, Me, "Line")

        Return True
    End Function

    ' IDisposable
    Private disposedValue As Boolean = False        ' To detect redundant calls

    ''' <summary>
    ''' Nothing is released here. The method only records that disposal happened.
    ''' </summary>
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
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
