Namespace ZallaLor.ValraVo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormPreferences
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
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.TabPageBackup = New System.Windows.Forms.TabPage
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.cboBackupInterval = New System.Windows.Forms.ComboBox
        Me.lblBackupInterval = New System.Windows.Forms.Label
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPageSpelling = New System.Windows.Forms.TabPage
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.CheckBoxAutoCheck = New System.Windows.Forms.CheckBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.ComboBoxDictionaries = New System.Windows.Forms.ComboBox
        Me.PictureBox5 = New System.Windows.Forms.PictureBox
        Me.TabPageResets = New System.Windows.Forms.TabPage
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.CheckBoxTestSettings = New System.Windows.Forms.CheckBox
        Me.CheckBoxApplicationSettings = New System.Windows.Forms.CheckBox
        Me.TabPageBackup.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPageSpelling.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageResets.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(418, 257)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.Location = New System.Drawing.Point(337, 257)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = "OK"
        '
        'TabPageBackup
        '
        Me.TabPageBackup.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TabPageBackup.Controls.Add(Me.GroupBox1)
        Me.TabPageBackup.Location = New System.Drawing.Point(4, 22)
        Me.TabPageBackup.Name = "TabPageBackup"
        Me.TabPageBackup.Padding = New System.Windows.Forms.Padding(6)
        Me.TabPageBackup.Size = New System.Drawing.Size(473, 200)
        Me.TabPageBackup.TabIndex = 3
        Me.TabPageBackup.Text = "Save Reminder"
        Me.TabPageBackup.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.PictureBox3)
        Me.GroupBox1.Controls.Add(Me.cboBackupInterval)
        Me.GroupBox1.Controls.Add(Me.lblBackupInterval)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(461, 188)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Save document reminder"
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = Global.My.Resources.Resources.Save
        Me.PictureBox3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PictureBox3.Location = New System.Drawing.Point(16, 30)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox3.TabIndex = 26
        Me.PictureBox3.TabStop = False
        '
        'cboBackupInterval
        '
        Me.cboBackupInterval.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBackupInterval.Location = New System.Drawing.Point(76, 41)
        Me.cboBackupInterval.Name = "cboBackupInterval"
        Me.cboBackupInterval.Size = New System.Drawing.Size(113, 21)
        Me.cboBackupInterval.TabIndex = 1
        '
        'lblBackupInterval
        '
        Me.lblBackupInterval.Location = New System.Drawing.Point(73, 22)
        Me.lblBackupInterval.Name = "lblBackupInterval"
        Me.lblBackupInterval.Size = New System.Drawing.Size(100, 16)
        Me.lblBackupInterval.TabIndex = 0
        Me.lblBackupInterval.Text = "Reminder interval:"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPageBackup)
        Me.TabControl1.Controls.Add(Me.TabPageSpelling)
        Me.TabControl1.Controls.Add(Me.TabPageResets)
        Me.TabControl1.Location = New System.Drawing.Point(12, 12)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(481, 226)
        Me.TabControl1.TabIndex = 0
        Me.TabControl1.TabStop = False
        '
        'TabPageSpelling
        '
        Me.TabPageSpelling.Controls.Add(Me.GroupBox2)
        Me.TabPageSpelling.Location = New System.Drawing.Point(4, 22)
        Me.TabPageSpelling.Name = "TabPageSpelling"
        Me.TabPageSpelling.Padding = New System.Windows.Forms.Padding(6)
        Me.TabPageSpelling.Size = New System.Drawing.Size(473, 200)
        Me.TabPageSpelling.TabIndex = 6
        Me.TabPageSpelling.Text = "Spelling"
        Me.TabPageSpelling.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.CheckBoxAutoCheck)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.ComboBoxDictionaries)
        Me.GroupBox2.Controls.Add(Me.PictureBox5)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox2.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(461, 188)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Spelling options"
        '
        'CheckBoxAutoCheck
        '
        Me.CheckBoxAutoCheck.AutoSize = True
        Me.CheckBoxAutoCheck.Checked = True
        Me.CheckBoxAutoCheck.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxAutoCheck.Location = New System.Drawing.Point(74, 89)
        Me.CheckBoxAutoCheck.Name = "CheckBoxAutoCheck"
        Me.CheckBoxAutoCheck.Size = New System.Drawing.Size(152, 17)
        Me.CheckBoxAutoCheck.TabIndex = 2
        Me.CheckBoxAutoCheck.Text = "&Check spelling as you type"
        Me.CheckBoxAutoCheck.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(71, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(104, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Dictionary language:"
        '
        'ComboBoxDictionaries
        '
        Me.ComboBoxDictionaries.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxDictionaries.FormattingEnabled = True
        Me.ComboBoxDictionaries.Location = New System.Drawing.Point(74, 40)
        Me.ComboBoxDictionaries.Name = "ComboBoxDictionaries"
        Me.ComboBoxDictionaries.Size = New System.Drawing.Size(241, 21)
        Me.ComboBoxDictionaries.TabIndex = 1
        '
        'PictureBox5
        '
        Me.PictureBox5.Image = Global.My.Resources.Resources.Spell_Check
        Me.PictureBox5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PictureBox5.Location = New System.Drawing.Point(16, 30)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox5.TabIndex = 39
        Me.PictureBox5.TabStop = False
        '
        'TabPageResets
        '
        Me.TabPageResets.Controls.Add(Me.GroupBox3)
        Me.TabPageResets.Location = New System.Drawing.Point(4, 22)
        Me.TabPageResets.Name = "TabPageResets"
        Me.TabPageResets.Padding = New System.Windows.Forms.Padding(6)
        Me.TabPageResets.Size = New System.Drawing.Size(473, 200)
        Me.TabPageResets.TabIndex = 7
        Me.TabPageResets.Text = "Default Resets"
        Me.TabPageResets.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label12)
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Controls.Add(Me.PictureBox1)
        Me.GroupBox3.Controls.Add(Me.CheckBoxTestSettings)
        Me.GroupBox3.Controls.Add(Me.CheckBoxApplicationSettings)
        Me.GroupBox3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox3.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(461, 188)
        Me.GroupBox3.TabIndex = 1
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Default resets"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label12.Location = New System.Drawing.Point(95, 121)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(135, 13)
        Me.Label12.TabIndex = 29
        Me.Label12.Text = "Close all tests prior to reset."
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label11.Location = New System.Drawing.Point(95, 51)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(196, 13)
        Me.Label11.TabIndex = 28
        Me.Label11.Text = "Application must be restarted after reset."
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = Global.My.Resources.Resources.Arrow_Orange
        Me.PictureBox1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PictureBox1.Location = New System.Drawing.Point(16, 22)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 27
        Me.PictureBox1.TabStop = False
        '
        'CheckBoxTestSettings
        '
        Me.CheckBoxTestSettings.AutoSize = True
        Me.CheckBoxTestSettings.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CheckBoxTestSettings.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBoxTestSettings.Location = New System.Drawing.Point(60, 93)
        Me.CheckBoxTestSettings.Name = "CheckBoxTestSettings"
        Me.CheckBoxTestSettings.Size = New System.Drawing.Size(241, 18)
        Me.CheckBoxTestSettings.TabIndex = 1
        Me.CheckBoxTestSettings.Text = "Reset all &test options to default configuration"
        '
        'CheckBoxApplicationSettings
        '
        Me.CheckBoxApplicationSettings.AutoSize = True
        Me.CheckBoxApplicationSettings.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CheckBoxApplicationSettings.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBoxApplicationSettings.Location = New System.Drawing.Point(60, 22)
        Me.CheckBoxApplicationSettings.Name = "CheckBoxApplicationSettings"
        Me.CheckBoxApplicationSettings.Size = New System.Drawing.Size(275, 18)
        Me.CheckBoxApplicationSettings.TabIndex = 0
        Me.CheckBoxApplicationSettings.Text = "Reset all &application options to default configuration"
        '
        'FormPreferences
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(505, 292)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormPreferences"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Schoolhouse Test Options"
        Me.TabPageBackup.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPageSpelling.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageResets.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents TabPageBackup As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents cboBackupInterval As System.Windows.Forms.ComboBox
    Friend WithEvents lblBackupInterval As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPageSpelling As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents ComboBoxDictionaries As System.Windows.Forms.ComboBox
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents CheckBoxAutoCheck As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TabPageResets As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents CheckBoxTestSettings As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxApplicationSettings As System.Windows.Forms.CheckBox
End Class
End Namespace
