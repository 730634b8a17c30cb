' Wraps the Windows Forms clipboard so callers can check for, read and write text without handling
' the ExternalException raised when the clipboard cannot be accessed. The presence checks turn
' that exception into False. Reads and writes retry the same call once. GetDataObject falls back
' to an empty DataObject after two failures. The text reads let a second failure reach the caller,
' while the writes discard it. Each member is a stateless call straight onto Clipboard, so no call
' order is required.
Option Strict On

Imports System

Imports System.ComponentModel
Imports System.Windows.Forms

Namespace ZallaLor.ValraVo
Friend Module ClipboardWrapper

    ' ***********************************************************************

    Public Function ContainsAnyText() As Boolean

        ' Stops at the first format found; because each check returns False on an access error, a
        ' locked clipboard reads as holding no text at all.
        If ContainsText() OrElse ContainsUnicode() OrElse ContainsRtf() Then
            Return True
        End If
        Return False
    End Function

    ' ***********************************************************************

    Public Function ContainsText() As Boolean

        Try
            Return Clipboard.ContainsText(TextDataFormat.Text)
        Catch extEx As Runtime.InteropServices.ExternalException
            Return False
        End Try
    End Function

    Public Function ContainsUnicode() As Boolean

        Try
            Return Clipboard.ContainsText(TextDataFormat.UnicodeText)
        Catch extEx As Runtime.InteropServices.ExternalException
            Return False
        End Try
    End Function

    Public Function ContainsRtf() As Boolean

        Try
            Return Clipboard.ContainsText(TextDataFormat.Rtf)
        Catch extEx As Runtime.InteropServices.ExternalException
            Return False
        End Try
    End Function

    ' ***********************************************************************

    Public Function GetAnyText() As String

        Try
            Return Clipboard.GetText()
        Catch extEx As Runtime.InteropServices.ExternalException
            ' The second attempt sits outside any handler, so a repeated ExternalException reaches
            ' the caller.
            Return Clipboard.GetText()
        End Try
    End Function

    Public Function GetRtf() As String

        Try
            Return Clipboard.GetText(TextDataFormat.Rtf)
        Catch extEx As Runtime.InteropServices.ExternalException
            Return Clipboard.GetText(TextDataFormat.Rtf)
        End Try
    End Function

    ' ***********************************************************************

    Public Function GetDataObject() As IDataObject

        Try
            Return Clipboard.GetDataObject()
        Catch extEx As Runtime.InteropServices.ExternalException
            Try
                Return Clipboard.GetDataObject()
            Catch extEx2 As Runtime.InteropServices.ExternalException
                Return New DataObject()
            End Try
        End Try
    End Function

    ' ***********************************************************************

    Public Sub SetText(ByVal text As String)

        ' In Visual Basic this comparison is also True for Nothing, so both null and empty input
        ' return before Clipboard.SetText, which rejects either.
        If text = String.Empty Then Return

        Try
            Clipboard.SetText(text, TextDataFormat.UnicodeText)
        Catch extEx As Runtime.InteropServices.ExternalException
            Try
                ' Retry once; if this also fails the exception is swallowed and no error reaches
                ' the caller.
                Clipboard.SetText(text, TextDataFormat.UnicodeText)
            Catch extEx2 As Runtime.InteropServices.ExternalException
            End Try
        End Try
    End Sub

    Public Sub SetRtf(ByVal rtf As String)

        ' Same early return as SetText, covering Nothing as well as an empty string.
        If rtf = String.Empty Then Return

        Try
            Clipboard.SetText(rtf, TextDataFormat.Rtf)
        Catch extEx As Runtime.InteropServices.ExternalException
            Try
                Clipboard.SetText(rtf, TextDataFormat.Rtf)
            Catch extEx2 As Runtime.InteropServices.ExternalException
            End Try
        End Try
    End Sub

    ' ***********************************************************************

End Module
End Namespace
