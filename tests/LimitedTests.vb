Namespace ZallaLor.ValraVo.Tests
    ''' <summary>
    ''' Shares the "Workspace" xUnit collection with the other test classes, so these tests do not
    ''' run in parallel with them.
    ''' </summary>
    <Collection("Workspace")>
    Public Class LimitedTests
        <Fact>
        Public Sub LimitedEditorsCapTheirRowsWithAModalNotice()
            ' Maps each item kind to a check on its new editor's caps. Matching needs five rows
            ' per column and the sixth picture button off; List needs five items; List with
            ' Prompts needs five items and five prompts; Diagram needs a 100-character question;
            ' Multiple Choice needs four choices and the fifth answer button off.
            Dim caps As New Dictionary(Of String, Func(Of UTestItem, Boolean)) From {
                {"Matching", Function(e) CapsAt(CType(e, UItemMatching).GetLeftColumnArray(), 5) AndAlso CapsAt(CType(e, UItemMatching).GetRightColumnArray(), 5) AndAlso Not CType(e, UItemMatching).ButtonPictureItem6.Enabled},
                {"List", Function(e) CType(e, UItemList).TextItem5.Enabled AndAlso Not CType(e, UItemList).TextItem6.Enabled},
                {"List with Prompts", Function(e) CapsAt(CType(e, UItemListWithPrompts).GetTextBoxItemsArray(), 5) AndAlso CapsAt(CType(e, UItemListWithPrompts).GetTextBoxPromptsArray(), 5)},
                {"Diagram", Function(e) CType(e, UItemDiagram).TextQuestion.MaxLength = 100},
                {"Multiple Choice", Function(e) CapsAt(CType(e, UItemMultipleChoice).GetTextBoxChoicesArray(), 4) AndAlso Not CType(e, UItemMultipleChoice).ButtonXAnswer5.Enabled}}
            ' Clears every hide flag first, so each kind's notice appears the first time its
            ' editor opens.
            Workspace.Run(AddressOf ShowAllNotices)
            For Each kind As String In caps.Keys
                Dim notice As String = Nothing
                ' Each kind gets a new test. The handler reads the text only from a modal dialog
                ' and clicks OK on whatever dialog it gets.
                Workspace.RunWithDialog(Sub(form)
                                            form.NewTest()
                                            DesignTree.Add(form.CurrentTest.MyDesignView, kind)
                                        End Sub, Sub(dialog)
                                                     ' The editor waits until the notice is closed; read, it is hidden again.
                                                     If dialog.Modal Then
                                                         notice = CType(dialog, FormNotification).Label1.Text
                                                         ' Ticking CheckBoxNotShow before OK hides that
                                                         ' kind's notice afterwards, as the next test checks.
                                                         CType(dialog, FormNotification).CheckBoxNotShow.Checked = True
                                                     End If
                                                     Workspace.Click(dialog, "OK")
                                                 End Sub)
                ' notice stays Nothing if no modal dialog appeared, and this assert then fails.
                Assert.Contains("Limited edition", notice)
                ' The kind is passed as the message, so a failing check names its item kind.
                Workspace.Run(Sub(form) Assert.True(caps(kind)(form.CurrentTest.MyDesignView.CurrentUTestItem), kind))
            Next
        End Sub

        ''' <summary>
        ''' Adds a List twice after clearing its hide flag. The notice is ticked the first time, so
        ''' the handler runs only once and shown ends at 1.
        ''' </summary>
        <Fact>
        Public Sub TickedNoticeIsNotShownAgain()
            Workspace.Run(Sub(form) form.AppSettings.NotificationHideListLimited = False)
            Dim shown As Integer = 0
            For i As Integer = 1 To 2
                Workspace.RunWithDialog(Sub(form)
                                            form.NewTest()
                                            DesignTree.Add(form.CurrentTest.MyDesignView, "List")
                                        End Sub, Sub(dialog)
                                                     shown += 1
                                                     CType(dialog, FormNotification).CheckBoxNotShow.Checked = True
                                                     Workspace.Click(dialog, "OK")
                                                 End Sub)
            Next
            Assert.Equal(1, shown)
        End Sub

        ''' <summary>
        ''' True when the first count boxes are enabled and every box after them is disabled. For
        ''' six boxes and count 5, boxes 0 to 4 must be enabled and box 5 must not. A shorter array
        ''' passes if all its boxes are enabled.
        ''' </summary>
        Private Shared Function CapsAt(ByVal boxes() As AYTRichTextBoxPrintControl.RichTextBoxControl, ByVal count As Integer) As Boolean
            Return boxes.Take(count).All(Function(b) b.Enabled) AndAlso Not boxes.Skip(count).Any(Function(b) b.Enabled)
        End Function

        ''' <summary>
        ''' As a new user who has hidden no notice yet.
        ''' </summary>
        Private Shared Sub ShowAllNotices(ByVal form As FormWorkspace)
            ' One flag per capped kind, matching the five keys of the caps table.
            form.AppSettings.NotificationHideMatchingLimited = False
            form.AppSettings.NotificationHideListLimited = False
            form.AppSettings.NotificationHideListPromptsLimited = False
            form.AppSettings.NotificationHideDiagramLimited = False
            form.AppSettings.NotificationHideMultipleChoiceLimited = False
        End Sub
    End Class
End Namespace
