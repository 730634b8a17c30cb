Imports System.IO
Imports Microsoft.VisualBasic.ApplicationServices

Namespace My
    ' The following events are available for MyApplication:
    ' Startup: Raised when the application starts, before the startup form is created.
    ' Shutdown: Raised after all application forms are closed.  This event is not raised if the application terminates abnormally.
    ' UnhandledException: Raised if the application encounters an unhandled exception.
    ' StartupNextInstance: Raised when launching a single-instance application and the application is already active. 
    ' NetworkAvailabilityChanged: Raised when the network connection is connected or disconnected.
    Partial Class MyApplication

        ' Handles WhenUserClicksFileOpen Double-Clicking File . . .
        Private Sub MyApplication_Startup(ByVal sender As System.Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup


            '*** SPECIAL TEST RESTRICTIONS FOR NEW USER TEST ***
            MyGlobalVariables.Limited = True
            '*** SPECIAL TEST RESTRICTIONS FOR NEW USER TEST ***

            ' We'll use the first one passed to the program, but to be safe we'll loop through 'em in case a command passes a string to us that has spaces.
            ' Just concatenate all of the strings to access a string that may have spaces in it and be passed by command line.
            Dim sAccumulatedCommandLineString As String = String.Empty
            Dim sIndividualCommandLineString As String

            ' Inspect each command line string that is passed to the program when opened and oddly enough concatenate them just in case an alternative
            ' program opens our file and passes the file path and test path without quotes because it believes that it want us to inspect and use specific
            ' project data, but in reality only wants us to inspect and use it.  Funny, it wants to be inspected and used, but comes complete with instructions . . .
            For Each sIndividualCommandLineString In e.CommandLine
                ' Each argument gets a leading space, which the Trim below strips. Arguments
                ' "C:\My" and "Tests\a.sht" become " C:\My Tests\a.sht", which trims to "C:\My
                ' Tests\a.sht".
                sAccumulatedCommandLineString &= " " & sIndividualCommandLineString
            Next

            ' This only records the path. It is not checked for existence here, unlike in the
            ' next-instance handler. With no arguments, OpenWithFilePath keeps whatever value it
            ' already had.
            If sAccumulatedCommandLineString.Trim() <> String.Empty Then MyGlobalVariables.OpenWithFilePath = sAccumulatedCommandLineString.Trim()

        End Sub

        ' Handles WhenUserClicksFileOpen Double-Clicking File . . .
        Private Sub MyApplication_StartupNextInstance(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.StartupNextInstanceEventArgs) Handles Me.StartupNextInstance

            ' We'll use the first one passed to the program, but to be safe we'll loop through 'em in case a command passes a string to us that has spaces.
            ' Just concatenate all of the strings to access a string that may have spaces in it and be passed by command line.
            Dim sAccumulatedCommandLineString As String = String.Empty
            ' Because IsSingleInstance is set, a second launch opens no new window. Its arguments
            ' are handed to this already running instance instead.
            Dim sIndividualCommandLineString As String

            ' Inspect each command line string that is passed to the program when opened and oddly enough concatenate them just in case an alternative
            ' program opens our file and passes the file path and test path without quotes because it believes that it want us to inspect and use specific
            ' project data, but in reality only wants us to inspect and use it.  Funny, it wants to be inspected and used, but comes complete with instructions . . .
            For Each sIndividualCommandLineString In e.CommandLine
                ' This joins the arguments the same way as at startup, so a path split at its
                ' spaces is rebuilt identically in both cases.
                sAccumulatedCommandLineString &= " " & sIndividualCommandLineString
            Next

            ' Checks To See If It's A Test Document and it exists.
            If sAccumulatedCommandLineString.Trim() <> String.Empty AndAlso IO.File.Exists(sAccumulatedCommandLineString.Trim()) Then
                ' There Is A Test Document To Be Opened . . .
                ' Lets' Load It Into The Test Editor . . .
                FormWorkspace.OpenTest(sAccumulatedCommandLineString.Trim())
            End If

        End Sub

        ''' <summary>
        ''' This keeps the program running after an unexpected error, so the open editor stays
        ''' available.
        ''' </summary>
        Private Sub MyApplication_UnhandledException(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.UnhandledExceptionEventArgs) Handles Me.UnhandledException

            ' The cursor is reset before reporting, because the failing operation may have left it
            ' in wait mode.
            FormWorkspace.Cursor = Cursors.Default  ' We Could Be Stuck In Wait Mode, So Let's Switch Back To Default...
            Exceptions.Handle(e.Exception)          ' Report The Exception...
            ' Without this, the framework closes the application once this handler returns.
            e.ExitApplication = False               ' Make Errant Errors Not Fork The Application . . .

        End Sub

        ' Shuts Down Afer Main Form Closes
        '*** THIS IS A CRITICAL PIECE OF INFORMATION ABOUT SHUTTING DOWN WHILE DESIGNING A CLOSE INTERACTION . . .
        ' NOTE: When Using MY Webservices . . . It Could Freeze Shutdown and Create Annoying Errors . . .
        ' *** IMPORTANT ***
        ' ShutdownMode.AfterMainFormCloses
        ' Tells the application to shut down immediately upon any command to close the main form.
        ' *** USE THIS MODE AS IT ALLOWS THE APP TO CLOSE ON A DIME ***
        '
        ' ShutdownMode.AfterAllFormsClosed
        ' *** DO NOT USE !!! ***
        ' Allows the application to be totally hung if any MY objects, such as Web Services are being used when the form is unloading...
        Private Sub MyApplication_Shutdown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shutdown

        End Sub

    End Class

End Namespace
