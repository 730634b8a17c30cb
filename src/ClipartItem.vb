' Holds one clipart entry's file name, file path and image index.
Namespace ZallaLor.ValraVo
Public Class ClipartItem

#Region "Public Properties"
    ''' <summary>
    ''' Both strings start as empty strings, not Nothing.
    ''' </summary>
    Public Property FileName() As String = String.Empty
    Public Property FilePath() As String = String.Empty

    Public Property ImageIndex As Integer

#End Region

End Class
End Namespace
