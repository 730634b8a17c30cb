Namespace ZallaLor.ValraVo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormUpdate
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
        Me.ButtonOk = New DevComponents.DotNetBar.ButtonX
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.LabelReleaseDate = New DevComponents.DotNetBar.LabelX
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.ButtonGetUpdate = New DevComponents.DotNetBar.ButtonX
        Me.LabelLatestVersion = New DevComponents.DotNetBar.LabelX
        Me.LabelInstalledVersion = New DevComponents.DotNetBar.LabelX
        Me.LabelUpdateAvailable = New DevComponents.DotNetBar.LabelX
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButtonOk
        '
        Me.ButtonOk.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonOk.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.ButtonOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.ButtonOk.Location = New System.Drawing.Point(335, 203)
        Me.ButtonOk.Name = "ButtonOk"
        Me.ButtonOk.Size = New System.Drawing.Size(75, 23)
        Me.ButtonOk.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ButtonOk.TabIndex = 4
        Me.ButtonOk.Text = "OK"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.LabelUpdateAvailable)
        Me.Panel1.Controls.Add(Me.LabelReleaseDate)
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Controls.Add(Me.ButtonGetUpdate)
        Me.Panel1.Controls.Add(Me.LabelLatestVersion)
        Me.Panel1.Controls.Add(Me.LabelInstalledVersion)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(422, 193)
        Me.Panel1.TabIndex = 5
        '
        'LabelReleaseDate
        '
        Me.LabelReleaseDate.AutoSize = True
        '
        '
        '
        Me.LabelReleaseDate.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelReleaseDate.Location = New System.Drawing.Point(98, 87)
        Me.LabelReleaseDate.Name = "LabelReleaseDate"
        Me.LabelReleaseDate.Size = New System.Drawing.Size(70, 15)
        Me.LabelReleaseDate.TabIndex = 12
        Me.LabelReleaseDate.Text = "Release date."
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.update64
        Me.PictureBox1.Location = New System.Drawing.Point(12, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(64, 64)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 11
        Me.PictureBox1.TabStop = False
        '
        'ButtonGetUpdate
        '
        Me.ButtonGetUpdate.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonGetUpdate.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.ButtonGetUpdate.Location = New System.Drawing.Point(98, 145)
        Me.ButtonGetUpdate.Name = "ButtonGetUpdate"
        Me.ButtonGetUpdate.Size = New System.Drawing.Size(94, 23)
        Me.ButtonGetUpdate.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ButtonGetUpdate.TabIndex = 10
        Me.ButtonGetUpdate.Text = "Get Update"
        Me.ButtonGetUpdate.Visible = False
        '
        'LabelLatestVersion
        '
        Me.LabelLatestVersion.AutoSize = True
        '
        '
        '
        Me.LabelLatestVersion.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelLatestVersion.Location = New System.Drawing.Point(98, 68)
        Me.LabelLatestVersion.Name = "LabelLatestVersion"
        Me.LabelLatestVersion.Size = New System.Drawing.Size(74, 15)
        Me.LabelLatestVersion.TabIndex = 9
        Me.LabelLatestVersion.Text = "Latest version."
        '
        'LabelInstalledVersion
        '
        Me.LabelInstalledVersion.AutoSize = True
        '
        '
        '
        Me.LabelInstalledVersion.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelInstalledVersion.Location = New System.Drawing.Point(98, 32)
        Me.LabelInstalledVersion.Name = "LabelInstalledVersion"
        Me.LabelInstalledVersion.Size = New System.Drawing.Size(85, 15)
        Me.LabelInstalledVersion.TabIndex = 8
        Me.LabelInstalledVersion.Text = "Installed version."
        '
        'LabelUpdateAvailable
        '
        Me.LabelUpdateAvailable.AutoSize = True
        '
        '
        '
        Me.LabelUpdateAvailable.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelUpdateAvailable.Location = New System.Drawing.Point(98, 124)
        Me.LabelUpdateAvailable.Name = "LabelUpdateAvailable"
        Me.LabelUpdateAvailable.Size = New System.Drawing.Size(98, 15)
        Me.LabelUpdateAvailable.TabIndex = 14
        Me.LabelUpdateAvailable.Text = "Update is available."
        '
        'FormUpdate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(422, 238)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ButtonOk)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormUpdate"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "Schoolhouse Test Update"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ButtonOk As DevComponents.DotNetBar.ButtonX
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ButtonGetUpdate As DevComponents.DotNetBar.ButtonX
    Friend WithEvents LabelLatestVersion As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelInstalledVersion As DevComponents.DotNetBar.LabelX
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents LabelReleaseDate As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelUpdateAvailable As DevComponents.DotNetBar.LabelX
End Class
End Namespace
