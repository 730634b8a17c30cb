' Checks for updates when the dialog loads: it downloads a version string over HTTP, compares it
' part by part with the running product version, and fills the labels with the result. The
' download button is shown only when the remote version is newer. Clicking it opens one of two
' pages in the browser, depending on MyGlobalVariables.Limited.
Imports System.IO
Imports System.Net
Imports System.Net.WebClient

Namespace ZallaLor.ValraVo
Public Class FormUpdate

    Private Sub FormUpdate_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Panel1.Font = FontUtilities.GetSafeFont("Segoe UI", 9.75, FontStyle.Regular)
        CheckForUpdates()
    End Sub

    Private Sub CheckForUpdates()

        ' Both versions are split on dots into major, minor, build and revision strings, which are
        ' compared as numbers with CInt.
        Dim CurrentArray As String() = Split(Application.ProductVersion, ".")
        Dim LatestArray As String()
        Dim LatestVersionAvailable As String
        Dim DoUpdate As Boolean

        LabelInstalledVersion.Text = "Installed version:   " & Application.ProductVersion

        Try
            ' access the internet and get the version information
            Using objWebClient As New Net.WebClient()
                Dim strUrl As New Uri("http://www.vendor.example/common/versions/schoolhousetest.txt")
                ' The whole response is read as one string; an empty reply goes to the "Unable to
                ' retrieve" branch.
                Using objStream As New StreamReader(objWebClient.OpenRead(strUrl))
                    LatestVersionAvailable = objStream.ReadToEnd()
                    objStream.Close()
                End Using
            End Using

            If LatestVersionAvailable <> "" Then

                ' split the string into parts
                LatestArray = Split(LatestVersionAvailable, ".")

                ' and compare
                If CInt(LatestArray(0)) > CInt(CurrentArray(0)) Then
                    DoUpdate = True
                ElseIf CInt(LatestArray(0)) = CInt(CurrentArray(0)) Then
                    If CInt(LatestArray(1)) > CInt(CurrentArray(1)) Then
                        DoUpdate = True
                    ElseIf CInt(LatestArray(1)) = CInt(CurrentArray(1)) Then
                        If CInt(LatestArray(2)) > CInt(CurrentArray(2)) Then
                            DoUpdate = True
                        ElseIf CInt(LatestArray(2)) = CInt(CurrentArray(2)) _
                            AndAlso CInt(LatestArray(3)) > CInt(CurrentArray(3)) Then
                            DoUpdate = True
                        End If
                    End If
                End If

                LabelLatestVersion.Text = "Latest version available:   " & LatestArray(0) & "." _
                                  & LatestArray(1) & "." & LatestArray(2) & "." & LatestArray(3)
                ' Index 4 is the fifth part, the release date. A reply with fewer parts, or a part
                ' above that is not a number, throws and lands in the Catch.
                LabelReleaseDate.Text = "Release date:   " & LatestArray(4)
                LabelReleaseDate.Visible = True


                If DoUpdate = True Then
                    LabelUpdateAvailable.Text = "An updated version is available."
                    ButtonGetUpdate.Visible = True
                Else
                    LabelUpdateAvailable.Text = "You have the latest version."
                End If

            Else
                LabelUpdateAvailable.Text = String.Empty
                LabelLatestVersion.Text = "Unable to retrieve version information."
            End If


        Catch ex As Exception
            ' Network errors and badly formed replies are reported the same way as an empty reply.
            LabelUpdateAvailable.Text = String.Empty
            LabelLatestVersion.Text = "Unable to retrieve version information."
        Finally

        End Try
    End Sub

    Private Sub ButtonGetUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGetUpdate.Click

        ' Limited users get the download page, and all others get the login page.
        If MyGlobalVariables.Limited = True Then
            Utilities.OpenInBrowser(New Uri("http://www.vendor.example/downloads?utm_source=app&utm_medium=updatelimited&utm_campaign=apptest3"))
        Else
            Utilities.OpenInBrowser(New Uri("http://www.vendor.example/login.aspx?utm_source=app&utm_medium=updatepro&utm_campaign=apptest3"))
        End If
    End Sub

End Class
End Namespace
