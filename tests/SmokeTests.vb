Namespace ZallaLor.ValraVo.Tests
    <Collection("Workspace")>
    Public Class SmokeTests
        <Fact>
        Public Sub DocumentViewLaysOutItems()
            Workspace.Run(Sub(form)
                              form.NewTest()
                              Dim test As UTestDoc = form.CurrentTest
                              test.MyDesignView.TestItems.Add(New ItemMultipleChoice)
                              test.MyDesignView.ToggleRedrawSwitches()
                              test.TabControlViews.SelectedTabIndex = 1
                              Assert.True(test.MyDocumentView.Document.Pages.Count > 0)
                              Using bmp As New Bitmap(850, 1100), g As Graphics = Graphics.FromImage(bmp)
                                  test.MyDocumentView.Document.Draw(g)
                              End Using
                              test.TabControlViews.SelectedTabIndex = 2
                              Assert.True(test.MyAnswerSheetView.AnswerSheet.Pages.Count > 0)
                              Using bmp As New Bitmap(850, 1100), g As Graphics = Graphics.FromImage(bmp)
                                  test.MyAnswerSheetView.AnswerSheet.Draw(g)
                              End Using
                          End Sub)
        End Sub
    End Class
End Namespace
