Imports System.Windows.Forms.Application
Imports Microsoft.VisualBasic.CallType

Namespace ZallaLor.ValraVo
Public Class FormAbout

    Private Sub FAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        LabelApplicationName.Font = FontUtilities.GetSafeFont("Segoe UI", 22, FontStyle.Regular)
        LabelVersion.Font = FontUtilities.GetSafeFont("Segoe UI", 12, FontStyle.Regular)
        ' Under Mono a label draws no line that does not fit whole: the label takes the font's height.
        LabelVersion.Height = LabelVersion.PreferredHeight
        LabelCopyright.Font = FontUtilities.GetSafeFont("Segoe UI", 8.25, FontStyle.Regular)

        LabelCopyright.ForeColor = Color.Gray

        ' When Limited is not True, the Professional title is shown.
        If MyGlobalVariables.Limited = True Then LabelApplicationName.Text = "Schoolhouse Test Limited" Else LabelApplicationName.Text = "Schoolhouse Test Professional"

        LabelVersion.Text = String.Format(System.Globalization.CultureInfo.CurrentCulture, My.Resources.LabelVersion + " {0}.{1}.{2}.{3} ", My.Application.Info.Version.Major, My.Application.Info.Version.Minor, My.Application.Info.Version.Build, My.Application.Info.Version.Revision)
        LabelCopyright.Text = My.Application.Info.Copyright

    End Sub
End Class
End Namespace
