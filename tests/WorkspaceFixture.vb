Imports System.IO
Imports System.Reflection
Imports System.Threading

Namespace ZallaLor.ValraVo.Tests
    ''' <summary>
    ''' Runs test code on one UI thread that holds the program's main window, the default
    ''' instance of My.Forms.FormWorkspace, as the program itself reaches it.
    ''' </summary>
    Public Module Workspace
        Private _form As FormWorkspace
        Private _ui As Thread

        ''' <summary>
        ''' The test named on the command line: the program opens it in its first tab as it starts.
        ''' </summary>
        Public ReadOnly StartFile As String = Path.GetFullPath(Path.Combine(Path.GetDirectoryName(GetType(Workspace).Assembly.Location), "..", "..", "..", "data", "start.tst"))

        Public Sub Run(ByVal action As Action(Of FormWorkspace))
            Start()
            _form.Invoke(Sub() action(_form))
        End Sub

        ''' <summary>
        ''' Runs an action that opens a modal window, then hands that window to the first answer;
        ''' each further window that the action opens goes to the next answer, or to the last one.
        ''' </summary>
        Public Sub RunWithDialog(ByVal action As Action(Of FormWorkspace), ByVal ParamArray answers() As Action(Of Form))
            Start()
            Dim seen As New List(Of Form)(OpenForms())
            Dim opened As Integer = seen.Count
            Dim result As IAsyncResult = _form.BeginInvoke(Sub() action(_form))
            Dim waited As Integer = 0
            While waited < 200 AndAlso Not result.IsCompleted
                Dim dialog As Form = OpenForms().Except(seen).FirstOrDefault()
                If dialog IsNot Nothing Then
                    Dim answer As Action(Of Form) = answers(Math.Min(seen.Count - opened, answers.Length - 1))
                    seen.Add(dialog)
                    _form.Invoke(Sub() answer(dialog))
                    waited = 0
                End If
                Thread.Sleep(50)
                waited += 1
            End While
            _form.EndInvoke(result)
        End Sub

        ''' <summary>
        ''' Clicks the button of a dialog or message box whose text starts with the given text.
        ''' </summary>
        Public Sub Click(ByVal dialog As Form, ByVal text As String)
            Dim button As Button = AllControls(dialog).OfType(Of Button)().First(Function(b) b.Text.Replace("&", "").StartsWith(text))
            button.PerformClick()
        End Sub

        Public Function AllControls(ByVal parent As Control) As IEnumerable(Of Control)
            Return parent.Controls.Cast(Of Control)().SelectMany(Function(c) {c}.Concat(AllControls(c)))
        End Function

        ''' <summary>
        ''' Closes the main window without asking to save, then waits for the UI thread to end, so
        ''' that no window is still tearing down its fonts while Mono finalizes them at exit.
        ''' </summary>
        Public Sub Close()
            If _form Is Nothing Then Return
            Run(Sub(form)
                    For Each page As TabPage In form.TabControlTests.TabPages
                        CType(page.Tag, UTestDoc).IsChanged = False
                    Next
                    form.Close()
                End Sub)
            _ui.Join(TimeSpan.FromSeconds(60))
        End Sub

        Private Function OpenForms() As Form()
            Return CType(_form.Invoke(Function() Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Visible).ToArray()), Form())
        End Function

        Private Sub Start()
            If _form IsNot Nothing Then Return
            Dim ready As New ManualResetEvent(False)
            ' As MyApplication_Startup: the Limited edition, and the test named on the command line.
            MyGlobalVariables.Limited = True
            MyGlobalVariables.OpenWithFilePath = StartFile
            _ui = New Thread(Sub()
                                     Dim myProject As Type = GetType(FormWorkspace).Assembly.GetType("My.MyProject")
                                     Dim forms As Object = myProject.GetProperty("Forms", BindingFlags.Static Or BindingFlags.NonPublic).GetValue(Nothing)
                                     Dim form As FormWorkspace = CType(forms.GetType().GetProperty("FormWorkspace").GetValue(forms), FormWorkspace)
                                     AddHandler form.Shown, Sub() ready.Set()
                                     _form = form
                                     Application.Run(form)
                                 End Sub)
            _ui.SetApartmentState(ApartmentState.STA)
            _ui.IsBackground = True
            _ui.Start()
            ' The Limited edition's notices open while the first item loads: a user who has read
            ' one asks not to see it again.
            While Not ready.WaitOne(100)
                If _form IsNot Nothing AndAlso _form.IsHandleCreated Then _form.Invoke(New MethodInvoker(AddressOf AnswerNotices))
            End While
            _form.Invoke(New MethodInvoker(AddressOf HideNotices))
        End Sub

        ''' <summary>
        ''' The user has read the other editors' notices as well (LimitedTests shows them again).
        ''' </summary>
        Private Sub HideNotices()
            _form.AppSettings.NotificationHideMatchingLimited = True
            _form.AppSettings.NotificationHideListLimited = True
            _form.AppSettings.NotificationHideListPromptsLimited = True
            _form.AppSettings.NotificationHideDiagramLimited = True
            _form.AppSettings.NotificationHideMultipleChoiceLimited = True
        End Sub

        Private Sub AnswerNotices()
            For Each notice As FormNotification In Application.OpenForms.OfType(Of FormNotification)().ToArray()
                notice.CheckBoxNotShow.Checked = True
                notice.ButtonOk.PerformClick()
            Next
        End Sub
    End Module
End Namespace

Namespace ZallaLor.ValraVo.Tests
    ''' <summary>
    ''' Every test that runs through the main window is in this collection, so they run one after
    ''' another; the window closes once they are done.
    ''' </summary>
    <CollectionDefinition("Workspace")>
    Public Class WorkspaceCollection
        Implements ICollectionFixture(Of WorkspaceFixture)
    End Class

    Public Class WorkspaceFixture
        Implements IDisposable

        Public Sub Dispose() Implements IDisposable.Dispose
            Workspace.Close()
        End Sub
    End Class
End Namespace
