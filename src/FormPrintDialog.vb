Imports System.Drawing.Printing
Imports ZallaLor.ValraVo.EventArguments

Namespace ZallaLor.ValraVo
''' <summary>
''' Print dialog for the test document and the answer sheet. PrepareDialog copies the document's
''' printer settings; the dialog then edits that copy (printer, page range) and the caller reads
''' MyPrinterSettings, the copy counts and the odd/even buttons after OK. Choosing another printer
''' raises OnPrinterChanged at once, so the caller can lay its pages out for that printer.
''' </summary>
Public Class FormPrintDialog

    Public Event OnPrinterChanged As EventHandler(Of PrinterChangeEventArgs)

    Private _myPrinterSettings As New PrinterSettings
    Private m_numberOfPages As Integer = 1
    Private m_loading As Boolean

    Public Property MyPrinterSettings() As PrinterSettings
        Get
            Return _myPrinterSettings
        End Get
        Set(ByVal value As PrinterSettings)
            _myPrinterSettings = value
        End Set
    End Property

    Public ReadOnly Property WorksheetCopies() As Integer
        Get
            Return CInt(NumericUpDownDocs.Value)
        End Get
    End Property

    Public ReadOnly Property AnswerKeyCopies() As Integer
        Get
            Return CInt(NumericUpDownKeys.Value)
        End Get
    End Property

    Public Sub PrepareDialog(ByVal document As PrintDocument, ByVal numberOfPages As Integer)
        MyPrinterSettings = CType(DeepClone(document.PrinterSettings), PrinterSettings)
        m_numberOfPages = Math.Max(1, numberOfPages)

        m_loading = True
        ComboBoxPrinter.Items.Clear()
        For Each printerName As String In PrinterSettings.InstalledPrinters
            ComboBoxPrinter.Items.Add(printerName)
        Next
        ComboBoxPrinter.SelectedItem = MyPrinterSettings.PrinterName

        NumericUpDownFromPage.Maximum = m_numberOfPages
        NumericUpDownToPage.Maximum = m_numberOfPages
        NumericUpDownFromPage.Value = 1
        NumericUpDownToPage.Value = m_numberOfPages
        ' The callers print odd or even pages only when there is more than one page.
        RadioButtonOddPages.Enabled = m_numberOfPages > 1
        RadioButtonEvenPages.Enabled = m_numberOfPages > 1
        m_loading = False

        UpdateRangeControls()
    End Sub

    Private Sub FormPrintDialog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Font = FormWorkspace.Font
    End Sub

    Private Sub UpdateRangeControls()
        NumericUpDownFromPage.Enabled = RadioButtonRangePages.Checked
        NumericUpDownToPage.Enabled = RadioButtonRangePages.Checked
    End Sub

    Private Sub RadioButtonRange_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles RadioButtonRangeAll.CheckedChanged, RadioButtonRangePages.CheckedChanged
        UpdateRangeControls()
    End Sub

    Private Sub ComboBoxPrinter_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxPrinter.SelectedIndexChanged
        If m_loading OrElse ComboBoxPrinter.SelectedItem Is Nothing Then Return

        Dim printerName As String = CStr(ComboBoxPrinter.SelectedItem)
        If Not PrintUtilities.IsValidPrinter(printerName) Then
            ShowInfoMessage(Me, My.Resources.MessagePrinterCannotBeAccessed)
            m_loading = True
            ComboBoxPrinter.SelectedItem = MyPrinterSettings.PrinterName
            m_loading = False
            Return
        End If

        MyPrinterSettings.PrinterName = printerName
        ' The handler keeps the settings it is given, so it gets its own copy.
        RaiseEvent OnPrinterChanged(Me, New PrinterChangeEventArgs(CType(DeepClone(MyPrinterSettings), PrinterSettings)))
    End Sub

    Private Sub ButtonOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOk.Click
        Dim fromPage As Integer = 1
        Dim toPage As Integer = m_numberOfPages
        If RadioButtonRangePages.Checked Then
            fromPage = CInt(NumericUpDownFromPage.Value)
            toPage = CInt(NumericUpDownToPage.Value)
        End If

        ' Odd or even printing steps by two from FromPage, so FromPage moves to the first page of
        ' the chosen kind: odd pages of 2 to 6 print 3 and 5.
        If RadioButtonOddPages.Checked AndAlso fromPage Mod 2 = 0 Then fromPage += 1
        If RadioButtonEvenPages.Checked AndAlso fromPage Mod 2 = 1 Then fromPage += 1

        If fromPage > toPage Then
            ShowInfoMessage(Me, "There are no pages to print in this page range.")
            Return
        End If

        If RadioButtonRangePages.Checked Then
            MyPrinterSettings.PrintRange = PrintRange.SomePages
        Else
            MyPrinterSettings.PrintRange = PrintRange.AllPages
        End If
        MyPrinterSettings.FromPage = fromPage
        MyPrinterSettings.ToPage = toPage
        ' The Print button ends the dialog here only: Mono ends it at once when the button has a
        ' DialogResult, and setting None afterwards does not keep it open.
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub NumericUpDown_Leave(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles NumericUpDownFromPage.Leave, NumericUpDownToPage.Leave, NumericUpDownDocs.Leave, NumericUpDownKeys.Leave
        TakeTypedNumber(CType(sender, NumericUpDown))
    End Sub

End Class
End Namespace
