' Preferences dialog that fills its controls from FormWorkspace.AppSettings on load. On OK it
' writes the chosen reminder index, auto-check flag and dictionary name back, applies the reminder
' interval, and can delete stored settings files under the application data path. Cancel closes
' without writing anything.
Namespace ZallaLor.ValraVo
Public Class FormPreferences

    Private Sub FormPreferences_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Font = FormWorkspace.Font

        cboBackupInterval.Items.Add("No Reminder")
        cboBackupInterval.Items.Add("5 Minutes")
        cboBackupInterval.Items.Add("10 Minutes")
        cboBackupInterval.Items.Add("15 Minutes")
        ' The stored value is used as a list position, so 0 selects "No Reminder" and 3 selects
        ' "15 Minutes"; reordering the items above changes what saved values mean.
        cboBackupInterval.SelectedIndex = FormWorkspace.AppSettings.SaveReminder

        CheckBoxAutoCheck.Checked = FormWorkspace.AppSettings.AutoSpellCheck

        Me.LoadDictionaries()
    End Sub

    Public Sub LoadDictionaries()

        Dim availableDictionaries As ArrayList = SpellingUtilities.GetAvailableSpellCheckDictionaries
        ComboBoxDictionaries.DataSource = availableDictionaries
        ' A saved name is selected only when it passes validation; otherwise the list keeps
        ' whichever item binding selected.
        If SpellingUtilities.IsValidDictionary(FormWorkspace.AppSettings.SpellingDictionaryName) Then
            ComboBoxDictionaries.Text = FormWorkspace.AppSettings.SpellingDictionaryName
        End If

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        FormWorkspace.AppSettings.SaveReminder = cboBackupInterval.SelectedIndex
        ' The interval setter gets the same index that is stored, not a minute count.
        FormWorkspace.SetSaveReminderInterval(cboBackupInterval.SelectedIndex)
        FormWorkspace.AppSettings.AutoSpellCheck = CheckBoxAutoCheck.Checked
        FormWorkspace.AppSettings.SpellingDictionaryName = ComboBoxDictionaries.Text

        Dim path As String = String.Empty
        If CheckBoxApplicationSettings.Checked Then
            path = FileUtilities.AcquireApplicationDataPath() + "\appsettings.xml"
            If IO.File.Exists(path) Then IO.File.Delete(path)
            ' This flag is set after the file is deleted, while the values assigned above stay in
            ' AppSettings in memory.
            FormWorkspace.BlockSaveAppSettings = True
        End If

        If CheckBoxTestSettings.Checked Then
            ' Each file is checked before deletion, so missing files are skipped.
            Dim basePath As String = FileUtilities.AcquireApplicationDataPath()
            path = basePath + "\documentoptions.xml"
            If IO.File.Exists(path) Then IO.File.Delete(path)
            path = basePath + "\answersheetoptions.xml"
            If IO.File.Exists(path) Then IO.File.Delete(path)
            path = basePath + "\docking1.xml"
            If IO.File.Exists(path) Then IO.File.Delete(path)
            path = basePath + "\docking2.xml"
            If IO.File.Exists(path) Then IO.File.Delete(path)
            path = basePath + "\docking3.xml"
            If IO.File.Exists(path) Then IO.File.Delete(path)
        End If

        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        Me.Close()
    End Sub

End Class
End Namespace
