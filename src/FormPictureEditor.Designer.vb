Namespace ZallaLor.ValraVo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormPictureEditor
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
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.ListViewClipart = New System.Windows.Forms.ListView
        Me.LabelClipart = New System.Windows.Forms.Label
        Me.PictureBoxImage = New System.Windows.Forms.PictureBox
        Me.PanelButtons = New System.Windows.Forms.Panel
        Me.ButtonFile = New System.Windows.Forms.Button
        Me.ButtonRemove = New System.Windows.Forms.Button
        Me.LabelImageSize = New System.Windows.Forms.Label
        Me.ButtonOk = New System.Windows.Forms.Button
        Me.ButtonCancel = New System.Windows.Forms.Button
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.PictureBoxImage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelButtons.SuspendLayout()
        Me.SuspendLayout()
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.ListViewClipart)
        Me.SplitContainer1.Panel1.Controls.Add(Me.LabelClipart)
        Me.SplitContainer1.Panel1MinSize = 100
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.PictureBoxImage)
        Me.SplitContainer1.Panel2MinSize = 100
        Me.SplitContainer1.Size = New System.Drawing.Size(734, 421)
        Me.SplitContainer1.SplitterDistance = 250
        Me.SplitContainer1.TabIndex = 0
        '
        'ListViewClipart
        '
        Me.ListViewClipart.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListViewClipart.HideSelection = False
        Me.ListViewClipart.MultiSelect = False
        Me.ListViewClipart.Name = "ListViewClipart"
        Me.ListViewClipart.TabIndex = 1
        Me.ListViewClipart.UseCompatibleStateImageBehavior = False
        '
        'LabelClipart
        '
        Me.LabelClipart.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelClipart.Name = "LabelClipart"
        Me.LabelClipart.Padding = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.LabelClipart.Size = New System.Drawing.Size(250, 20)
        Me.LabelClipart.TabIndex = 0
        Me.LabelClipart.Text = "Clipart:"
        Me.LabelClipart.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBoxImage
        '
        Me.PictureBoxImage.BackColor = System.Drawing.Color.White
        Me.PictureBoxImage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBoxImage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBoxImage.Name = "PictureBoxImage"
        Me.PictureBoxImage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxImage.TabIndex = 0
        Me.PictureBoxImage.TabStop = False
        '
        'PanelButtons
        '
        Me.PanelButtons.Controls.Add(Me.ButtonFile)
        Me.PanelButtons.Controls.Add(Me.ButtonRemove)
        Me.PanelButtons.Controls.Add(Me.LabelImageSize)
        Me.PanelButtons.Controls.Add(Me.ButtonOk)
        Me.PanelButtons.Controls.Add(Me.ButtonCancel)
        Me.PanelButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelButtons.Location = New System.Drawing.Point(0, 421)
        Me.PanelButtons.Name = "PanelButtons"
        Me.PanelButtons.Size = New System.Drawing.Size(734, 41)
        Me.PanelButtons.TabIndex = 1
        '
        'ButtonFile
        '
        Me.ButtonFile.Location = New System.Drawing.Point(12, 9)
        Me.ButtonFile.Name = "ButtonFile"
        Me.ButtonFile.Size = New System.Drawing.Size(100, 23)
        Me.ButtonFile.TabIndex = 0
        Me.ButtonFile.Text = "From File..."
        Me.ButtonFile.UseVisualStyleBackColor = True
        '
        'ButtonRemove
        '
        Me.ButtonRemove.Location = New System.Drawing.Point(118, 9)
        Me.ButtonRemove.Name = "ButtonRemove"
        Me.ButtonRemove.Size = New System.Drawing.Size(100, 23)
        Me.ButtonRemove.TabIndex = 1
        Me.ButtonRemove.Text = "Remove Picture"
        Me.ButtonRemove.UseVisualStyleBackColor = True
        '
        'LabelImageSize
        '
        Me.LabelImageSize.AutoSize = True
        Me.LabelImageSize.Location = New System.Drawing.Point(230, 14)
        Me.LabelImageSize.Name = "LabelImageSize"
        Me.LabelImageSize.Size = New System.Drawing.Size(0, 13)
        Me.LabelImageSize.TabIndex = 2
        '
        'ButtonOk
        '
        Me.ButtonOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.ButtonOk.Location = New System.Drawing.Point(566, 9)
        Me.ButtonOk.Name = "ButtonOk"
        Me.ButtonOk.Size = New System.Drawing.Size(75, 23)
        Me.ButtonOk.TabIndex = 3
        Me.ButtonOk.Text = "OK"
        Me.ButtonOk.UseVisualStyleBackColor = True
        '
        'ButtonCancel
        '
        Me.ButtonCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonCancel.Location = New System.Drawing.Point(647, 9)
        Me.ButtonCancel.Name = "ButtonCancel"
        Me.ButtonCancel.Size = New System.Drawing.Size(75, 23)
        Me.ButtonCancel.TabIndex = 4
        Me.ButtonCancel.Text = "Cancel"
        Me.ButtonCancel.UseVisualStyleBackColor = True
        '
        'FormPictureEditor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.ButtonCancel
        Me.ClientSize = New System.Drawing.Size(734, 462)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.PanelButtons)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(500, 300)
        Me.Name = "FormPictureEditor"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Picture"
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.PictureBoxImage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelButtons.ResumeLayout(False)
        Me.PanelButtons.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents ListViewClipart As System.Windows.Forms.ListView
    Friend WithEvents LabelClipart As System.Windows.Forms.Label
    Friend WithEvents PictureBoxImage As System.Windows.Forms.PictureBox
    Friend WithEvents PanelButtons As System.Windows.Forms.Panel
    Friend WithEvents ButtonFile As System.Windows.Forms.Button
    Friend WithEvents ButtonRemove As System.Windows.Forms.Button
    Friend WithEvents LabelImageSize As System.Windows.Forms.Label
    Friend WithEvents ButtonOk As System.Windows.Forms.Button
    Friend WithEvents ButtonCancel As System.Windows.Forms.Button
End Class
End Namespace
