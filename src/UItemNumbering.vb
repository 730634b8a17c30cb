Namespace ZallaLor.ValraVo
''' <summary>
''' Editor for a numbering restart: the number the next question gets. ItemNumbering.Update reads
''' NumericUpDownNumber back.
''' </summary>
Public Class UItemNumbering

    Private m_loading As Boolean

    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        Me.ItemName = "Numbering Restart"

    End Sub

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Panel1.Font = FontUtilities.GetSafeFont("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular)
        ' The label grows with the font: the box goes after it, so that it does not cover the number.
        NumericUpDownNumber.Left = LabelNumber.Right + 6
    End Sub

    Public Overrides Sub SetValues(ByVal objDataItem As TestItem)
        ' Loading the value is not an edit, so it raises no renumbering.
        m_loading = True
        NumericUpDownNumber.Value = Math.Max(NumericUpDownNumber.Minimum, Math.Min(NumericUpDownNumber.Maximum, objDataItem.NumberingRestartNumber))
        m_loading = False
    End Sub

    Public Overrides Sub SetFocus()
        NumericUpDownNumber.Focus()
    End Sub

    Private Sub NumericUpDownNumber_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownNumber.ValueChanged
        ' Writes the number back and renumbers the questions that follow.
        If Not m_loading Then EventUpdateNumbering()
    End Sub

End Class
End Namespace
