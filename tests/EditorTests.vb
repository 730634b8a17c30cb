Imports System.IO
Imports System.Reflection

Namespace ZallaLor.ValraVo.Tests
    ''' <summary>
    ''' In xUnit, classes in the same named collection are not run in parallel, so these tests share
    ''' the workspace one at a time with EditorFaultTests.
    ''' </summary>
    <Collection("Workspace")>
    Public Class EditorTests
        <Fact>
        Public Sub AddingEachTreeItemOpensItsEditor()
            Workspace.Run(Sub(form)
                              form.NewTest()
                              Dim view As UDesignView = form.CurrentTest.MyDesignView
                              ' ItemNodes returns the second-level nodes, one per item type.
                              Dim nodes As List(Of TreeNode) = DesignTree.ItemNodes(view)
                              ' The tree offers 17 item types.
                              Assert.Equal(17, nodes.Count)
                              For i As Integer = 0 To nodes.Count - 1
                                  ' Left click and Space take turns, the two ways the tree adds an item.
                                  DesignTree.Add(view, nodes(i).Text, i Mod 2 = 1)
                                  ' The editor is read from the view right after the add.
                                  Dim editor As UTestItem = view.CurrentUTestItem
                                  ' The new item's MyType matches the node text.
                                  Assert.Equal(nodes(i).Text, view.TestItems(view.CurrentDataItemIndex).MyType)
                                  ' The expected type name is "UItem" plus the node text up to its
                                  ' first space or hyphen. For example, "Fill-in-the-Blanks" gives
                                  ' "UItemFill", which UItemFillBlank starts with, and "Multiple
                                  ' Choice" gives "UItemMultiple".
                                  Assert.StartsWith("UItem" & nodes(i).Text.Split(" "c, "-"c)(0), editor.GetType().Name)
                                  ' The new editor is the first control in PanelItems.
                                  Assert.Same(editor, view.PanelItems.Controls(0))
                                  ' The item takes the editor's values back without error.
                                  editor.IsChanged = True
                                  ' IsChanged is set first so that the update copies the editor's
                                  ' values.
                                  view.UpdateCurrentUTestItem()
                              Next
                              ' Each of the 17 adds made exactly one item.
                              Assert.Equal(17, view.TestItems.Count)
                          End Sub)
        End Sub

        <Fact>
        Public Sub MultipleChoiceEditsSurviveSaveAndReopen()
            ' Each test gets a fresh name from TempTest, so no file is shared.
            Dim path As String = TempTest()
            Workspace.RunWithDialog(Sub(form)
                                        form.NewTest()
                                        DesignTree.Add(form.CurrentTest.MyDesignView, "Multiple Choice")
                                        Dim mc As UItemMultipleChoice = CType(form.CurrentTest.MyDesignView.CurrentUTestItem, UItemMultipleChoice)
                                        mc.TextQuestion.Text = "Capital of France?"
                                        mc.TextChoice1.Text = "Rome"
                                        mc.TextChoice2.Text = "Paris"
                                        mc.TextChoice3.Text = "Oslo"
                                        ' The buttons mark choice 2 as the answer, toggle choice
                                        ' 3's active button and lock choice 1. The last click
                                        ' opens the picture editor for choice 2, which PickPicture
                                        ' answers.
                                        mc.ButtonXAnswer2.PerformClick()
                                        mc.ButtonXActive3.PerformClick()
                                        mc.ButtonXLock1.PerformClick()
                                        mc.ButtonShowMore.PerformClick()
                                        mc.ButtonPictureItem2.PerformClick()
                                    End Sub, AddressOf PickPicture)
            Workspace.Run(Sub(form)
                              SaveAndReopen(form, path)
                              Dim item As ItemMultipleChoice = CType(form.CurrentTest.MyDesignView.TestItems(0), ItemMultipleChoice)
                              Assert.Equal("Capital of France?", item.TextString1)
                              ' These are the three texts typed in; the fourth choice was left
                              ' empty.
                              Assert.Equal({"Rome", "Paris", "Oslo"}, item.Choices.Cast(Of ChoiceItem).Select(Function(c) c.TextString))
                              Assert.Equal({False, True, False}, item.Choices.Cast(Of ChoiceItem).Select(Function(c) c.SelectedKey))
                              ' An Active value of 0 marks an active choice, so only the third
                              ' choice, whose button was toggled, reads False.
                              Assert.Equal({True, True, False}, item.Choices.Cast(Of ChoiceItem).Select(Function(c) c.Active = 0))
                              Assert.Equal({True, False, False}, item.Choices.Cast(Of ChoiceItem).Select(Function(c) c.Locked))
                              ' The width 20 comes from the 20 x 10 bitmap that PickPicture sets.
                              Assert.Equal(20, item.Choices(1).Image.Width)
                              Assert.True(item.ShowMore)
                              ' The reopened editor shows the same state.
                              Dim mc As UItemMultipleChoice = CType(form.CurrentTest.MyDesignView.CurrentUTestItem, UItemMultipleChoice)
                              ' After the reopen, each of the three toggled buttons must be
                              ' checked again.
                              Assert.True(mc.ButtonXAnswer2.Checked AndAlso mc.ButtonXActive3.Checked AndAlso mc.ButtonXLock1.Checked)
                              Assert.NotNull(mc.PictureBoxChoice2.Image)
                          End Sub)
        End Sub

        <Fact>
        Public Sub MultipleChoiceShuffleKeepsLockedChoicesAndKeys()
            Workspace.Run(Sub(form)
                              form.NewTest()
                              Dim view As UDesignView = form.CurrentTest.MyDesignView
                              DesignTree.Add(view, "Multiple Choice")
                              Dim mc As UItemMultipleChoice = CType(view.CurrentUTestItem, UItemMultipleChoice)
                              ' The boxes array holds the choice boxes in order, and the first
                              ' four are filled c0 to c3.
                              Dim boxes() As AYTRichTextBoxPrintControl.RichTextBoxControl = mc.GetTextBoxChoicesArray()
                              For i As Integer = 0 To 3
                                  boxes(i).Text = "c" & i
                              Next
                              ' Choices 1 and 4 are locked and choice 3 is the answer.
                              mc.ButtonXLock1.PerformClick()
                              mc.ButtonXLock4.PerformClick()
                              mc.ButtonXAnswer3.PerformClick()
                              ' Five shuffles are run, so one that happens to leave the order
                              ' unchanged does not decide the result.
                              For n As Integer = 1 To 5
                                  mc.ButtonRandomize.PerformClick()
                                  Dim item As ItemMultipleChoice = CType(view.TestItems(0), ItemMultipleChoice)
                                  Dim texts As String() = item.Choices.Cast(Of ChoiceItem).Select(Function(c) c.TextString).ToArray()
                                  ' The locked choices must stay in places 0 and 3.
                                  Assert.Equal("c0", texts(0))
                                  Assert.Equal("c3", texts(3))
                                  ' Sorting the texts checks that the shuffle only reordered them.
                                  Assert.Equal({"c0", "c1", "c2", "c3"}, texts.OrderBy(Function(t) t))
                                  ' The key must move with the text c2 wherever it lands.
                                  Assert.Equal("c2", item.Choices.Cast(Of ChoiceItem).Single(Function(c) c.SelectedKey).TextString)
                              Next
                          End Sub)
        End Sub

        <Fact>
        Public Sub OrderEditsSurviveSaveAndReopen()
            Dim path As String = TempTest()
            Workspace.RunWithDialog(Sub(form)
                                        form.NewTest()
                                        DesignTree.Add(form.CurrentTest.MyDesignView, "Order")
                                        Dim order As UItemOrder = CType(form.CurrentTest.MyDesignView.CurrentUTestItem, UItemOrder)
                                        order.TextQuestion.Text = "Put in order"
                                        order.TextItem1.Text = "second"
                                        order.TextOrder1.Text = "2"
                                        order.TextItem2.Text = "first"
                                        order.TextOrder2.Text = "1"
                                        ' Row 20 is filled while rows 3 to 19 are left empty.
                                        order.TextItem20.Text = "last"
                                        order.TextOrder20.Text = "3"
                                        order.ButtonShowMore.PerformClick()
                                        order.ButtonPictureItem20.PerformClick()
                                    End Sub, AddressOf PickPicture)
            Workspace.Run(Sub(form)
                              SaveAndReopen(form, path)
                              Dim item As ItemOrder = CType(form.CurrentTest.MyDesignView.TestItems(0), ItemOrder)
                              Assert.Equal("Put in order", item.TextString1)
                              Assert.Equal({"second", "first", "last"}, item.ListItems.Cast(Of ListItem).Select(Function(l) l.TextString))
                              Assert.Equal({"2", "1", "3"}, item.OrderItems.Cast(Of OrderItem).Select(Function(o) o.TextString))
                              ' The rows come back packed, so row 20's "last" is ListItems(2), and
                              ' it keeps its 20-pixel picture.
                              Assert.Equal(20, item.ListItems(2).Image.Width)
                              ' Shuffling keeps each row's order number with its text.
                              Dim order As UItemOrder = CType(form.CurrentTest.MyDesignView.CurrentUTestItem, UItemOrder)
                              ' The reopened editor shows "last" in row 3, so the empty rows are
                              ' gone.
                              Assert.Equal("last", order.TextItem3.Text)
                              order.btnRandomize.PerformClick()
                              item = CType(form.CurrentTest.MyDesignView.TestItems(0), ItemOrder)
                              ' Each row's text is joined to its order number, for example
                              ' "second" and "2" give "second2".
                              Dim pairs = Enumerable.Range(0, 3).Select(Function(i) item.ListItems(i).TextString & item.OrderItems(i).TextString)
                              ' The pairs are sorted, so the check holds whatever order the
                              ' shuffle left.
                              Assert.Equal({"first1", "last3", "second2"}, pairs.OrderBy(Function(p) p))
                              ' The picture must stay with "last" after the shuffle.
                              Assert.NotNull(item.ListItems.Cast(Of ListItem).Single(Function(l) l.TextString = "last").Image)
                          End Sub)
        End Sub

        <Fact>
        Public Sub MatchingEditsSurviveSaveAndReopen()
            Dim path As String = TempTest()
            Workspace.RunWithDialog(Sub(form)
                                        form.NewTest()
                                        DesignTree.Add(form.CurrentTest.MyDesignView, "Matching")
                                        Dim matching As UItemMatching = CType(form.CurrentTest.MyDesignView.CurrentUTestItem, UItemMatching)
                                        matching.TextQuestion.Text = "Match the capitals"
                                        matching.TextLeft1.Text = "France"
                                        matching.TextRight1.Text = "Paris"
                                        matching.TextLeft2.Text = "Norway"
                                        matching.TextRight2.Text = "Oslo"
                                        ' Rows 3 and 4 are left empty between the pairs.
                                        matching.TextLeft5.Text = "Italy"
                                        matching.TextRight5.Text = "Rome"
                                        matching.ButtonPictureItem5.PerformClick()
                                        ' A shuffle with blank rows between the pairs keeps every pair.
                                        matching.ButtonRandomize.PerformClick()
                                    End Sub, AddressOf PickPicture)
            Workspace.Run(Sub(form)
                              SaveAndReopen(form, path)
                              Dim item As ItemMatching = CType(form.CurrentTest.MyDesignView.TestItems(0), ItemMatching)
                              Assert.Equal("Match the capitals", item.TextString1)
                              ' The left rows come back packed into three items.
                              Assert.Equal({"France", "Norway", "Italy"}, item.LeftMatchItems.Cast(Of LeftMatchItem).Select(Function(l) l.TextString))
                              ' Each left row's letter names its match among the packed right items.
                              Dim pairs = item.LeftMatchItems.Cast(Of LeftMatchItem).Select(Function(l, i) l.TextString & "=" & item.RightMatchItems("abc".IndexOf(item.MatchIndexes(i).Index)).TextString)
                              Assert.Equal({"France=Paris", "Norway=Oslo", "Italy=Rome"}, pairs)
                              ' The picture set for row 5 must stay with "Rome".
                              Assert.Equal(20, item.RightMatchItems.Cast(Of RightMatchItem).Single(Function(r) r.TextString = "Rome").Image.Width)
                              Dim matching As UItemMatching = CType(form.CurrentTest.MyDesignView.CurrentUTestItem, UItemMatching)
                              ' The reopened editor's third match label shows the same letter as
                              ' the third match index.
                              Assert.Equal(item.MatchIndexes(2).Index, matching.lblMatch3.Text)
                          End Sub)
        End Sub

        ''' <summary>
        ''' A GUID in the "N" format gives 32 hex digits without dashes, so each call yields a new
        ''' file name.
        ''' </summary>
        Private Shared Function TempTest() As String
            Return Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".tst")
        End Function

        ''' <summary>
        ''' Answers the picture editor with a new 20 x 10 picture.
        ''' </summary>
        Private Shared Sub PickPicture(ByVal dialog As Form)
            ' The picture is set straight on ModifiedImage. Its 20 x 10 size is what the width
            ' checks expect.
            CType(dialog, FormPictureEditor).ModifiedImage = New Bitmap(20, 10)
            ' OK closes the picture editor and accepts the image.
            Workspace.Click(dialog, "OK")
        End Sub

        ''' <summary>
        ''' The helper saves through SaveData, reopens the file, checks the tab title, deletes the
        ''' file, and then shows the item as choosing it in the list does.
        ''' </summary>
        Private Shared Sub SaveAndReopen(ByVal form As FormWorkspace, ByVal path As String)
            Using fs As New FileStream(path, FileMode.Create)
                ' SaveData must report success for this stream.
                Assert.True(form.CurrentTest.SaveData(fs))
            End Using
            ' OpenTest loads the file just written.
            form.OpenTest(path)
            ' The title is the file name without its folder.
            Assert.Equal(IO.Path.GetFileName(path), form.CurrentTest.Title)
            ' The file is deleted once it has been opened; the checks that follow use only the
            ' loaded test.
            File.Delete(path)
            ' Opening shows no editor yet; this is what choosing the item in the list runs.
            form.CurrentTest.MyDesignView.ShowItem(False)
        End Sub
    End Class

    ''' <summary>
    ''' Adds items through the design view's item tree as a left click or the Space key does.
    ''' </summary>
    Friend Module DesignTree
        Public Function ItemNodes(ByVal view As UDesignView) As List(Of TreeNode)
            ' Only the second level is taken: children of the top-level nodes, with deeper nodes
            ' left out.
            Return view.TreeViewDesignItems.Nodes.Cast(Of TreeNode)().SelectMany(Function(f) f.Nodes.Cast(Of TreeNode)()).ToList()
        End Function

        Public Sub Add(ByVal view As UDesignView, ByVal text As String, Optional ByVal space As Boolean = False)
            Dim tree As TreeView = view.TreeViewDesignItems
            ' First throws when no item node has the given text.
            Dim node As TreeNode = ItemNodes(view).First(Function(n) n.Text = text)
            ' The handlers to be called are protected instance methods, so they are looked up as
            ' non-public.
            Dim flags As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic
            If space Then
                ' The node is selected first, because the Space path works on the tree's selected
                ' node.
                tree.SelectedNode = node
                ' Reflection calls virtual methods by the object's runtime type, so a TreeView
                ' override of OnKeyUp runs as well as the KeyUp event.
                GetType(Control).GetMethod("OnKeyUp", flags).Invoke(tree, {New KeyEventArgs(Keys.Space)})
            Else
                ' The call raises the node-click path with one left click at 0,0, without
                ' selecting the node first.
                GetType(TreeView).GetMethod("OnNodeMouseClick", flags).Invoke(tree, {New TreeNodeMouseClickEventArgs(node, MouseButtons.Left, 1, 0, 0)})
            End If
        End Sub
    End Module
End Namespace
