Namespace ZallaLor.ValraVo.Tests
    ''' <summary>
    ''' The design view's list and commands, and the Design Edit grid, keep the user's edits.
    ''' </summary>
    <Collection("Workspace")>
    Public Class DesignFaultTests

        <Fact>
        Public Sub TickingActiveKeepsTheOpenItemsEdits()
            Workspace.Run(Sub(form)
                              form.NewTest()
                              Dim view As UDesignView = form.CurrentTest.MyDesignView
                              Editing.AddItem(form, "True False")
                              Dim editor As UItemShortAnswer = CType(Editing.AddItem(form, "Short Answer"), UItemShortAnswer)
                              Editing.TypeText(editor.TextQuestion, "Capital of France?")
                              view.ListViewDesignTestItems.Items(0).Checked = False
                              Assert.False(view.TestItems(0).IsActive)
                              Assert.Equal("Capital of France?", view.TestItems(1).TextString1)
                              Assert.Equal("Capital of France?", CType(view.CurrentUTestItem, UItemShortAnswer).TextQuestion.Text)
                              Editing.TypeText(CType(view.CurrentUTestItem, UItemShortAnswer).TextAnswer, "Paris")
                              view.ListViewDesignTestItems.Items(1).Checked = False
                              Assert.False(view.TestItems(1).IsActive)
                              Assert.False(view.ListViewDesignTestItems.Items(1).Checked)
                              Assert.Equal("Paris", view.TestItems(1).TextString2)
                          End Sub)
        End Sub
    End Class
End Namespace
