Imports System.Drawing.Printing
Imports System.IO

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

        Private Shared Sub ChooseA5(ByVal dialog As Form)
            For Each box As Control In Workspace.AllControls(dialog)
                If box.Name = "combobox_size" Then CType(box, ComboBox).SelectedIndex = CType(box, ComboBox).FindStringExact("A5")
            Next
            Workspace.Click(dialog, "OK")
        End Sub

        ''' <summary>
        ''' Saves the current test to a file and opens it again in a new tab.
        ''' </summary>
        Private Shared Function SaveAndReopen(ByVal form As FormWorkspace) As UTestDoc
            Dim file As String = Path.GetTempFileName() & ".tst"
            Using fs As New FileStream(file, FileMode.Create)
                Assert.True(form.CurrentTest.SaveData(fs))
            End Using
            form.OpenTest(file)
            IO.File.Delete(file)
            Return form.CurrentTest
        End Function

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

        <Fact>
        Public Sub PaperChosenInPageSetupComesBackOnReopen()
            Dim printer As PrinterSettings = Nothing
            Workspace.Run(Sub(form)
                              printer = form.CurrentPrinterSettings
                              form.NewTest()
                          End Sub)
            Workspace.RunWithDialog(Sub(form) form.MenuItemDocumentPageSetup.PerformClick(), AddressOf ChooseA5)
            Workspace.RunWithDialog(Sub(form) form.MenuItemAnswerSheetPageSetup.PerformClick(), AddressOf ChooseA5)
            Dim test As UTestDoc = Nothing
            Workspace.Run(Sub(form)
                              form.CurrentPrinterSettings = printer
                              test = SaveAndReopen(form)
                          End Sub)
            Assert.Equal(New Size(584, 826), New Size(test.MyDocumentView.Document.BoundsWidth, test.MyDocumentView.Document.BoundsHeight))
            Assert.Equal(New Size(584, 826), New Size(test.MyAnswerSheetView.AnswerSheet.BoundsWidth, test.MyAnswerSheetView.AnswerSheet.BoundsHeight))
            Assert.Equal(826, test.MyDocumentView.Document.MyPrintDocument.DefaultPageSettings.PaperSize.Height)
            Assert.Equal(826, test.MyAnswerSheetView.AnswerSheet.MyPrintDocument.DefaultPageSettings.PaperSize.Height)
        End Sub

        <Fact>
        Public Sub NewTestIsLaidOutOnThePrintersPageAndSavesIt()
            Workspace.Run(Sub(form)
                              Dim paper As PaperSize = form.CurrentPrinterSettings.DefaultPageSettings.PaperSize
                              form.NewTest()
                              For Each test As UTestDoc In {form.CurrentTest, SaveAndReopen(form)}
                                  Assert.Equal(New Size(paper.Width, paper.Height), New Size(test.MyDocumentView.Document.BoundsWidth, test.MyDocumentView.Document.BoundsHeight))
                                  Assert.Equal(New Size(paper.Width, paper.Height), New Size(test.MyAnswerSheetView.AnswerSheet.BoundsWidth, test.MyAnswerSheetView.AnswerSheet.BoundsHeight))
                              Next
                          End Sub)
        End Sub
    End Class
End Namespace
