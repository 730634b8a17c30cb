Imports System.IO

Namespace ZallaLor.ValraVo

    ''' <summary>
    ''' Folders and file streams of the program. Failures to open a file are reported to the user
    ''' (unless asked not to) and give Nothing instead of an exception.
    ''' </summary>
    Module FileUtilities

        Private Const MaxRecentDocuments As Integer = 10

        ''' <summary>
        ''' The per-user folder of appsettings.xml and the other option files, created if missing.
        ''' Gives String.Empty when it cannot be created.
        ''' </summary>
        Public Function AcquireApplicationDataPath() As String
            Return AcquireFolder(String.Empty, Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), _
                Application.CompanyName, Application.ProductName))
        End Function

        ''' <summary>
        ''' The tests folder from the settings, or Documents\My Tests when that is blank or gone.
        ''' </summary>
        Public Function AcquireTestsFolder() As String
            Return AcquireFolder(FormWorkspace.AppSettings.TestsFolder, Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), "My Tests"))
        End Function

        ''' <summary>
        ''' The clip-art folder from the settings, or Documents\Clipart when that is blank or gone.
        ''' </summary>
        Public Function AcquireClipartFolder() As String
            Return AcquireFolder(FormWorkspace.AppSettings.ClipartFolder, Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), "Clipart"))
        End Function

        ''' <summary>
        ''' Opens a file for reading, sharing it with other readers. With silent False a failure is
        ''' shown to the user. Gives Nothing on failure.
        ''' </summary>
        Public Function OpenFileStreamReadOnly(ByVal filePath As String, ByVal silent As Boolean) As FileStream
            Try
                Return New FileStream(filePath, FileMode.Open, FileAccess.Read, FileShare.Read)
            Catch ex As Exception When IsFileError(ex)
                If Not silent Then ShowWarningMessage(My.Resources.MessageFileCannotBeAccessed & " " & ex.Message)
                Return Nothing
            End Try
        End Function

        ''' <summary>
        ''' Creates or overwrites a file for writing. On failure, errorMessage (if not empty) is shown
        ''' with the reason, and Nothing is returned.
        ''' </summary>
        Public Function OpenFileStreamWrite(ByVal filePath As String, ByVal errorMessage As String) As FileStream
            Try
                Return New FileStream(filePath, FileMode.Create, FileAccess.Write, FileShare.None)
            Catch ex As Exception When IsFileError(ex)
                If Not String.IsNullOrEmpty(errorMessage) Then ShowWarningMessage(errorMessage & " " & ex.Message)
                Return Nothing
            End Try
        End Function

        ''' <summary>
        ''' Puts the path at the head of the recent documents, without duplicates, keeping at most
        ''' MaxRecentDocuments entries.
        ''' </summary>
        Public Sub AddToRecentDocuments(ByVal filePath As String)
            Dim documents As RecentDocumentCollection = FormWorkspace.AppSettings.RecentDocuments
            While documents.Remove(filePath)
            End While
            documents.Insert(0, filePath)
            While documents.Count > MaxRecentDocuments
                documents.RemoveAt(documents.Count - 1)
            End While
        End Sub

        ' The setting when it names an existing folder, otherwise the default, created if missing.
        Private Function AcquireFolder(ByVal setting As String, ByVal defaultPath As String) As String
            If Not String.IsNullOrEmpty(setting) AndAlso Directory.Exists(setting) Then Return setting
            Try
                Directory.CreateDirectory(defaultPath)
                Return defaultPath
            Catch ex As Exception When IsFileError(ex)
                Return String.Empty
            End Try
        End Function

        Private Function IsFileError(ByVal ex As Exception) As Boolean
            Return TypeOf ex Is IOException OrElse TypeOf ex Is UnauthorizedAccessException OrElse TypeOf ex Is ArgumentException _
                OrElse TypeOf ex Is NotSupportedException OrElse TypeOf ex Is Security.SecurityException
        End Function

    End Module

End Namespace
