' Handles font defaults, legacy font conversion, closing, undo/redo routing and delimited-text
' import for the design view. The font code copies cloned fonts and colors between the workspace
' form's AppSettings, FontUtilities' current fonts and the TestItem objects in TestItems. Undo and
' redo take a command from the UndoRedo stack, call UpdateCurrentUTestItem, send the command to
' the matching Do or Undo handler by name, and then refresh the workspace undo buttons. The import
' path runs from two dialogs to reading the file, building ItemMultipleChoice objects and
' inserting them after CurrentDataItemIndex. It then renumbers, recounts and redraws the list,
' with list-view check handling blocked during that work.
Imports ZallaLor.ValraVo.Enums
Imports ZallaLor.ValraVo.Constants
Imports DevComponents.AdvTree
Imports DevComponents.DotNetBar
Imports DevComponents.Editors
Imports System.Drawing.Printing
Imports System.IO
Imports System.Text
Imports ZallaLor.ValraVo.Utilities


Namespace ZallaLor.ValraVo
Partial Public Class UDesignView
    Inherits UserControl


#Region " Document Font Changes"

    ''' <summary>
    ''' Because this method is Shared, it reads only its arguments, the workspace form and
    ''' FontUtilities. It always overwrites the default font and color for new items with newFont
    ''' and newColor. Only when MakeDefault is set does it copy each selected category's font from
    ''' FontUtilities into AppSettings, and that category's color too when ApplyColor is set. Each
    ''' category is read from FontUtilities rather than from newFont, so the stored value is
    ''' whatever FontUtilities holds at the time of the call.
    ''' </summary>
    Private Shared Sub ApplyDefaultFontChanges(ByVal applyChangeTo As FormatChangeInfo, ByVal newFont As Font, ByVal newColor As Color)
        ' Called when the user makes a font change from the popup menu.

        ' If the default font was changed, save the setting(s) in AppSettings.

        ' Handle the default font (for new items).
        With My.Forms.FormWorkspace
            ' The font is cloned so the stored default is a separate Font object from the caller's
            ' font.
            .AppSettings.DefaultFont = DirectCast(newFont.Clone, Font)
            .AppSettings.DefaultTestItemsColor = newColor

            ' For example, with MakeDefault, Questions and Marks set and ApplyColor clear, only
            ' the questions and marks fonts are stored. Their colors and every other category keep
            ' their previous defaults.
            If applyChangeTo.MakeDefault Then
                ' The default settings are being changed.
                If applyChangeTo.SectionTitles Then
                    .AppSettings.DefaultSectionTitlesFont = DirectCast(FontUtilities.CurrentSectionTitlesFont.Clone, Font)
                    If applyChangeTo.ApplyColor Then
                        .AppSettings.DefaultSectionTitlesColor = FontUtilities.CurrentSectionTitlesColor
                    End If
                End If

                If applyChangeTo.Instructions Then
                    .AppSettings.DefaultInstructionsFont = DirectCast(FontUtilities.CurrentInstructionsFont.Clone, Font)
                    If applyChangeTo.ApplyColor Then
                        .AppSettings.DefaultInstructionsColor = FontUtilities.CurrentInstructionsColor
                    End If
                End If

                If applyChangeTo.PictureCaptions Then
                    .AppSettings.DefaultPictureCaptionsFont = DirectCast(FontUtilities.CurrentPictureCaptionsFont.Clone, Font)
                    If applyChangeTo.ApplyColor Then
                        .AppSettings.DefaultPictureCaptionsColor = FontUtilities.CurrentPictureCaptionsColor
                    End If
                End If

                If applyChangeTo.TextBlocks Then
                    .AppSettings.DefaultTextBlocksFont = DirectCast(FontUtilities.CurrentTextBlocksFont.Clone, Font)
                    If applyChangeTo.ApplyColor Then
                        .AppSettings.DefaultTextBlocksColor = FontUtilities.CurrentTextBlocksColor
                    End If
                End If

                If applyChangeTo.Questions Then
                    .AppSettings.DefaultQuestionsFont = DirectCast(FontUtilities.CurrentQuestionsFont.Clone, Font)
                    If applyChangeTo.ApplyColor Then
                        .AppSettings.DefaultQuestionsColor = FontUtilities.CurrentQuestionsColor
                    End If
                End If

                If applyChangeTo.Numbering Then
                    .AppSettings.DefaultNumberingFont = DirectCast(FontUtilities.CurrentNumberingFont.Clone, Font)
                    If applyChangeTo.ApplyColor Then
                        .AppSettings.DefaultNumberingColor = FontUtilities.CurrentNumberingColor
                    End If
                End If

                If applyChangeTo.Marks Then
                    .AppSettings.DefaultMarksFont = DirectCast(FontUtilities.CurrentMarksFont.Clone, Font)
                    If applyChangeTo.ApplyColor Then
                        .AppSettings.DefaultMarksColor = FontUtilities.CurrentMarksColor
                    End If
                End If
            End If
        End With

        ' UTestItem will handle the remainder.

    End Sub

    ''' <summary>
    ''' This does something only when the list has items and the current panel's Kind is "Text". In
    ''' that case it reloads the panel from the TestItems entry at CurrentDataItemIndex and shows
    ''' it. Panels of any other kind are left untouched.
    ''' </summary>
    Private Sub UpdateCurrentItem()
        ' Update the display after an item has been edited in TestItems.

        If TestItems.Count > 0 AndAlso (CurrentUTestItem IsNot Nothing) AndAlso (CurrentUTestItem.Kind = "Text") Then
            CurrentUTestItem.SetValues(TestItems(CurrentDataItemIndex))
            CurrentUTestItem.PanelVisible()
        End If
    End Sub

    ''' <summary>
    ''' Every item with text gets its fonts and colors from LegacyDocumentFontsAndColors. The first
    ''' item found in each category also sets FontUtilities' current font for that category, and the
    ''' Done flags make that happen once per category. A category with no matching item keeps its
    ''' current FontUtilities font.
    ''' </summary>
    Public Sub ApplyLegacyFontsAndColors()
        ' Make fonts/colors uniform document-wide. (Only used with old data/schema.)

        Dim instructionsDone, captionsDone, sectionTitlesDone, questionsDone As Boolean
        For Each item As TestItem In TestItems
            If item.HasText Then
                If item.IsQuestion Then
                    If questionsDone = False Then
                        ' Numbering and marks have no legacy font of their own, so they take the
                        ' question font, matching what is applied to each question item below.
                        FontUtilities.CurrentQuestionsFont = DirectCast(LegacyDocumentFontsAndColors.QuestionFont.Clone, Font)
                        FontUtilities.CurrentNumberingFont = DirectCast(LegacyDocumentFontsAndColors.QuestionFont.Clone, Font)
                        FontUtilities.CurrentMarksFont = DirectCast(LegacyDocumentFontsAndColors.QuestionFont.Clone, Font)
                        questionsDone = True
                    End If
                    ' Don't worry about the default font if the item is in a question but not a question itself.
                    item.ChangeTextFontAndColor(DirectCast(LegacyDocumentFontsAndColors.QuestionFont.Clone, Font), LegacyDocumentFontsAndColors.QuestionColor)
                    ' The numbering and marks of each question also take the question font and
                    ' color, in step with the current numbering and marks fonts set above.
                    item.ChangeNumberingFontAndColor(DirectCast(LegacyDocumentFontsAndColors.QuestionFont.Clone, Font), LegacyDocumentFontsAndColors.QuestionColor)
                    item.ChangeMarksFontAndColor(DirectCast(LegacyDocumentFontsAndColors.QuestionFont.Clone, Font), LegacyDocumentFontsAndColors.QuestionColor)
                Else
                    ' Non-question text items are matched by MyType. Items whose type is not one
                    ' of these three strings keep their existing fonts.
                    If item.MyType = "Section Title" Then
                        If sectionTitlesDone = False Then
                            FontUtilities.CurrentSectionTitlesFont = DirectCast(LegacyDocumentFontsAndColors.SectionTitleFont.Clone, Font)
                            sectionTitlesDone = True
                        End If
                        item.ChangeTextFontAndColor(DirectCast(LegacyDocumentFontsAndColors.SectionTitleFont.Clone, Font), LegacyDocumentFontsAndColors.SectionTitleColor)
                    ElseIf item.MyType = "Instructions" Then
                        If LegacyDocumentFontsAndColors.InstructionsFont Is Nothing Then
                            ' Use the defaults, including the default color, because instructions aren't handled separately in the legacy document.
                            If instructionsDone = False Then
                                FontUtilities.CurrentInstructionsFont = DirectCast(LegacyDocumentFontsAndColors.QuestionFont.Clone, Font)
                                instructionsDone = True
                            End If
                            item.ChangeTextFontAndColor(DirectCast(LegacyDocumentFontsAndColors.QuestionFont.Clone, Font), LegacyDocumentFontsAndColors.QuestionColor)
                        Else
                            ' In this branch the legacy data supplied a separate instructions
                            ' font, so that font and its own color are used instead of the
                            ' question's.
                            If instructionsDone = False Then
                                FontUtilities.CurrentInstructionsFont = DirectCast(LegacyDocumentFontsAndColors.InstructionsFont.Clone, Font)
                                instructionsDone = True
                            End If
                            item.ChangeTextFontAndColor(DirectCast(LegacyDocumentFontsAndColors.InstructionsFont.Clone, Font), LegacyDocumentFontsAndColors.InstructionsColor)
                        End If
                    ElseIf item.MyType = "Picture" Then
                        If LegacyDocumentFontsAndColors.CaptionFont Is Nothing Then
                            ' Use the defaults, including the default color, because pictures aren't handled separately in the legacy document.
                            If captionsDone = False Then
                                FontUtilities.CurrentPictureCaptionsFont = DirectCast(LegacyDocumentFontsAndColors.QuestionFont.Clone, Font)
                                captionsDone = True
                            End If
                            item.ChangeTextFontAndColor(DirectCast(LegacyDocumentFontsAndColors.QuestionFont.Clone, Font), LegacyDocumentFontsAndColors.QuestionColor)
                        Else
                            ' In this branch the legacy data supplied a separate caption font, so
                            ' that font and its own color are used instead of the question's.
                            If captionsDone = False Then
                                FontUtilities.CurrentPictureCaptionsFont = DirectCast(LegacyDocumentFontsAndColors.CaptionFont.Clone, Font)
                                captionsDone = True
                            End If
                            item.ChangeTextFontAndColor(DirectCast(LegacyDocumentFontsAndColors.CaptionFont.Clone, Font), LegacyDocumentFontsAndColors.CaptionColor)
                        End If

                    End If
                End If
            End If
        Next
    End Sub

#End Region


    ''' <summary>
    ''' Tree expansion state is saved before the current item panel, if any, is closed.
    ''' </summary>
    Public Sub Close()
        SaveTreeViewExpandedStatus()
        If CurrentUTestItem IsNot Nothing Then CurrentUTestItem.Close()
    End Sub


#Region " Undo/redo"

    ''' <summary>
    ''' After the push, the workspace undo/redo buttons are refreshed so their state follows the
    ''' stack.
    ''' </summary>
    Public Sub AddUndo(ByVal command As MyCommand)
        UndoRedo.AddToStack(command)
        My.Forms.FormWorkspace.UpdateUndoButtons()

    End Sub

    ''' <summary>
    ''' The command pulled from UndoRedo's undo side is reversed through ProcessUndoCommand, which
    ''' also refreshes the buttons.
    ''' </summary>
    Public Sub Undo()
        Dim command As MyCommand = UndoRedo.UndoPull()
        ProcessUndoCommand(command)

    End Sub

    ''' <summary>
    ''' The command pulled from UndoRedo's redo side is applied again through ProcessRedoCommand.
    ''' </summary>
    Public Sub Redo()
        Dim command As MyCommand = UndoRedo.RedoPull()
        ProcessRedoCommand(command)
    End Sub

    ''' <summary>
    ''' UpdateCurrentUTestItem is called before the item list is changed, and then the command is
    ''' dispatched by its Name string. A name other than these five changes nothing, but the undo
    ''' buttons are still refreshed.
    ''' </summary>
    Private Sub ProcessUndoCommand(ByVal command As MyCommand)
        UpdateCurrentUTestItem()
        Select Case command.Name
            Case "DeleteItem"
                UndoDeleteCommand(command)

            Case "CutItem"
                UndoCutCommand(command)

            Case "InsertItem"
                UndoInsertCommand(command)

            Case "MoveUp"
                UndoMoveUpCommand(command)

            Case "MoveDown"
                UndoMoveDownCommand(command)

        End Select

        My.Forms.FormWorkspace.UpdateUndoButtons()

    End Sub

    ''' <summary>
    ''' This is the mirror of ProcessUndoCommand. The same five command names are replayed through
    ''' the Do handlers instead of the Undo handlers.
    ''' </summary>
    Private Sub ProcessRedoCommand(ByVal command As MyCommand)
        UpdateCurrentUTestItem()
        Select Case command.Name
            Case "DeleteItem"
                DoDeleteCommand(command)

            Case "CutItem"
                DoCutCommand(command)

            Case "InsertItem"
                DoInsertCommand(command)

            Case "MoveUp"
                DoMoveUpCommand(command)

            Case "MoveDown"
                DoMoveDownCommand(command)

        End Select

        My.Forms.FormWorkspace.UpdateUndoButtons()

    End Sub

#End Region


#Region " Delimited Import"

    ''' <summary>
    ''' The delimiter index is read from FormImport's combo box before that form is disposed;
    ''' ImportMultipleChoice treats 0 as a pipe and any other index as a tab. A .txt file is picked
    ''' only when FormImport returns OK, and the file dialog starts in the tests folder. Cancelling
    ''' either dialog ends the method without touching the document.
    ''' </summary>
    Public Sub ImportMultipleChoiceDialog()
        ' Show a file loading dialog to import questions with answer choices.

        Dim fi As New FormImport
        Dim result As DialogResult = fi.ShowDialog
        Dim delimiterIndex As Integer = fi.ComboBoxEx1.SelectedIndex
        fi.Dispose()

        If result = Windows.Forms.DialogResult.OK Then
            Dim file As String = String.Empty

            Dim dlg As New OpenFileDialog
            dlg.ValidateNames = True
            dlg.InitialDirectory = FileUtilities.AcquireTestsFolder()
            dlg.Multiselect = False
            dlg.Filter = "Text (*.txt)|*.txt"
            Dim result2 As DialogResult
            result2 = dlg.ShowDialog()
            If result2 = Windows.Forms.DialogResult.OK Then
                file = dlg.FileName
                If file Is Nothing Then Exit Sub
            Else
                dlg.Dispose()
                Exit Sub
            End If
            dlg.Dispose()
            PauseForEvents(100)
            ImportMultipleChoice(file, delimiterIndex)

        End If

    End Sub

    ''' <summary>
    ''' Each non-empty line of the file becomes one multiple-choice question. The first delimited
    ''' field is the question text, and the remaining fields are answer choices. Any listed error
    ''' while opening the file shows a warning with the exception message and returns with the
    ''' document unchanged.
    ''' </summary>
    Public Sub ImportMultipleChoice(ByVal filePath As String, ByVal delimiterIndex As Integer)
        Dim reader As StreamReader
        Try
            ' The file is read with the system default encoding, and the third argument lets a
            ' byte order mark in the file select the encoding instead.
            reader = New StreamReader(filePath, System.Text.Encoding.Default, True)
        Catch ex As System.ArgumentNullException
            ShowWarningMessage(My.Resources.MessageFileCannotBeAccessed + ex.Message)
            Exit Sub
        Catch ex As System.ArgumentException
            ShowWarningMessage(My.Resources.MessageFileCannotBeAccessed + ex.Message)
            Exit Sub
        Catch ex As System.NotSupportedException
            ShowWarningMessage(My.Resources.MessageFileCannotBeAccessed + ex.Message)
            Exit Sub
        Catch ex As System.IO.DirectoryNotFoundException
            ShowWarningMessage(My.Resources.MessageFileCannotBeAccessed + ex.Message)
            Exit Sub
        Catch ex As System.IO.FileNotFoundException
            ShowWarningMessage(My.Resources.MessageFileCannotBeAccessed + ex.Message)
            Exit Sub
        Catch ex As System.UnauthorizedAccessException
            ShowWarningMessage(My.Resources.MessageFileCannotBeAccessed + ex.Message)
            Exit Sub
        Catch ex As System.IO.IOException                       ' File is in use, or other IO error.
            ShowWarningMessage(My.Resources.MessageFileCannotBeAccessed + ex.Message)
            Exit Sub
        End Try

        Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        Dim textLine As String = String.Empty
        Dim choicesArray() As String = Nothing
        Dim lineCount As Integer
        ' The array grows by one slot for each non-empty line, and blank lines are skipped rather
        ' than becoming empty questions. At end of file ReadLine returns Nothing, which VB
        ' compares as equal to an empty string, so it is not stored and the loop ends.
        Do
            Try
                textLine = reader.ReadLine()
                If textLine <> String.Empty Then
                    ReDim Preserve choicesArray(lineCount)
                    choicesArray(lineCount) = textLine
                    lineCount += 1
                End If
            Catch ex As System.IO.IOException
                ' An IO error ends the read; lines already stored are kept.
                textLine = Nothing
            Catch ex As System.OutOfMemoryException
                ' Skip bad lines altogether.
            End Try

            If textLine Is Nothing Then Exit Do
        Loop

        reader.Close()

        ' choicesArray is still Nothing here when no non-empty line was read, for example in an
        ' empty file or one holding only blank lines.
        If choicesArray Is Nothing Then
            ShowWarningMessage("File has no readable data.")
            Exit Sub
        End If

        Dim mc As ItemMultipleChoice = Nothing
        Dim answerChoiceText As ChoiceItem = Nothing
        Dim delimiter As String = String.Empty
        If delimiterIndex = 0 Then
            delimiter = "|"
        Else
            delimiter = ControlChars.Tab
        End If

        UpdateCurrentUTestItem()
        ' For example, with the pipe delimiter, "Capital?|Rome|@Paris|Oslo" gives the question
        ' text "Capital?" and three choices. "Paris" is marked as the key because of its leading
        ' @, which is stripped from the text.
        For i As Integer = 0 To choicesArray.Length - 1
            Dim lineParts() As String = Split(choicesArray(i), delimiter)
            mc = New ItemMultipleChoice
            mc.ImportText(lineParts(0).Trim)

            ' In Limited mode at most 4 choices are kept per question. Otherwise the limit is
            ' lineParts.Length, which is always greater than the number of choice fields, so no
            ' choice is dropped. Empty fields are skipped and do not count toward the limit.
            Dim permittedChoices As Integer
            If MyGlobalVariables.Limited Then
                permittedChoices = 4
            Else
                permittedChoices = lineParts.Length
            End If
            For j As Integer = 1 To lineParts.Length - 1
                If lineParts(j).Trim <> String.Empty AndAlso mc.Choices.Count < permittedChoices Then
                    answerChoiceText = New ChoiceItem
                    ' The trimmed field was just checked to be non-empty, so Substring(0, 1)
                    ' always has a character to read. A field holding only "@" becomes a key
                    ' choice with empty text.
                    If lineParts(j).Trim.Substring(0, 1) = "@" Then
                        answerChoiceText.ImportText(lineParts(j).Trim.Substring(1), mc.TextFont, mc.TextColor)
                        answerChoiceText.SelectedKey = True
                    Else
                        answerChoiceText.ImportText(lineParts(j).Trim, mc.TextFont, mc.TextColor)
                    End If
                    mc.Choices.Add(answerChoiceText)
                End If
            Next

            ' Each new question goes right after the current item, and the index moves onto it.
            ' This keeps the file's questions in their original order and leaves the last imported
            ' one current. An empty list starts at index 0.
            If TestItems.Count > 0 Then
                CurrentDataItemIndex += 1
                TestItems.Insert(CurrentDataItemIndex, mc)
            Else
                TestItems.Add(mc)
                CurrentDataItemIndex = 0
            End If
        Next

        ' Check handling is blocked while question numbers, total marks, type counts, the shown
        ' item and the list are rebuilt. The flag is cleared only after all of these steps finish.
        m_blockListViewItemCheck = True

        ResetQuestionNumbers()

        SetTotalMarks()

        UpdateItemTypeCounts()

        ShowItem(True)
        RefreshList()
        ToggleRedrawSwitches()

        m_blockListViewItemCheck = False
    End Sub

#End Region


End Class
End Namespace
