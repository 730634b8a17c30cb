Imports System.IO

Namespace ZallaLor.ValraVo.Tests
    ''' <summary>
    ''' Jobs of the program that go through the stand-ins: the editors' rich text, the spelling
    ''' dialog's suggestions and the toggle buttons of the multiple-choice editor.
    ''' </summary>
    <Collection("Workspace")>
    Public Class StandInFaultTests
        ''' <summary>
        ''' The test types two misspelled words into a new text block, runs the spelling command and
        ''' gathers whatever the spelling dialog lists at each stop. It passes only if the corrected
        ''' forms appear somewhere among all the gathered suggestions.
        ''' </summary>
        <Fact>
        Public Sub SpellingDialogOffersTheWordOneEditAway()
            ' The list is declared outside the lambdas because the dialog answer fills it on the
            ' UI thread through Invoke. The assertions then read it on the test thread once
            ' RunWithDialog has returned.
            Dim suggestions As New List(Of String)
            Workspace.Run(Sub(form)
                              form.NewTest()
                              CType(Editing.AddItem(form, "Text Block"), UItemTextBlock).TextBlock.Text = "Explane the watter."
                          End Sub)
            ' RunWithDialog hands every window the command opens to this single answer, so the
            ' answer tells the spelling dialog apart from message boxes by its type.
            Workspace.RunWithDialog(Sub(form) form.ButtonItemSpelling.Command.Execute(form.ButtonItemSpelling),
                                    Sub(dialog)
                                        If TypeOf dialog Is FormSpellCheck Then
                                            Dim spelling As FormSpellCheck = CType(dialog, FormSpellCheck)
                                            ' The dialog is expected to stop at the two
                                            ' misspellings in turn. Each pass copies the list as
                                            ' it stands, then Ignore leaves the word as typed and
                                            ' moves on.
                                            For Each word As String In {"Explane", "watter"}
                                                For Each suggestion As String In spelling.ListSuggestions.Items
                                                    suggestions.Add(suggestion)
                                                Next
                                                spelling.ButtonIgnore.PerformClick()
                                            Next
                                        Else
                                            ' Check the other items, then the closing notice.
                                            Dim answer As String = "OK"
                                            ' The ampersand is stripped because it marks a
                                            ' keyboard mnemonic in a button's text, so "&Yes"
                                            ' still matches. When no Yes button exists, OK closes
                                            ' the box.
                                            For Each button As Control In Workspace.AllControls(dialog)
                                                If button.Text.Replace("&", "") = "Yes" Then answer = "Yes"
                                            Next
                                            Workspace.Click(dialog, answer)
                                        End If
                                    End Sub)
            Assert.Contains("Explain", suggestions)
            Assert.Contains("water", suggestions)
        End Sub

        ''' <summary>
        ''' Applies blue through the global font dialog to questions only. Afterwards, every
        ''' non-blank span of each item's first text must carry that colour.
        ''' </summary>
        <Fact>
        Public Sub TestFontsColourStaysInTheEditedItems()
            ' The application defaults are captured first so the Finally block can put them back,
            ' because every test in the collection shares one main window and its settings.
            Dim defaultFont As Font = Nothing
            Dim defaultColor As Color
            Dim view As UDesignView = Nothing
            Workspace.Run(Sub(form)
                              defaultFont = form.AppSettings.DefaultFont
                              defaultColor = form.AppSettings.DefaultTestItemsColor
                              form.NewTest()
                              view = form.CurrentTest.MyDesignView
                              Editing.TypeText(CType(Editing.AddItem(form, "Short Answer"), UItemShortAnswer).TextQuestion, "First")
                              Editing.TypeText(CType(Editing.AddItem(form, "Short Answer"), UItemShortAnswer).TextQuestion, "Second")
                          End Sub)
            Try
                Workspace.RunWithDialog(Sub(form) form.ButtonItemFontGlobal.Command.Execute(form.ButtonItemFontGlobal),
                                        Sub(dialog)
                                            Dim format As FormFontFormat = CType(dialog, FormFontFormat)
                                            format.ColorPickerButton1.SelectedColor = Color.Blue
                                            ' Select All is turned off and only Questions and
                                            ' Apply Color are on. Make Default stays off so the
                                            ' application default colour is left untouched.
                                            format.CheckBoxSelectAll2.Checked = False
                                            format.CheckBoxQuestions.Checked = True
                                            format.CheckBoxApplyColor.Checked = True
                                            format.CheckBoxMakeDefault.Checked = False
                                            Workspace.Click(dialog, "OK")
                                        End Sub)
                Workspace.Run(Sub(form)
                                  ' Each call clears the list's selection and selects one row. The
                                  ' design view therefore makes each of the two items current in
                                  ' turn before their spans are read.
                                  Helpers.SelectRows(form.CurrentTest, 0)
                                  Helpers.SelectRows(form.CurrentTest, 1)
                                  view.UpdateCurrentUTestItem()
                                  For Each item As TestItem In view.TestItems
                                      For Each span As RichTextSpan In item.TextSpans1
                                          ' Whitespace-only spans are skipped. Colours are
                                          ' compared through ToArgb because Color equality also
                                          ' compares whether a colour is named, so Color.Blue
                                          ' would not equal an unnamed colour with the same value.
                                          If span.Text.Trim() <> String.Empty Then Assert.Equal(Color.Blue.ToArgb(), span.Color.ToArgb())
                                      Next
                                  Next
                              End Sub)
            Finally
                ' This runs even when an assertion fails. It restores the captured defaults and
                ' reapplies them to the current test, so later tests in the shared window start
                ' from the same fonts and colours.
                Workspace.Run(Sub(form)
                                  form.AppSettings.DefaultFont = defaultFont
                                  form.AppSettings.DefaultTestItemsColor = defaultColor
                                  FontUtilities.SetCurrentTestFontsAndColors()
                              End Sub)
            End Try
        End Sub

        ''' <summary>
        ''' Types "Pi " into a text block and inserts two symbols outside Latin-1 through the quick
        ''' symbols dialog. It then checks that the item's spans still hold them.
        ''' </summary>
        <Fact>
        Public Sub SymbolsAboveLatin1StayInTheSavedItem()
            Dim view As UDesignView = Nothing
            Workspace.Run(Sub(form)
                              form.NewTest()
                              view = form.CurrentTest.MyDesignView
                              Dim box As RichTextBox = CType(Editing.AddItem(form, "Text Block"), UItemTextBlock).TextBlock
                              Editing.TypeText(box, "Pi ")
                          End Sub)
            Workspace.RunWithDialog(Sub(form) form.ButtonItemQuickSymbols.Command.Execute(form.ButtonItemQuickSymbols),
                                    Sub(dialog)
                                        ' Setting the dialog's selection box directly supplies the
                                        ' characters to insert. The Insert button is then found by
                                        ' its text.
                                        CType(dialog, FSymbols).txtSelection.Text = "π €"
                                        Workspace.Click(dialog, "Insert")
                                    End Sub)
            Workspace.Run(Sub(form)
                              view.UpdateCurrentUTestItem()
                              Dim text As String = String.Empty
                              ' The text is rebuilt from the spans because formatting can split it
                              ' into several runs. Trim drops whitespace at the ends, so "Pi "
                              ' followed by "π €" compares as "Pi π €".
                              For Each span As RichTextSpan In view.TestItems(0).TextSpans1
                                  text &= span.Text
                              Next
                              Assert.Equal("Pi π €", text.Trim())
                          End Sub)
        End Sub

        ''' <summary>
        ''' Toggles the first choice's answer and lock buttons and leaves the second choice's
        ''' buttons alone. Each toggled button must render differently from its untouched twin.
        ''' </summary>
        <Fact>
        Public Sub KeyAndLockedChoicesLookDifferent()
            Workspace.Run(Sub(form)
                              form.NewTest()
                              Dim editor As UItemMultipleChoice = CType(Editing.AddItem(form, "Multiple Choice"), UItemMultipleChoice)
                              editor.ButtonXAnswer1.PerformClick()
                              editor.ButtonXLock1.PerformClick()
                              Assert.NotEqual(Picture(editor.ButtonXAnswer2), Picture(editor.ButtonXAnswer1))
                              Assert.NotEqual(Picture(editor.ButtonXLock2), Picture(editor.ButtonXLock1))
                          End Sub)
        End Sub

        ''' <summary>
        ''' Renders the control into a bitmap of its own size and encodes the BMP bytes as Base64.
        ''' Two renderings can then be compared as strings, and equal strings mean byte-identical
        ''' images.
        ''' </summary>
        Private Shared Function Picture(ByVal button As Control) As String
            Using bmp As New Bitmap(button.Width, button.Height)
                button.DrawToBitmap(bmp, New Rectangle(0, 0, bmp.Width, bmp.Height))
                Using stream As New MemoryStream
                    bmp.Save(stream, Imaging.ImageFormat.Bmp)
                    Return Convert.ToBase64String(stream.ToArray())
                End Using
            End Using
        End Function
    End Class
End Namespace
