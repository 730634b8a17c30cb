' Holds the state of one multiple-choice item: plain and rich text, whether it is the answer,
' locked and active flags, and an image with its thumbnail. Properties store and return values
' without checks, and Dispose releases only the two internal rich text collections.
Namespace ZallaLor.ValraVo
Public Class RandomMultipleChoiceItem
    Implements IDisposable

#Region "Private Declarations"
    ''' <summary>
    ''' The span and character collections are created with the item and are not exposed by any
    ''' property, so only this class disposes them.
    ''' </summary>
    Private _textSpans As New RichTextSpanCollection
    Private _textCharacters As New RichTextCharacterCollection
    ''' <summary>
    ''' Text and RichText start as empty strings rather than Nothing, so they can be read before
    ''' they are ever set.
    ''' </summary>
    Private _text As String = String.Empty
    Private _richText As String = String.Empty
    ''' <summary>
    ''' Answer, Locked and Active are independent flags; setting one never changes another.
    ''' </summary>
    Private _answer As Boolean
    Private _locked As Boolean
    Private _active As Boolean
#End Region

#Region "Public Properties"
    Public Property Text() As String
        Get
            Return _text
        End Get
        Set(ByVal value As String)
            _text = value
        End Set
    End Property

    Public Property RichText() As String
        Get
            Return _richText
        End Get
        Set(ByVal value As String)
            _richText = value
        End Set
    End Property

    Public Property Answer() As Boolean
        Get
            Return _answer
        End Get
        Set(ByVal value As Boolean)
            _answer = value
        End Set
    End Property

    Public Property Locked() As Boolean
        Get
            Return _locked
        End Get
        Set(ByVal value As Boolean)
            _locked = value
        End Set
    End Property

    Public Property Active() As Boolean
        Get
            Return _active
        End Get
        Set(ByVal value As Boolean)
            _active = value
        End Set
    End Property

    Private _image As Image
    Public Property Image() As Image
        Get
            Return _image
        End Get
        Set(ByVal value As Image)
            _image = value
        End Set
    End Property

    Private _thumbnail As Image
    Public Property Thumbnail() As Image
        Get
            Return _thumbnail
        End Get
        Set(ByVal value As Image)
            _thumbnail = value
        End Set
    End Property
#End Region

#Region "IDisposable Support"
    Private disposedValue As Boolean ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        ' Once disposedValue is True, later calls skip all cleanup, so calling Dispose more than
        ' once is harmless.
        If Not Me.disposedValue Then
            If disposing Then
                ' Each collection is checked for Nothing before it is disposed; the Image and
                ' Thumbnail values are not disposed here.
                If Not _textCharacters Is Nothing Then _textCharacters.Dispose()
                If Not _textSpans Is Nothing Then _textSpans.Dispose()
            End If
        End If
        Me.disposedValue = True
    End Sub

#Region " IDisposable Support "
    ' Do not change or add Overridable to these methods.
    ' Put cleanup code in Dispose(ByVal disposing As Boolean) above.
    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region
#End Region
End Class
End Namespace
