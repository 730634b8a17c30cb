Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

Namespace ZallaLor.ValraVo.Tests
    ''' <summary>
    ''' The program's own jobs, reached through the main window's menus and command bars.
    ''' </summary>
    <Collection("Workspace")>
    Public Class ProgramTests
        ''' <summary>
        ''' Each setting is changed once, checked in the settings and in the objects that use it,
        ''' and then changed back through a second visit to the dialog.
        ''' </summary>
        <Fact>
        Public Sub PreferencesReachSettingsReminderAndEditor()
            Dim editor As UTextItem = Nothing
            Workspace.Run(Sub(form)
                              form.NewTest()
                              ' The editor is kept so its check-as-you-type flag can be read after
                              ' each change to the preferences.
                              editor = AddTextBlock(form.CurrentTest.MyDesignView, "Some text.")
                          End Sub)
            Workspace.RunWithDialog(Sub(form) form.MenuItemPreferences.PerformClick(),
                                    Sub(dialog)
                                        Dim preferences As FormPreferences = CType(dialog, FormPreferences)
                                        preferences.cboBackupInterval.SelectedIndex = 3
                                        preferences.CheckBoxAutoCheck.Checked = False
                                        Workspace.Click(dialog, "OK")
                                    End Sub)
            Workspace.Run(Sub(form)
                              Assert.Equal(3, form.AppSettings.SaveReminder)
                              Assert.True(form.TimerSaveReminder.Enabled)
                              ' Index 3 is stored as SaveReminder 3 and turns the reminder timer
                              ' on at 15 minutes, which is 900000 ms.
                              Assert.Equal(15 * 60000, form.TimerSaveReminder.Interval)
                              Assert.False(form.AppSettings.AutoSpellCheck)
                              Assert.False(editor.RapidSpell1.CheckAsYouType)
                          End Sub)

            ' It starts at -1 so the assert fails if the dialog was never answered.
            Dim shownReminder As Integer = -1
            Workspace.RunWithDialog(Sub(form) form.MenuItemPreferences.PerformClick(),
                                    Sub(dialog)
                                        Dim preferences As FormPreferences = CType(dialog, FormPreferences)
                                        shownReminder = preferences.cboBackupInterval.SelectedIndex
                                        ' Index 0 turns the reminder off, as the timer check below
                                        ' shows.
                                        preferences.cboBackupInterval.SelectedIndex = 0
                                        preferences.CheckBoxAutoCheck.Checked = True
                                        Workspace.Click(dialog, "OK")
                                    End Sub)
            Assert.Equal(3, shownReminder)
            Workspace.Run(Sub(form)
                              Assert.False(form.TimerSaveReminder.Enabled)
                              Assert.True(editor.RapidSpell1.CheckAsYouType)
                          End Sub)
        End Sub

        <Fact>
        Public Sub PreferencesResetDeletesSavedOptionsAndKeepsExitFromWritingThem()
            Dim folder As String = Nothing
            Workspace.Run(Sub(form)
                              folder = FileUtilities.AcquireApplicationDataPath()
                              form.AppSettings.WriteProperties()
                              ' A docking file is planted next to the settings so the test can
                              ' show that the reset removes it too.
                              File.WriteAllText(Path.Combine(folder, "docking1.xml"), "<Docking />")
                          End Sub)
            Assert.True(File.Exists(Path.Combine(folder, "appsettings.xml")))
            Try
                Workspace.RunWithDialog(Sub(form) form.MenuItemPreferences.PerformClick(),
                                        Sub(dialog)
                                            Dim preferences As FormPreferences = CType(dialog, FormPreferences)
                                            preferences.CheckBoxApplicationSettings.Checked = True
                                            preferences.CheckBoxTestSettings.Checked = True
                                            Workspace.Click(dialog, "OK")
                                        End Sub)
                ' BlockSaveAppSettings has to be set so that closing the program does not write
                ' back the settings that were just deleted.
                Workspace.Run(Sub(form) Assert.True(form.BlockSaveAppSettings))
                Assert.False(File.Exists(Path.Combine(folder, "appsettings.xml")))
                Assert.False(File.Exists(Path.Combine(folder, "docking1.xml")))
            Finally
                ' The flag is cleared even when an assert fails, so later tests on the shared
                ' workspace can save settings again.
                Workspace.Run(Sub(form) form.BlockSaveAppSettings = False)
            End Try
        End Sub

        <Fact>
        Public Sub AboutNamesTheEdition()
            Dim name As String = Nothing
            Workspace.RunWithDialog(Sub(form) form.MenuItemAbout.PerformClick(),
                                    Sub(dialog)
                                        name = CType(dialog, FormAbout).LabelApplicationName.Text
                                        Workspace.Click(dialog, "OK")
                                    End Sub)
            Assert.EndsWith("Limited", name)
        End Sub

        ''' <summary>
        ''' The update dialog reads "major.minor.build.revision.date" from the address written in
        ''' FormUpdate.vb; its host name is pointed at a server on this machine's loopback port 80.
        ''' </summary>
        <Fact>
        Public Sub UpdateCheckComparesTheServedVersion()
            ' The hosts file is read first so the Finally block can restore it exactly, with the
            ' added loopback entry removed.
            Dim hosts As String = File.ReadAllText("/etc/hosts")
            Dim listener As New TcpListener(IPAddress.Loopback, 80)
            Try
                File.AppendAllText("/etc/hosts", Environment.NewLine & "127.0.0.1 www.vendor.example" & Environment.NewLine)
                listener.Start()
                ' There are three served bodies: a newer version, an older one, and one that
                ' cannot be read. An empty expected label stands for the unreadable case.
                Dim checks As New Dictionary(Of String, String) From {
                    {"99.0.0.0.2030-01-01", "An updated version is available."},
                    {"0.1.0.0.2001-01-01", "You have the latest version."},
                    {"garbage", String.Empty}}
                For Each check As KeyValuePair(Of String, String) In checks
                    ' Each check gets its own thread, and that thread accepts one connection on
                    ' the shared listener and answers it.
                    Dim server As New Thread(Sub() Serve(listener, check.Key))
                    server.IsBackground = True
                    server.Start()
                    Dim shown As String() = Nothing
                    Workspace.RunWithDialog(Sub(form) form.MenuItemUpdates.PerformClick(),
                                            Sub(dialog)
                                                Dim update As FormUpdate = CType(dialog, FormUpdate)
                                                shown = {update.LabelUpdateAvailable.Text, CStr(update.ButtonGetUpdate.Visible), update.LabelLatestVersion.Text}
                                                Workspace.Click(dialog, "OK")
                                            End Sub)
                    ' The server thread has to finish within 5 s, which shows the dialog's request
                    ' was received and answered.
                    Assert.True(server.Join(5000))
                    Assert.Equal(check.Value, shown(0))
                    ' CStr turns the Boolean into "True" or "False". The Get Update button has to
                    ' be visible only when a newer version was served.
                    Assert.Equal(CStr(check.Value.StartsWith("An updated")), shown(1))
                    If check.Value = String.Empty Then Assert.Equal("Unable to retrieve version information.", shown(2))
                Next
            Finally
                listener.Stop()
                File.WriteAllText("/etc/hosts", hosts)
            End Try
        End Sub

        ' Answers one HTTP request with the body; a stopped listener ends the wait.
        Private Shared Sub Serve(ByVal listener As TcpListener, ByVal body As String)
            Try
                Using client As TcpClient = listener.AcceptTcpClient(), stream As NetworkStream = client.GetStream()
                    client.ReceiveTimeout = 5000
                    Dim reader As New StreamReader(stream)
                    ' Reads lines up to the blank line that ends the request headers. A closed
                    ' stream gives Nothing, which also stops the loop.
                    While Not String.IsNullOrEmpty(reader.ReadLine())
                    End While
                    ' Content-Length uses the string's length, which equals the byte count because
                    ' the response is encoded as ASCII.
                    Dim response As Byte() = Text.Encoding.ASCII.GetBytes("HTTP/1.0 200 OK" & vbCrLf & "Content-Length: " & body.Length & vbCrLf & vbCrLf & body)
                    stream.Write(response, 0, response.Length)
                End Using
            Catch ex As Exception When TypeOf ex Is SocketException OrElse TypeOf ex Is IOException OrElse TypeOf ex Is ObjectDisposedException
            End Try
        End Sub

        <Fact>
        Public Sub DefaultImageSizeReachesSettings()
            ' The current size is kept so the Finally block can put it back whatever the asserts
            ' do.
            Dim size As Integer = 0
            Workspace.Run(Sub(form) size = form.AppSettings.DefaultImageImportSize)
            Try
                Workspace.RunWithDialog(Sub(form) form.MenuItemDefaultImageSize.PerformClick(),
                                        Sub(dialog)
                                            CType(dialog, FormDefaultImageSize).NumericUpDefaultSize.Value = 500
                                            Workspace.Click(dialog, "OK")
                                        End Sub)
                Workspace.Run(Sub(form) Assert.Equal(500, form.AppSettings.DefaultImageImportSize))
            Finally
                Workspace.Run(Sub(form) form.AppSettings.DefaultImageImportSize = size)
            End Try
        End Sub

        ''' <summary>
        ''' The application's handler of an unhandled error reports it and keeps the program open.
        ''' </summary>
        <Fact>
        Public Sub UnexpectedErrorIsReportedAndTheProgramGoesOn()
            ' The handler is a non-public instance method, so it is found by reflection and called
            ' on a new instance of the application type.
            Dim applicationType As Type = GetType(FormWorkspace).Assembly.GetType("My.MyApplication")
            Dim handler As Reflection.MethodInfo = applicationType.GetMethod("MyApplication_UnhandledException", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
            ' The True argument asks for the application to exit. The test then checks that the
            ' handler changes that to False.
            Dim e As New ApplicationServices.UnhandledExceptionEventArgs(True, New InvalidCastException("Conversion of ""abc"" failed."))
            Dim report As New StringWriter
            ' The trace listener catches whatever the handler writes to Trace, so the report can
            ' be searched for the exception's message.
            Dim listener As New TextWriterTraceListener(report)
            Dim shown As Form = Nothing
            Trace.Listeners.Add(listener)
            Try
                Workspace.RunWithDialog(Sub(form) handler.Invoke(Activator.CreateInstance(applicationType), New Object() {Nothing, e}),
                                        Sub(dialog)
                                            shown = dialog
                                            Workspace.Click(dialog, "OK")
                                        End Sub)
            Finally
                ' The listener is removed even if the dialog step throws, so it does not keep
                ' collecting trace output in later tests.
                Trace.Listeners.Remove(listener)
            End Try
            Assert.NotNull(shown)
            Assert.Contains("Conversion of ""abc"" failed.", report.ToString())
            Assert.False(e.ExitApplication)
        End Sub

        <Fact>
        Public Sub SpellCheckCorrectsAWordAcrossItems()
            Dim view As UDesignView = Nothing
            Dim spellDialogs As Integer = 0
            Dim suggested As String = Nothing
            Workspace.Run(Sub(form)
                              form.NewTest()
                              view = form.CurrentTest.MyDesignView
                              AddTextBlock(view, "The first sentense.")
                              AddTextBlock(view, "A second sentense.")
                          End Sub)
            ' The answer handles each dialog that opens in turn. Spelling dialogs are counted, and
            ' any other dialog is answered Yes if it offers that button, otherwise OK.
            Workspace.RunWithDialog(Sub(form) form.ButtonItemSpelling.Command.Execute(form.ButtonItemSpelling),
                                    Sub(dialog)
                                        If TypeOf dialog Is FormSpellCheck Then
                                            spellDialogs += 1
                                            Dim spelling As FormSpellCheck = CType(dialog, FormSpellCheck)
                                            suggested = spelling.TextChangeTo.Text
                                            spelling.ButtonChangeAll.PerformClick()
                                        Else
                                            ' Check the other items, then the closing notice.
                                            Workspace.Click(dialog, If(AllControlTexts(dialog).Contains("Yes"), "Yes", "OK"))
                                        End If
                                    End Sub)
            Workspace.Run(Sub(form)
                              ' Only one spelling dialog appears, yet both texts get corrected,
                              ' because Change All also fixes the same word in the second block.
                              Assert.Equal(1, spellDialogs)
                              Assert.Equal("sentence", suggested)
                              view.UpdateCurrentUTestItem()
                              Assert.Equal({"The first sentence.", "A second sentence."}, view.TestItems.Cast(Of TestItem)().Select(Function(i) i.TextString1.Trim()).ToArray())
                          End Sub)
        End Sub

        <Fact>
        Public Sub ThesaurusReplacesTheWordAtTheCaret()
            Dim box As RichTextBox = Nothing
            Workspace.Run(Sub(form)
                              form.NewTest()
                              box = CType(AddTextBlock(form.CurrentTest.MyDesignView, "A big house."), UItemTextBlock).TextBlock
                              box.Focus()
                              ' Position 3 falls inside "big" (A at 0, space at 1, b at 2), so the
                              ' thesaurus works on that word.
                              box.Select(3, 0)
                              ' The context menu is shown so that its Synonyms submenu can be
                              ' clicked in the next step.
                              box.ContextMenuStrip.Show(box, New Point(5, 5))
                          End Sub)
            Workspace.RunWithDialog(Sub(form)
                                        Dim synonyms As ToolStripMenuItem = box.ContextMenuStrip.Items.OfType(Of ToolStripMenuItem)().First(Function(m) m.Text = "Synonyms")
                                        synonyms.DropDownItems.Cast(Of ToolStripItem)().First(Function(m) m.Text = "&Thesaurus...").PerformClick()
                                    End Sub,
                                    Sub(dialog)
                                        Workspace.AllControls(dialog).OfType(Of ListBox)().First().SelectedItem = "large"
                                        Workspace.Click(dialog, "Replace")
                                    End Sub)
            Workspace.Run(Sub(form)
                              ' The menu is closed before the text is checked, so it does not stay
                              ' open into the next test.
                              box.ContextMenuStrip.Close()
                              Assert.Equal("A large house.", box.Text)
                          End Sub)
        End Sub

        <Fact>
        Public Sub SymbolsAreInsertedAtTheCaret()
            Dim box As RichTextBox = Nothing
            Workspace.Run(Sub(form)
                              form.NewTest()
                              box = CType(AddTextBlock(form.CurrentTest.MyDesignView, "Half: "), UItemTextBlock).TextBlock
                              box.Focus()
                              ' The caret goes after the last character, so the symbol is appended
                              ' to the text.
                              box.Select(box.TextLength, 0)
                          End Sub)
            Workspace.RunWithDialog(Sub(form) form.ButtonItemQuickSymbols.Command.Execute(form.ButtonItemQuickSymbols),
                                    Sub(dialog)
                                        CType(dialog, FSymbols).txtSelection.Text = "½"
                                        Workspace.Click(dialog, "Insert")
                                    End Sub)
            Workspace.Run(Sub(form) Assert.Equal("Half: ½", box.Text))
        End Sub

        ''' <summary>
        ''' Adds a text block after the current item, as the item tree's Repeat Add does, and types
        ''' the text into its editor.
        ''' </summary>
        Private Shared Function AddTextBlock(ByVal view As UDesignView, ByVal text As String) As UTextItem
            ' The whole item tree is searched for the "Text Block" node, which is selected so that
            ' RepeatAddItem adds that kind of item.
            view.TreeViewDesignItems.SelectedNode = FindNode(view.TreeViewDesignItems.Nodes, "Text Block")
            view.RepeatAddItem()
            Dim editor As UItemTextBlock = CType(view.CurrentUTestItem, UItemTextBlock)
            editor.TextBlock.Text = text
            Return editor
        End Function

        Private Shared Function FindNode(ByVal nodes As TreeNodeCollection, ByVal text As String) As TreeNode
            For Each node As TreeNode In nodes
                ' A node is checked before its children, so the first match in top-down tree order
                ' wins. Nothing is returned when no node matches.
                Dim found As TreeNode = If(node.Text = text, node, FindNode(node.Nodes, text))
                If found IsNot Nothing Then Return found
            Next
            Return Nothing
        End Function

        Private Shared Function AllControlTexts(ByVal dialog As Form) As List(Of String)
            ' The "&" mnemonic markers are removed so that a button shown as "&Yes" matches "Yes".
            Return Workspace.AllControls(dialog).Select(Function(c) c.Text.Replace("&", "")).ToList()
        End Function
    End Class
End Namespace
