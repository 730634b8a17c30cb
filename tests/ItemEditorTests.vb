Imports ZallaLor.AYTRichTextBoxPrintControl

Namespace ZallaLor.ValraVo.Tests
    ''' <summary>
    ''' The item editors the design view shows: each edit reaches the item (through its Update)
    ''' and the design list.
    ''' </summary>
    <Collection("Workspace")>
    Public Class ItemEditorTests

        ''' <summary>
        ''' Returns the texts of one row of the design list. Index 0 is the row's own text and the
        ''' later indexes are its subitems. The asserts below use index 2 for the number (or S, or
        ''' X), index 7 for whether a picture is set and index 8 for the question text.
        ''' </summary>
        Private Shared Function Row(ByVal view As UDesignView, ByVal index As Integer) As String()
            Return view.ListViewDesignTestItems.Items(index).SubItems.Cast(Of ListViewItem.ListViewSubItem)().Select(Function(s) s.Text).ToArray()
        End Function

        ''' <summary>
        ''' Drives every Short Answer field, including a picture answer, and then checks both the
        ''' item's properties and its list row. The editor is kept in a variable outside the lambdas
        ''' because it is used across three separate workspace runs.
        ''' </summary>
        <Fact>
        Public Sub ShortAnswerEditsReachTheItemAndTheList()
            ' PrepareClipart comes first because the picture dialog below picks its clipart by the
            ' name "c small".
            Editing.PrepareClipart()
            ' Stays Nothing until the first run adds the item; the dialog run and the final run
            ' both read it afterwards.
            Dim editor As UItemShortAnswer = Nothing
            Workspace.Run(Sub(form)
                              form.NewTest()
                              editor = CType(Editing.AddItem(form, "Short Answer"), UItemShortAnswer)
                          End Sub)
            ' The first action opens the picture dialog by clicking the button, and the second,
            ' from PickClipart, handles that dialog. The chosen picture reaches the item at 100 by
            ' 200, the size asserted below.
            Workspace.RunWithDialog(Sub(form) editor.ButtonPictureAnswer.PerformClick(), Editing.PickClipart("c small"))
            Workspace.Run(Sub(form)
                              Dim view As UDesignView = form.CurrentTest.MyDesignView
                              ' The picture column already reads Yes once the picture is chosen,
                              ' before any text is typed.
                              Assert.Equal("Yes", Row(view, 0)(7))
                              Editing.TypeText(editor.TextQuestion, "Capital of France?")
                              Editing.TypeText(editor.TextAnswer, "Paris")
                              ' Marks of "0" make the item a sample. It is asserted below as
                              ' IsSample, shown as S instead of a number, and left out of the
                              ' total, which stays "0".
                              editor.TextMarks.Text = "0"
                              editor.TextLevel.Text = "Easy"
                              editor.TextCategory.Text = "Geography"
                              editor.NumericUpDownExtraLines.Value = 3
                              editor.ComboBoxAlignmentAnswer.Text = "Bottom Right"
                              editor.CheckBoxKeepTogether.Checked = False
                              ' No UpdateCurrentUTestItem call is made in this test. The asserts
                              ' depend on the edits having reached the item and its row by the
                              ' time this Divider is added after the Short Answer, which also
                              ' leaves the Short Answer at index 0.
                              Editing.AddItem(form, "Divider")

                              ' Index 0 is the Short Answer and index 1 the Divider just added.
                              Dim item As ItemShortAnswer = CType(view.TestItems(0), ItemShortAnswer)
                              Assert.Equal({"Capital of France?", "Paris", "0", "Easy", "Geography", "Bottom Right"},
                                           {item.TextString1, item.TextString2, item.MarksValue, item.Level, item.Category, item.AnswerPictureAlignment})
                              Assert.Equal(3, item.ExtraLines)
                              Assert.Equal(New Size(100, 200), item.AnswerPictureImage.Size)
                              Assert.False(item.KeepTogether)
                              Assert.True(item.IsSample)
                              ' After index 0 is skipped, the expected values cover indexes 1 to
                              ' 8. The S at index 2 stands where a number would be because the
                              ' item is a sample, and the question text comes last.
                              Assert.Equal({"1", "S", "Short Answer  1/1", "0", "Easy", "Geography", "Yes", "Capital of France?"}, Row(view, 0).Skip(1).ToArray())
                              ' TotalMarks is a string, so even a total of nothing is compared as
                              ' "0".
                              Assert.Equal("0", view.TotalMarks)
                          End Sub)
        End Sub

        ''' <summary>
        ''' The Long Answer question and answer are rich text boxes. Unlike the Short Answer test,
        ''' this one pushes the edits with an explicit update while its editor is still the current
        ''' one.
        ''' </summary>
        <Fact>
        Public Sub LongAnswerEditsReachTheItem()
            Workspace.Run(Sub(form)
                              form.NewTest()
                              Dim view As UDesignView = form.CurrentTest.MyDesignView
                              Dim editor As UItemLongAnswer = CType(Editing.AddItem(form, "Long Answer"), UItemLongAnswer)
                              Editing.TypeText(editor.RichTextBoxQuestion, "Explain gravity.")
                              Editing.TypeText(editor.RichTextBoxAnswer, "Masses attract.")
                              editor.TextMarks.Text = "5"
                              editor.TextLevel.Text = "Hard"
                              editor.NumericUpDownExtraLines.Value = 4
                              editor.ComboBoxAlignment.Text = "Top Right"
                              ' Nothing has been added after this editor, so the asserts below
                              ' depend on this call to see the typed values in the item.
                              view.UpdateCurrentUTestItem()

                              Dim item As ItemLongAnswer = CType(view.TestItems(0), ItemLongAnswer)
                              Assert.Equal({"Explain gravity.", "Masses attract.", "5", "Hard", "Top Right"},
                                           {item.TextString1, item.TextString2, item.MarksValue, item.Level, item.PictureAlignment})
                              Assert.Equal(4, item.ExtraLines)
                              ' With one item worth 5 marks, the total is "5".
                              Assert.Equal("5", view.TotalMarks)
                              ' Index 8 of the row carries the question text for this kind too.
                              Assert.Equal("Explain gravity.", Row(view, 0)(8))
                          End Sub)
        End Sub

        ''' <summary>
        ''' Makes two blanks and removes one, checking the marker text, the blanked text and the
        ''' word list after each step.
        ''' </summary>
        <Fact>
        Public Sub FillBlankMakesAndRemovesBlanks()
            Workspace.Run(Sub(form)
                              form.NewTest()
                              Dim view As UDesignView = form.CurrentTest.MyDesignView
                              Dim editor As UItemFillBlank = CType(Editing.AddItem(form, "Fill-in-the-Blanks"), UItemFillBlank)
                              Editing.TypeText(editor.TextAnswer, "The cat sat on the mat")
                              ' Select(4, 3) covers "cat" in "The cat sat on the mat", characters
                              ' 4 to 6.
                              editor.TextAnswer.Select(4, 3)
                              editor.ButtonMakeBlank.PerformClick()
                              ' The offset of "mat" is looked up again because the first blank has
                              ' already inserted "[1]" before "cat", which moves every later
                              ' character three places to the right.
                              editor.TextAnswer.Select(editor.TextAnswer.Text.IndexOf("mat"), 3)
                              editor.ButtonMakeBlank.PerformClick()
                              view.UpdateCurrentUTestItem()

                              Dim item As ItemFillBlank = CType(view.TestItems(0), ItemFillBlank)
                              ' TextString2 keeps each blanked word behind its numbered marker.
                              Assert.Equal("The [1]cat sat on the [2]mat", item.TextString2)
                              ' TextString1 keeps the markers but replaces each blanked word with
                              ' a run of underscores.
                              Assert.Equal("The [1]__________ sat on the [2]__________", item.TextString1)
                              ' Words holds the blanked words in marker order.
                              Assert.Equal({"cat", "mat"}, item.Words.Cast(Of WordItem)().Select(Function(w) w.WordText))

                              ' In "The [1]cat sat on the [2]mat", index 5 falls on the "1" inside
                              ' the first marker, so the caret sits in blank 1 with nothing
                              ' selected. Remove Blank then drops that blank, restores plain "cat"
                              ' and renumbers "[2]" as "[1]".
                              editor.TextAnswer.Select(5, 0)
                              editor.ButtonRemoveBlank.PerformClick()
                              view.UpdateCurrentUTestItem()
                              ' The same item object read before the removal is checked again, so
                              ' the update changes the existing item in TestItems rather than
                              ' replacing it.
                              Assert.Equal("The cat sat on the [1]mat", item.TextString2)
                              Assert.Equal({"mat"}, item.Words.Cast(Of WordItem)().Select(Function(w) w.WordText))
                          End Sub)
        End Sub

        ''' <summary>
        ''' The caption and alignment are set before the picture dialog opens and must still be on
        ''' the item after it closes.
        ''' </summary>
        <Fact>
        Public Sub PictureItemTakesAClipartPicture()
            Editing.PrepareClipart()
            Dim editor As UItemPicture = Nothing
            Workspace.Run(Sub(form)
                              form.NewTest()
                              ' An import size of 800, set before the dialog, is what reduces "a
                              ' wide" to the 800 by 600 asserted below.
                              form.AppSettings.DefaultImageImportSize = 800
                              editor = CType(Editing.AddItem(form, "Picture"), UItemPicture)
                              Editing.TypeText(editor.TextCaption, "A map")
                              editor.ComboBoxAlignment.Text = "Top Center"
                          End Sub)
            ' Picks a different clipart than the Short Answer test does, so the size check
            ' exercises the reduction.
            Workspace.RunWithDialog(Sub(form) editor.ButtonPicture.PerformClick(), Editing.PickClipart("a wide"))
            Workspace.Run(Sub(form)
                              Dim view As UDesignView = form.CurrentTest.MyDesignView
                              Dim item As ItemPicture = CType(view.TestItems(0), ItemPicture)
                              Assert.Equal(New Size(800, 600), item.PictureImage.Size)
                              Assert.Equal("A map", item.TextString1)
                              Assert.Equal("Top Center", item.PictureAlignment)
                              ' The picture column reads Yes for a Picture item that has its
                              ' picture.
                              Assert.Equal("Yes", Row(view, 0)(7))
                          End Sub)
        End Sub

        ''' <summary>
        ''' A Diagram takes two pictures through two dialogs in a row, one per button. Only the
        ''' diagram picture's size is checked; the key is only checked for being set.
        ''' </summary>
        <Fact>
        Public Sub DiagramTakesTheDiagramAndKeyPictures()
            Editing.PrepareClipart()
            Dim editor As UItemDiagram = Nothing
            Workspace.Run(Sub(form)
                              form.NewTest()
                              editor = CType(Editing.AddItem(form, "Diagram"), UItemDiagram)
                              Editing.TypeText(editor.TextQuestion, "Label the parts.")
                          End Sub)
            Workspace.RunWithDialog(Sub(form) editor.ButtonDiagram.PerformClick(), Editing.PickClipart("c small"))
            Workspace.RunWithDialog(Sub(form) editor.ButtonDiagramKey.PerformClick(), Editing.PickClipart("b tall"))
            Workspace.Run(Sub(form)
                              Dim view As UDesignView = form.CurrentTest.MyDesignView
                              ' The editor is still current after both dialogs, so this update
                              ' carries the question text and both pictures into the item before
                              ' it is read.
                              view.UpdateCurrentUTestItem()
                              Dim item As ItemDiagram = CType(view.TestItems(0), ItemDiagram)
                              Assert.Equal(New Size(100, 200), item.ImageDiagram.Size)
                              Assert.NotNull(item.ImageDiagramKey)
                              Assert.Equal("Label the parts.", item.TextString1)
                          End Sub)
        End Sub

        ''' <summary>
        ''' Adds seven items in order, so TestItems runs 0 title, 1 instructions, 2 text block, 3
        ''' divider, 4 page break, 5 numbering restart and 6 short answer.
        ''' </summary>
        <Fact>
        Public Sub DesignItemEditsReachTheirItems()
            Workspace.Run(Sub(form)
                              form.NewTest()
                              Dim view As UDesignView = form.CurrentTest.MyDesignView
                              ' The title contains braces; the check at the end shows that both
                              ' braces are still there when its editor is shown again.
                              Editing.TypeText(CType(Editing.AddItem(form, "Section Title"), UItemSectionTitle).TextTitle, "Sets {1, 2}")
                              Editing.TypeText(CType(Editing.AddItem(form, "Instructions"), UItemInstructions).TextInstructions, "Answer all.")
                              Dim block As UItemTextBlock = CType(Editing.AddItem(form, "Text Block"), UItemTextBlock)
                              Editing.TypeText(block.TextBlock, "Read this.")
                              ' Keep-together is set on the Text Block, which is index 2.
                              block.CheckBoxKeepTogether.Checked = True
                              Assert.IsType(Of UItemDivider)(Editing.AddItem(form, "Divider"))
                              Assert.IsType(Of UItemPageBreak)(Editing.AddItem(form, "Page Break"))
                              ' A Numbering Restart at 7 sets the number of the next numbered row.
                              ' The Short Answer added after it shows "7" at index 2 of row 6.
                              CType(Editing.AddItem(form, "Numbering Restart"), UItemNumbering).NumericUpDownNumber.Value = 7
                              ' The Short Answer gives the restart a numbered item to act on, and
                              ' adding it moves away from the numbering editor.
                              Editing.AddItem(form, "Short Answer")
                              ' Carries the Short Answer editor, current after the last add, into
                              ' its item.
                              view.UpdateCurrentUTestItem()

                              ' Only the first three items carry text in TextString1 in this test.
                              Assert.Equal({"Sets {1, 2}", "Answer all.", "Read this."}, view.TestItems.Cast(Of TestItem)().Take(3).Select(Function(i) i.TextString1))
                              Assert.True(view.TestItems(2).KeepTogether)
                              Assert.Equal(7, view.TestItems(5).NumberingRestartNumber)
                              Assert.Equal("7", Row(view, 6)(2))
                              ' Shown again, the title keeps its last brace.
                              view.MoveTo(0)
                              ' Reads the editor's text box, not the item, once MoveTo(0) has made
                              ' the title's editor current.
                              Assert.Equal("Sets {1, 2}", CType(view.CurrentUTestItem, UItemSectionTitle).TextTitle.Text)
                          End Sub)
        End Sub

        ''' <summary>
        ''' Unchecking a row's checkbox in the list is enough to switch its item off, with no other
        ''' call.
        ''' </summary>
        <Fact>
        Public Sub UncheckingARowDeactivatesTheItem()
            Workspace.Run(Sub(form)
                              form.NewTest()
                              Dim view As UDesignView = form.CurrentTest.MyDesignView
                              Editing.AddItem(form, "Short Answer")
                              Editing.AddItem(form, "Long Answer")
                              view.ListViewDesignTestItems.Items(0).Checked = False
                              Assert.False(view.TestItems(0).IsActive)
                              ' The inactive item shows X where its number was, and numbering
                              ' starts at 1 with the next active item.
                              Assert.Equal({"X", "1"}, {Row(view, 0)(2), Row(view, 1)(2)})
                              ' The total of "1" comes from the Long Answer alone, so an inactive
                              ' item's marks are not counted.
                              Assert.Equal("1", view.TotalMarks)
                          End Sub)
        End Sub

#Region " Rules "

        ''' <summary>
        ''' Leaving the marks box turns blank into 0, which makes a sample: it is shown as S, not
        ''' numbered and not counted.
        ''' </summary>
        <Fact>
        Public Sub BlankMarksMakeAnUnnumberedSample()
            ' Each marks box is focused before its text is set and then left by focusing the
            ' question box. The blank-to-0 rule in the summary acts when the box is left.
            Workspace.Run(Sub(form)
                              form.NewTest()
                              Dim view As UDesignView = form.CurrentTest.MyDesignView
                              Dim first As UItemShortAnswer = CType(Editing.AddItem(form, "Short Answer"), UItemShortAnswer)
                              first.TextMarks.Focus()
                              first.TextMarks.Text = ""
                              first.TextQuestion.Focus()
                              Assert.Equal("0", first.TextMarks.Text)
                              Dim second As UItemShortAnswer = CType(Editing.AddItem(form, "Short Answer"), UItemShortAnswer)
                              second.TextMarks.Focus()
                              ' "007" is read as the number 7, as the total below shows.
                              second.TextMarks.Text = "007"
                              second.TextQuestion.Focus()
                              ' Adding a Divider moves away from the second editor before the rows
                              ' and the total are read.
                              Editing.AddItem(form, "Divider")
                              Assert.True(view.TestItems(0).IsSample)
                              ' The sample shows S, and the second item takes number 1 because the
                              ' sample is not numbered.
                              Assert.Equal({"S", "1"}, {Row(view, 0)(2), Row(view, 1)(2)})
                              Assert.Equal("7", view.TotalMarks)
                          End Sub)
        End Sub

        ''' <summary>
        ''' In the Limited edition Paste Unformatted cuts a text over 100 characters to its first 99.
        ''' </summary>
        <Fact>
        Public Sub LimitedPasteUnformattedCutsLongText()
            ' kept maps a pasted length to the length expected to remain: 100 characters stay
            ' whole, and 150 are cut to 99.
            Dim kept As New Dictionary(Of Integer, Integer)
            kept.Add(100, 100)
            kept.Add(150, 99)
            Workspace.Run(Sub(form)
                              form.NewTest()
                              Dim editor As UItemShortAnswer = CType(Editing.AddItem(form, "Short Answer"), UItemShortAnswer)
                              For Each length As Integer In kept.Keys
                                  ' Each pass puts a text of only "x" characters, of the key's
                                  ' length, on the clipboard.
                                  Clipboard.SetText(New String("x"c, length))
                                  editor.TextQuestion.Focus()
                                  ' SelectAll makes each paste replace the previous one, so the
                                  ' length afterwards is that of the last paste alone.
                                  editor.TextQuestion.SelectAll()
                                  ' Runs the button's command directly, passing the button itself
                                  ' as the command parameter.
                                  form.ButtonItemPasteUnformatted.Command.Execute(form.ButtonItemPasteUnformatted)
                                  Assert.Equal(kept(length), editor.TextQuestion.TextLength)
                              Next
                          End Sub)
        End Sub

        ''' <summary>
        ''' Clipart that is no picture is left out, pictures larger than the import size are
        ''' reduced to it on their longer side, and Cancel leaves the item without a picture.
        ''' </summary>
        <Fact>
        Public Sub PictureEditorShrinksLargePicturesAndSkipsBrokenFiles()
            ' names and sizes are filled inside the dialog handler and asserted only after
            ' RunWithDialog returns.
            Editing.PrepareClipart()
            Dim editor As UItemShortAnswer = Nothing
            Dim names As String() = Nothing
            Dim sizes As New List(Of Size)
            Workspace.Run(Sub(form)
                              form.NewTest()
                              ' With a limit of 800, "a wide" becomes 800 by 600 and "b tall" 400
                              ' by 800, each with its longer side at 800. "c small", at 100 by
                              ' 200, is under the limit and keeps its size.
                              form.AppSettings.DefaultImageImportSize = 800
                              editor = CType(Editing.AddItem(form, "Short Answer"), UItemShortAnswer)
                          End Sub)
            Workspace.RunWithDialog(Sub(form) editor.ButtonPictureQuestion.PerformClick(),
                                    Sub(dialog)
                                        Dim pictureEditor As FormPictureEditor = CType(dialog, FormPictureEditor)
                                        names = pictureEditor.ListViewClipart.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text).ToArray()
                                        For Each item As ListViewItem In pictureEditor.ListViewClipart.Items
                                            ' Each clipart entry is selected on its own, so
                                            ' ModifiedImage holds that entry's imported picture.
                                            ' It is deselected again before the next entry.
                                            item.Selected = True
                                            sizes.Add(pictureEditor.ModifiedImage.Size)
                                            item.Selected = False
                                        Next
                                        ' Cancel closes the dialog without a picture, which the
                                        ' final assert checks through QuestionImage being Nothing.
                                        Workspace.Click(dialog, "Cancel")
                                    End Sub)
            ' Exactly three names are expected, in this order.
            Assert.Equal({"a wide", "b tall", "c small"}, names)
            Assert.Equal({New Size(800, 600), New Size(400, 800), New Size(100, 200)}, sizes)
            Workspace.Run(Sub(form) Assert.Null(editor.QuestionImage))
        End Sub

        ''' <summary>
        ''' A picture set from "c small" and then removed in a second dialog leaves the item's
        ''' PictureImage as Nothing and the picture column reading No.
        ''' </summary>
        <Fact>
        Public Sub RemovingThePictureClearsItFromTheItem()
            Editing.PrepareClipart()
            Dim editor As UItemPicture = Nothing
            Workspace.Run(Sub(form)
                              form.NewTest()
                              editor = CType(Editing.AddItem(form, "Picture"), UItemPicture)
                          End Sub)
            Workspace.RunWithDialog(Sub(form) editor.ButtonPicture.PerformClick(), Editing.PickClipart("c small"))
            Workspace.RunWithDialog(Sub(form) editor.ButtonPicture.PerformClick(),
                                    Sub(dialog)
                                        ' The dialog is closed with OK after Remove, so the
                                        ' cleared picture is what reaches the item.
                                        Workspace.Click(dialog, "Remove")
                                        Workspace.Click(dialog, "OK")
                                    End Sub)
            Workspace.Run(Sub(form)
                              Dim view As UDesignView = form.CurrentTest.MyDesignView
                              Assert.Null(CType(view.TestItems(0), ItemPicture).PictureImage)
                              Assert.Equal("No", Row(view, 0)(7))
                          End Sub)
        End Sub

#End Region

    End Class
End Namespace
