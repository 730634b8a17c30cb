Imports System.Drawing.Printing

Namespace ZallaLor.ValraVo.Tests
    ''' <summary>
    ''' Page setup and printing under Mono, through the Document and Answer Sheet menus.
    ''' </summary>
    <Collection("Workspace")>
    Public Class PrintFaultTests
        Private _shownMargins As New List(Of String)

        ''' <summary>
        ''' Answers Page Setup with OK as it opened, noting the left margin it shows.
        ''' </summary>
        Private Sub AcceptPageSetup(ByVal dialog As Form)
            For Each box As Control In Workspace.AllControls(dialog)
                If box.Name = "textbox_left" Then _shownMargins.Add(box.Text)
            Next
            Workspace.Click(dialog, "OK")
        End Sub

        <Fact>
        Public Sub PageSetupTwiceWithOkKeepsTheMargins()
            Dim test As UTestDoc = Nothing
            Workspace.Run(Sub(form)
                              form.NewTest()
                              test = form.CurrentTest
                          End Sub)
            For i As Integer = 1 To 2
                Workspace.RunWithDialog(Sub(form) form.MenuItemDocumentPageSetup.PerformClick(), AddressOf AcceptPageSetup)
                Workspace.RunWithDialog(Sub(form) form.MenuItemAnswerSheetPageSetup.PerformClick(), AddressOf AcceptPageSetup)
            Next
            ' One inch shows as 25 mm each time; Mono's dialog gives whole millimetres back.
            Assert.Equal({"25", "25", "25", "25"}, _shownMargins)
            For Each document As PrintDocument In {test.MyDocumentView.Document.MyPrintDocument, test.MyAnswerSheetView.AnswerSheet.MyPrintDocument}
                Assert.InRange(document.DefaultPageSettings.Margins.Left, 98, 100)
                Assert.InRange(document.DefaultPageSettings.Margins.Bottom, 98, 100)
            Next
        End Sub
    End Class
End Namespace
