Imports System.Drawing.Printing
Imports System.ComponentModel

Namespace ZallaLor.ValraVo
    Module PrintUtilities
        ''' <summary>
        ''' An error while listing printers is treated the same as having none installed.
        ''' </summary>
        Public Function PrinterInstalled() As Boolean
            Try
                If PrinterSettings.InstalledPrinters.Count > 0 Then
                    Return True
                Else
                    Return False
                End If
            Catch ex As Win32Exception
                Return False
            End Try
        End Function

        Public Function IsValidPrinter(ByVal printerName As String) As Boolean
            If PrinterInstalled() = False Then
                Return False
            End If
            Using pd As New PrintDocument()
                Try
                    ' An unknown name does not throw here; IsValid then reports False.
                    pd.PrinterSettings.PrinterName = printerName
                    Return pd.PrinterSettings.IsValid
                Catch ex As InvalidPrinterException
                    Return False
                End Try
            End Using
        End Function
    End Module

End Namespace
