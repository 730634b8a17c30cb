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

        ''' <summary>
        ''' A printer paper is the stored one when its PaperKind text is the stored name, the form
        ''' PreparePageSettingsForSave writes. CUPS gives most papers the kind Custom: of those, the
        ''' stored paper is the one of its size, give or take a hundredth of an inch.
        ''' </summary>
        Public Function IsStoredPaper(ByVal paper As PaperSize, ByVal stored As MyPageSettings) As Boolean
            If paper.Kind.ToString <> stored.PaperName.Trim Then Return False
            Return paper.Kind <> PaperKind.Custom OrElse Math.Abs(paper.Width - stored.PaperWidth) <= 1 AndAlso Math.Abs(paper.Height - stored.PaperHeight) <= 1
        End Function
    End Module

End Namespace
