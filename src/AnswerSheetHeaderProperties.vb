Imports System.ComponentModel
Imports System.Xml
Imports System.Xml.XPath

Namespace ZallaLor.ValraVo

    ''' <summary>
    ''' Answer-sheet header settings, the counterpart of AnswerSheetFooterProperties. Binary
    ''' serialization (the defaults are deep cloned) also needs FieldProperties to be serializable.
    ''' </summary>
    <Serializable()> _
    Public Class AnswerSheetHeaderProperties
        Implements IDisposable

        Private _visible As Boolean = True
        ''' <summary>
        ''' Like the document header, the header starts on page 2, below the title group of page 1.
        ''' </summary>
        Private _startPage As Integer = 2
        Private _padding As Integer = 5
        Private _fields As New FieldProperties

        <Browsable(True)> _
        Public Property Visible() As Boolean
            Get
                Return _visible
            End Get
            Set(ByVal Value As Boolean)
                _visible = Value
            End Set
        End Property

        <Browsable(True)> _
        Public Property StartPage() As Integer
            Get
                Return _startPage
            End Get
            Set(ByVal Value As Integer)
                _startPage = Value
            End Set
        End Property

        <Browsable(True)> _
        Public Property Padding() As Integer
            Get
                Return _padding
            End Get
            Set(ByVal Value As Integer)
                _padding = Value
            End Set
        End Property

        Public Property Fields() As FieldProperties
            Get
                Return _fields
            End Get
            Set(ByVal Value As FieldProperties)
                _fields = Value
            End Set
        End Property

        ''' <summary>
        ''' The header's own values are written first, then Fields, both inside AnswerSheetHeader.
        ''' ReadProperties expects this nesting.
        ''' </summary>
        Public Function WriteProperties(ByVal writer As XmlTextWriter) As XmlTextWriter
            If writer IsNot Nothing Then
                writer.WriteStartElement("AnswerSheetHeader", "http://www.zallalor.com")
                writer = XmlUtilities.WriteProperties(writer, Me, String.Empty)
                writer = Fields.WriteProperties(writer)
                writer.WriteEndElement()
            End If

            Return writer
        End Function

        ''' <summary>
        ''' The iterator must sit on the node that contains AnswerSheetHeader.
        ''' </summary>
        Public Function ReadProperties(ByVal iterator As XPathNodeIterator) As Boolean
            XmlUtilities.ReadProperties(iterator.Clone, Me, "AnswerSheetHeader")

            Dim children As XPathNodeIterator = iterator.Current.SelectChildren("AnswerSheetHeader", "http://www.zallalor.com")
            children.MoveNext()
            Me.Fields.ReadProperties(children.Clone)
            Return True
        End Function

#Region " IDisposable Support "
        Private disposedValue As Boolean = False        ' To detect redundant calls

        ' IDisposable
        Protected Overridable Sub Dispose(ByVal disposing As Boolean)
            If Not Me.disposedValue Then
                If disposing Then
                    If _fields IsNot Nothing Then _fields.Dispose()
                End If
            End If
            Me.disposedValue = True
        End Sub

        ' Do not change or add Overridable to these methods.
        ' Put cleanup code in Dispose(ByVal disposing As Boolean) above.
        Public Sub Dispose() Implements IDisposable.Dispose
            Dispose(True)
            GC.SuppressFinalize(Me)
        End Sub
#End Region

    End Class

End Namespace
