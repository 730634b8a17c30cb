Namespace ZallaLor.ValraVo

    ''' <summary>
    ''' Values shared by the whole program run.
    ''' </summary>
    Module MyGlobalVariables

        ''' <summary>
        ''' True for the Limited edition. The application sets it at startup, and the editors cap
        ''' their content while it is True.
        ''' </summary>
        Public Limited As Boolean

        ''' <summary>
        ''' The test file named on the command line, opened by the main window once it is shown.
        ''' </summary>
        Public OpenWithFilePath As String = String.Empty

    End Module

End Namespace
