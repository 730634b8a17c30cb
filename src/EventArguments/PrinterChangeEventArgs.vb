' Event data carrying a PrinterSettings object to handlers of a printer change. The constructor
' keeps the reference it is given, so handlers see and can alter the caller's own settings object.
Namespace ZallaLor.ValraVo.EventArguments

Public Class PrinterChangeEventArgs
    Inherits EventArgs

    Private _printerSettings As System.Drawing.Printing.PrinterSettings
    Public Property PrinterSettings() As System.Drawing.Printing.PrinterSettings
        Get
            Return _printerSettings
        End Get
        Set(ByVal Value As System.Drawing.Printing.PrinterSettings)
            _printerSettings = Value
        End Set
    End Property

    Public Sub New(ByVal printerSettings As System.Drawing.Printing.PrinterSettings)
        Me._printerSettings = printerSettings
    End Sub

End Class
End Namespace
