Imports System.IO

Namespace ZallaLor.ValraVo.Tests
    ''' <summary>
    ''' Jobs of the program that go through the stand-ins: the editors' rich text, the spelling
    ''' dialog's suggestions and the toggle buttons of the multiple-choice editor.
    ''' </summary>
    <Collection("Workspace")>
    Public Class StandInFaultTests
        <Fact>
        Public Sub SpellingDialogOffersTheWordOneEditAway()
            Dim suggestions As New List(Of String)
            Workspace.Run(Sub(form)
                              form.NewTest()
                              CType(Editing.AddItem(form, "Text Block"), UItemTextBlock).TextBlock.Text = "Explane the watter."
                          End Sub)
            Workspace.RunWithDialog(Sub(form) form.ButtonItemSpelling.Command.Execute(form.ButtonItemSpelling),
                                    Sub(dialog)
                                        If TypeOf dialog Is FormSpellCheck Then
                                            Dim spelling As FormSpellCheck = CType(dialog, FormSpellCheck)
                                            For Each word As String In {"Explane", "watter"}
                                                For Each suggestion As String In spelling.ListSuggestions.Items
                                                    suggestions.Add(suggestion)
                                                Next
                                                spelling.ButtonIgnore.PerformClick()
                                            Next
                                        Else
                                            ' Check the other items, then the closing notice.
                                            Dim answer As String = "OK"
                                            For Each button As Control In Workspace.AllControls(dialog)
                                                If button.Text.Replace("&", "") = "Yes" Then answer = "Yes"
                                            Next
                                            Workspace.Click(dialog, answer)
                                        End If
                                    End Sub)
            Assert.Contains("Explain", suggestions)
            Assert.Contains("water", suggestions)
        End Sub
    End Class
End Namespace
