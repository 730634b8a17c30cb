Imports System.IO
Imports System.Reflection
Imports System.Threading

Namespace ZallaLor.ValraVo.Tests
    ''' <summary>
    ''' Steps the item editor and dialog tests share: adding an item as the Repeat Add button does,
    ''' typing into a box, choosing a clipart picture in the picture editor, and answering a dialog
    ''' opened from a dialog.
    ''' </summary>
    Friend Module Editing
        Function AddItem(ByVal form As FormWorkspace, ByVal type As String) As UTestItem
            Helpers.AddItems(form.CurrentTest, type)
            Return form.CurrentTest.MyDesignView.CurrentUTestItem
        End Function

        Sub TypeText(ByVal box As RichTextBox, ByVal text As String)
            box.Focus()
            box.SelectedText = text
        End Sub

        ''' <summary>
        ''' Fills the clipart folder with a wide, a tall and a small picture and one file that is no
        ''' picture, and makes the picture editor read the folder again on its next showing.
        ''' </summary>
        Sub PrepareClipart()
            Dim folder As String = Nothing
            Workspace.Run(Sub(form) folder = FileUtilities.AcquireClipartFolder())
            For Each picture In {("a wide.png", 1600, 1200), ("b tall.png", 600, 1200), ("c small.png", 100, 200)}
                Using bmp As New Bitmap(picture.Item2, picture.Item3)
                    bmp.Save(Path.Combine(folder, picture.Item1), Imaging.ImageFormat.Png)
                End Using
            Next
            File.WriteAllText(Path.Combine(folder, "d broken.png"), "no picture")
            GetType(FormPictureEditor).GetField("s_clipartImages", BindingFlags.NonPublic Or BindingFlags.Static).SetValue(Nothing, Nothing)
        End Sub

        ''' <summary>
        ''' An answer for the picture editor: takes the named clipart picture and clicks OK.
        ''' </summary>
        Function PickClipart(ByVal name As String) As Action(Of Form)
            Return Sub(dialog)
                       Dim editor As FormPictureEditor = CType(dialog, FormPictureEditor)
                       editor.ListViewClipart.Items.Cast(Of ListViewItem)().First(Function(i) i.Text = name).Selected = True
                       Workspace.Click(dialog, "OK")
                   End Sub
        End Function

        ''' <summary>
        ''' Runs click on the UI thread from within an answer, and answers the window it opens
        ''' (a dialog opened from a dialog) from another thread while it is shown.
        ''' </summary>
        Sub ClickThrough(ByVal owner As Form, ByVal click As Action, ByVal answer As Action(Of Form))
            Dim before As Form() = Application.OpenForms.Cast(Of Form)().ToArray()
            Dim watcher As New Thread(Sub()
                                          For i As Integer = 1 To 200
                                              Dim found As Form = CType(owner.Invoke(Function() Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Visible).Except(before).FirstOrDefault()), Form)
                                              If found IsNot Nothing Then
                                                  owner.Invoke(Sub() answer(found))
                                                  Return
                                              End If
                                              Thread.Sleep(50)
                                          Next
                                      End Sub)
            watcher.IsBackground = True
            watcher.Start()
            click()
            watcher.Join(10000)
        End Sub

    End Module
End Namespace
