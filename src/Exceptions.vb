Namespace ZallaLor.ValraVo

    ''' <summary>
    ''' The central error reporter.
    ''' </summary>
    Module Exceptions

        ''' <summary>
        ''' Shows the error to the user and writes the details to the trace output. The box has no
        ''' owner, so it can be shown while the main window is still being built or already gone,
        ''' and a failure to show it is not raised again, because this may run from a Catch block.
        ''' </summary>
        Public Sub Handle(ByVal ex As Exception)
            If ex Is Nothing Then Exit Sub
            Trace.WriteLine(ex.ToString())
            Try
                MessageBox.Show("An unexpected error has occurred." & Environment.NewLine & Environment.NewLine & ex.Message & _
                    Environment.NewLine & "(" & ex.GetType().FullName & ")", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Catch reportError As Exception When TypeOf reportError Is InvalidOperationException OrElse TypeOf reportError Is ArgumentException _
                OrElse TypeOf reportError Is ComponentModel.Win32Exception
                Trace.WriteLine(reportError.ToString())
            End Try
        End Sub

    End Module

End Namespace
