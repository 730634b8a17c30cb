' Dialog for choosing what to randomize: one master check box copies its state to the four
' separate choices. The help button, the title-bar help button and F1 all open the same help
' topic.
Namespace ZallaLor.ValraVo
Public Class FRandomize

    Public Sub New()
        InitializeComponent()
        ' Takes the workspace form's font so the dialog matches it; it is set after
        ' InitializeComponent so the designer font does not replace it.
        Me.Font = My.Forms.FormWorkspace.Font
    End Sub

    Private Sub CheckBoxRandomizeAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxRandomizeAll.CheckedChanged
        chkChoiceElements.Checked = CheckBoxRandomizeAll.Checked
        chkMatchElements.Checked = CheckBoxRandomizeAll.Checked
        chkOrderElements.Checked = CheckBoxRandomizeAll.Checked
        chkTestItems.Checked = CheckBoxRandomizeAll.Checked
    End Sub

    Private Sub ButtonHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonHelp.Click
        ShowHelp()
    End Sub

    Private Sub FRandomize_HelpButtonClicked(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.HelpButtonClicked
        ' Cancelling skips the default help-cursor mode, so the click opens the topic at once.
        e.Cancel = True
        ShowHelp()
    End Sub

    Private Sub FRandomize_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        If e.KeyCode = Keys.F1 Then ShowHelp()
    End Sub

    Private Sub ShowHelp()

        ' display contextual Help
        Help.ShowHelp(Me, _
            Application.StartupPath & FormWorkspace.HelpFile, HelpNavigator.Topic, "/randomize.htm")

    End Sub

End Class
End Namespace
