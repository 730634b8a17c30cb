Imports System.IO

Namespace ZallaLor.ValraVo.Tests
    ''' <summary>
    ''' Faults of the editors and the main window seen when their jobs were tried (issue 13).
    ''' </summary>
    <Collection("Workspace")>
    Public Class EditorFaultTests

        ''' <summary>
        ''' Types a number into a number box as a user does, then leaves it by Tab.
        ''' </summary>
        Private Shared Sub TypeNumber(ByVal box As NumericUpDown, ByVal text As String)
            box.Focus()
            box.Text = text
            box.Parent.SelectNextControl(box, True, True, True, True)
        End Sub

        <Fact>
        Public Sub TypedExtraLinesReachTheSavedFile()
            Dim file As String = Path.Combine(Path.GetTempPath(), "t13b-lines.tst")
            Workspace.Run(Sub(form)
                              form.NewTest()
                              Dim longAnswer As UItemLongAnswer = CType(Editing.AddItem(form, "Long Answer"), UItemLongAnswer)
                              TypeNumber(longAnswer.NumericUpDownExtraLines, "5")
                              Dim shortAnswer As UItemShortAnswer = CType(Editing.AddItem(form, "Short Answer"), UItemShortAnswer)
                              TypeNumber(shortAnswer.NumericUpDownExtraLines, "7")
                              form.CurrentTest.TestFilePath = file
                              form.MenuItemSave.PerformClick()
                          End Sub)
            Dim saved As String = IO.File.ReadAllText(file)
            Assert.Contains("<ExtraLines>5</ExtraLines>", saved)
            Assert.Contains("<ExtraLines>7</ExtraLines>", saved)
        End Sub

        <Fact>
        Public Sub MakeBlankLeavesTheFinalPeriodOutside()
            Workspace.Run(Sub(form)
                              form.NewTest()
                              Dim editor As UItemFillBlank = CType(Editing.AddItem(form, "Fill-in-the-Blanks"), UItemFillBlank)
                              Editing.TypeText(editor.TextAnswer, "Water boils at 100 degrees.")
                              editor.TextAnswer.Select(editor.TextAnswer.Text.IndexOf("degrees"), 7)
                              editor.ButtonMakeBlank.PerformClick()
                              form.CurrentTest.MyDesignView.UpdateCurrentUTestItem()

                              Dim item As ItemFillBlank = CType(form.CurrentTest.MyDesignView.TestItems(0), ItemFillBlank)
                              Assert.Equal("degrees", CType(item.Words(0), WordItem).WordText)
                              Assert.Equal("Water boils at 100 [1]__________.", item.TextString1)
                          End Sub)
        End Sub

        <Fact>
        Public Sub LegacyShortAnswerKeepsItsTextAnswerAndMarks()
            Dim legacyFile As String = Path.Combine(Path.GetTempPath(), "t13b-short.sht")
            IO.File.WriteAllText(legacyFile,
                "<Test xmlns=""http://www.zallalor.com""><DocumentProperties>" &
                "<Property name=""Font"" type=""System.Drawing.Font"" value=""[Font: Name=Arial, Size=12]"" />" &
                "</DocumentProperties><TestData>" &
                "<Item type=""Short Answer"" Text=""Capital of France?"" Answer=""Paris"" Marks=""3"" IsActive=""False"" />" &
                "</TestData></Test>")
            Workspace.Run(Sub(form)
                              form.OpenTest(legacyFile, True)
                              Dim item As ItemShortAnswer = CType(form.CurrentTest.MyDesignView.TestItems(0), ItemShortAnswer)
                              form.CloseTest()
                              Assert.Equal({"Capital of France?", "Paris", "3"}, {item.TextString1, item.TextString2, item.MarksValue})
                              Assert.False(item.IsActive)
                          End Sub)
        End Sub
    End Class
End Namespace
