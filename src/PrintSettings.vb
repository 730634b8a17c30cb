Imports System.ComponentModel
Imports System.Xml

Namespace ZallaLor.ValraVo

    ''' <summary>
    ''' The page setup saved with a document or answer sheet. Sizes and margins are in hundredths of
    ''' an inch. A blank PaperName means nothing has been saved yet, and the printer's own page
    ''' settings are used.
    ''' </summary>
    Public Class MyPageSettings

        ''' <summary>
        ''' A PaperKind name such as "Letter", compared with PaperSize.Kind.ToString.
        ''' </summary>
        <Browsable(True)> Public Property PaperName As String = String.Empty
        <Browsable(True)> Public Property PaperWidth As Integer = 850
        <Browsable(True)> Public Property PaperHeight As Integer = 1100
        <Browsable(True)> Public Property PaperSource As String = String.Empty
        <Browsable(True)> Public Property Landscape As Boolean
        <Browsable(True)> Public Property MarginLeft As Integer = 100
        <Browsable(True)> Public Property MarginTop As Integer = 100
        <Browsable(True)> Public Property MarginRight As Integer = 100
        <Browsable(True)> Public Property MarginBottom As Integer = 100

        ''' <summary>
        ''' Writes one PageSettings element. A writer of Nothing is returned as it is.
        ''' </summary>
        Public Function WriteProperties(ByVal writer As XmlTextWriter) As XmlTextWriter
            Return XmlUtilities.WriteProperties(writer, Me, "PageSettings")
        End Function

        ''' <summary>
        ''' Reads the PageSettings child of iterator.Current; without one, the values stay as they
        ''' are. Always returns True.
        ''' </summary>
        Public Function ReadProperties(ByVal iterator As XPath.XPathNodeIterator) As Boolean
            XmlUtilities.ReadProperties(iterator, Me, "PageSettings")
            Return True
        End Function

    End Class

    ''' <summary>
    ''' The printer chosen by the user, kept in the application settings.
    ''' </summary>
    Public Class MyPrinterSettings

        Public Property PrinterName As String = String.Empty

    End Class

    ''' <summary>
    ''' The print dialog's place in the application settings. The present dialog keeps no options
    ''' of its own here.
    ''' </summary>
    Public Class MyPrintDialogSettings
    End Class

End Namespace
