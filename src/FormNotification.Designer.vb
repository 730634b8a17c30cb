Namespace ZallaLor.ValraVo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormNotification
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel1 = New DevComponents.DotNetBar.PanelEx
        Me.ButtonOk = New System.Windows.Forms.Button
        Me.CheckBoxNotShow = New System.Windows.Forms.CheckBox
        Me.Label1 = New DevComponents.DotNetBar.LabelX
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.CanvasColor = System.Drawing.SystemColors.Control
        Me.Panel1.ColorSchemeStyle = CType(8, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.Panel1.Controls.Add(Me.ButtonOk)
        Me.Panel1.Controls.Add(Me.CheckBoxNotShow)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(310, 141)
        Me.Panel1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.Panel1.Style.BackColor1.Color = System.Drawing.Color.FloralWhite
        Me.Panel1.Style.BackColor2.Color = System.Drawing.Color.FloralWhite
        Me.Panel1.Style.Border = CType(1, DevComponents.DotNetBar.eBorderType)
        Me.Panel1.Style.BorderColor.ColorSchemePart = CType(53, DevComponents.DotNetBar.eColorSchemePart)
        Me.Panel1.Style.ForeColor.ColorSchemePart = CType(54, DevComponents.DotNetBar.eColorSchemePart)
        Me.Panel1.Style.GradientAngle = 90
        Me.Panel1.TabIndex = 0
        '
        'ButtonOk
        '
        Me.ButtonOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.ButtonOk.FlatAppearance.BorderColor = System.Drawing.SystemColors.ActiveCaption
        Me.ButtonOk.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonOk.Location = New System.Drawing.Point(223, 106)
        Me.ButtonOk.Name = "ButtonOk"
        Me.ButtonOk.Size = New System.Drawing.Size(75, 23)
        Me.ButtonOk.TabIndex = 3
        Me.ButtonOk.Text = "OK"
        Me.ButtonOk.UseVisualStyleBackColor = True
        '
        'CheckBoxNotShow
        '
        Me.CheckBoxNotShow.AutoSize = True
        Me.CheckBoxNotShow.Location = New System.Drawing.Point(12, 108)
        Me.CheckBoxNotShow.Name = "CheckBoxNotShow"
        Me.CheckBoxNotShow.Size = New System.Drawing.Size(137, 17)
        Me.CheckBoxNotShow.TabIndex = 1
        Me.CheckBoxNotShow.Text = "Do not show this again."
        Me.CheckBoxNotShow.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Label1.Location = New System.Drawing.Point(12, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(286, 80)
        Me.Label1.TabIndex = 0
        Me.Label1.WordWrap = True
        '
        'FormNotification
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(310, 141)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "FormNotification"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "FormMessage"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents CheckBoxNotShow As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents ButtonOk As System.Windows.Forms.Button
End Class
End Namespace
