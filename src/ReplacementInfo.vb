' Three plain data holders, each storing values only through its property getters and setters,
' with no logic that links one class to another. ReplacementInfo carries a count together with an
' RTF string and a plain-text string. SpellCheckResult carries a canceled flag and a checked text.
' ChangeAllItem pairs a bad word with a new word under an index and a key, and follows the
' standard IDisposable pattern, though it frees nothing.
Imports System.Runtime.InteropServices
Imports System.Drawing.Printing

Namespace ZallaLor.ValraVo
Public Class ReplacementInfo
    Private _numberOfReplacements As Integer
    ''' <summary>
    ''' String fields start as String.Empty, so a new instance returns an empty string rather than
    ''' Nothing; the setters do no checking, so Nothing can still be stored later.
    ''' </summary>
    Private _rtfString As String = String.Empty
    Private _text As String = String.Empty
    Public Property NumberOfReplacements() As Integer
        Get
            Return Me._numberOfReplacements
        End Get
        Set(ByVal value As Integer)
            Me._numberOfReplacements = value
        End Set
    End Property

    Public Property RtfString() As String
        Get
            Return Me._rtfString
        End Get
        Set(ByVal value As String)
            Me._rtfString = value
        End Set
    End Property

    Public Property Text() As String
        Get
            Return Me._text
        End Get
        Set(ByVal value As String)
            Me._text = value
        End Set
    End Property
End Class

Public Class SpellCheckResult
    ''' <summary>
    ''' Defaults to False until a caller sets it.
    ''' </summary>
    Private _canceled As Boolean
    Private _checkedText As String = String.Empty

    Public Property Canceled() As Boolean
        Get
            Return Me._canceled
        End Get
        Set(ByVal value As Boolean)
            Me._canceled = value
        End Set
    End Property

    Public Property CheckedText() As String
        Get
            Return Me._checkedText
        End Get
        Set(ByVal value As String)
            Me._checkedText = value
        End Set
    End Property
End Class

Public Class ChangeAllItem : Implements IDisposable
    Private _strBadWord As String = String.Empty
    Private _strNewWord As String = String.Empty
    ''' <summary>
    ''' Defaults to 0; no property checks the range or the uniqueness of Index or Key.
    ''' </summary>
    Private _intIndex As Integer
    Private _strKey As String = String.Empty

    Public Property Index() As Integer
        Get
            Return Me._intIndex
        End Get
        Set(ByVal value As Integer)
            Me._intIndex = value
        End Set
    End Property

    Public Property Key() As String
        Get
            Return Me._strKey
        End Get
        Set(ByVal value As String)
            Me._strKey = value
        End Set
    End Property

    Public Property BadWord() As String
        Get
            Return Me._strBadWord
        End Get
        Set(ByVal value As String)
            Me._strBadWord = value
        End Set
    End Property

    Public Property NewWord() As String
        Get
            Return Me._strNewWord
        End Get
        Set(ByVal value As String)
            Me._strNewWord = value
        End Set
    End Property

#Region " IDisposable Support "
    ''' <summary>
    ''' Becomes True after the first Dispose call, so any later call skips the inner block.
    ''' </summary>
    Private disposedValue As Boolean = False        ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
            ' Both branches are empty, so setting the flag is the only effect of disposing.
            If disposing Then
            End If
        End If
        Me.disposedValue = True
    End Sub

#End Region

#Region " IDisposable Support "

    ' Do not change or add Overridable to these methods.
    ' Put cleanup code in Dispose(ByVal disposing As Boolean) above.
    Public Sub Dispose() Implements System.IDisposable.Dispose
        Dispose(True)
        ' Tells the runtime not to run a finalizer for this object; the class declares none.
        GC.SuppressFinalize(Me)
    End Sub

#End Region
End Class
End Namespace
