Namespace ZallaLor.ValraVo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormAnswerSheetTitleGroupDialog
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
   Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
                _titleGroup.Dispose()
                _titleGroupProperties.Dispose()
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormAnswerSheetTitleGroupDialog))
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx
        Me.PictureBox = New System.Windows.Forms.PictureBox
        Me.PanelEx2 = New DevComponents.DotNetBar.PanelEx
        Me.PanelPropertyGrid = New DevComponents.DotNetBar.PanelEx
        Me.PanelToolBar = New System.Windows.Forms.Panel
        Me.ToolStripOptions = New System.Windows.Forms.ToolStrip
        Me.ToolStripButtonCollapseAll = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButtonExpandAll = New System.Windows.Forms.ToolStripButton
        Me.Label1 = New System.Windows.Forms.Label
        Me.ButtonLoadDefault = New System.Windows.Forms.Button
        Me.ButtonOk = New System.Windows.Forms.Button
        Me.ButtonCancel = New System.Windows.Forms.Button
        Me.LabelTags = New System.Windows.Forms.Label
        Me.ButtonXAutoTags = New DevComponents.DotNetBar.ButtonX
        Me.MySuperTooltip1 = New MySuperTooltip
        Me.ButtonMakeDefault = New System.Windows.Forms.Button
        Me.PanelEx1.SuspendLayout()
        CType(Me.PictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelEx2.SuspendLayout()
        Me.PanelToolBar.SuspendLayout()
        Me.ToolStripOptions.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelEx1
        '
        Me.PanelEx1.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.PanelEx1.Controls.Add(Me.PictureBox)
        Me.PanelEx1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelEx1.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Padding = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.PanelEx1.Size = New System.Drawing.Size(718, 220)
        Me.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx1.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx1.Style.GradientAngle = 90
        Me.PanelEx1.TabIndex = 0
        '
        'PictureBox
        '
        Me.PictureBox.BackColor = System.Drawing.Color.White
        Me.PictureBox.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox.Name = "PictureBox"
        Me.PictureBox.Size = New System.Drawing.Size(718, 219)
        Me.PictureBox.TabIndex = 18
        Me.PictureBox.TabStop = False
        '
        'PanelEx2
        '
        Me.PanelEx2.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx2.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.PanelEx2.Controls.Add(Me.PanelPropertyGrid)
        Me.PanelEx2.Controls.Add(Me.PanelToolBar)
        Me.PanelEx2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelEx2.Location = New System.Drawing.Point(0, 220)
        Me.PanelEx2.Name = "PanelEx2"
        Me.PanelEx2.Size = New System.Drawing.Size(718, 278)
        Me.PanelEx2.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx2.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx2.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx2.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx2.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx2.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx2.Style.GradientAngle = 90
        Me.PanelEx2.TabIndex = 1
        '
        'PanelPropertyGrid
        '
        Me.PanelPropertyGrid.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelPropertyGrid.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.PanelPropertyGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelPropertyGrid.Location = New System.Drawing.Point(0, 26)
        Me.PanelPropertyGrid.Name = "PanelPropertyGrid"
        Me.PanelPropertyGrid.Size = New System.Drawing.Size(718, 252)
        Me.PanelPropertyGrid.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelPropertyGrid.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelPropertyGrid.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelPropertyGrid.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelPropertyGrid.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelPropertyGrid.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelPropertyGrid.Style.GradientAngle = 90
        Me.PanelPropertyGrid.TabIndex = 0
        '
        'PanelToolBar
        '
        Me.PanelToolBar.BackColor = System.Drawing.SystemColors.Control
        Me.PanelToolBar.Controls.Add(Me.ToolStripOptions)
        Me.PanelToolBar.Controls.Add(Me.Label1)
        Me.PanelToolBar.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelToolBar.Location = New System.Drawing.Point(0, 0)
        Me.PanelToolBar.Name = "PanelToolBar"
        Me.PanelToolBar.Size = New System.Drawing.Size(718, 26)
        Me.PanelToolBar.TabIndex = 2
        '
        'ToolStripOptions
        '
        Me.ToolStripOptions.AutoSize = False
        Me.ToolStripOptions.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStripOptions.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButtonCollapseAll, Me.ToolStripButtonExpandAll})
        Me.ToolStripOptions.Location = New System.Drawing.Point(650, 0)
        Me.ToolStripOptions.Name = "ToolStripOptions"
        Me.ToolStripOptions.Padding = New System.Windows.Forms.Padding(5, 2, 0, 4)
        Me.ToolStripOptions.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStripOptions.Size = New System.Drawing.Size(68, 29)
        Me.ToolStripOptions.TabIndex = 1
        '
        'ToolStripButtonCollapseAll
        '
        Me.ToolStripButtonCollapseAll.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonCollapseAll.Image = My.Resources.Resources.Collapse_All
        Me.ToolStripButtonCollapseAll.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonCollapseAll.Name = "ToolStripButtonCollapseAll"
        Me.ToolStripButtonCollapseAll.Size = New System.Drawing.Size(23, 20)
        Me.ToolStripButtonCollapseAll.Text = "Collapse All"
        '
        'ToolStripButtonExpandAll
        '
        Me.ToolStripButtonExpandAll.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonExpandAll.Image = My.Resources.Resources.Expand_All
        Me.ToolStripButtonExpandAll.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonExpandAll.Name = "ToolStripButtonExpandAll"
        Me.ToolStripButtonExpandAll.Size = New System.Drawing.Size(23, 20)
        Me.ToolStripButtonExpandAll.Text = "Expand All"
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(650, 26)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Title Group Options"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ButtonLoadDefault
        '
        Me.ButtonLoadDefault.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ButtonLoadDefault.Location = New System.Drawing.Point(12, 537)
        Me.ButtonLoadDefault.Name = "ButtonLoadDefault"
        Me.ButtonLoadDefault.Size = New System.Drawing.Size(91, 23)
        Me.ButtonLoadDefault.TabIndex = 4
        Me.ButtonLoadDefault.Text = "&Load Default"
        Me.ButtonLoadDefault.UseVisualStyleBackColor = True
        '
        'ButtonOk
        '
        Me.ButtonOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.ButtonOk.Location = New System.Drawing.Point(550, 537)
        Me.ButtonOk.Name = "ButtonOk"
        Me.ButtonOk.Size = New System.Drawing.Size(75, 23)
        Me.ButtonOk.TabIndex = 6
        Me.ButtonOk.Text = "OK"
        Me.ButtonOk.UseVisualStyleBackColor = True
        '
        'ButtonCancel
        '
        Me.ButtonCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonCancel.Location = New System.Drawing.Point(631, 537)
        Me.ButtonCancel.Name = "ButtonCancel"
        Me.ButtonCancel.Size = New System.Drawing.Size(75, 23)
        Me.ButtonCancel.TabIndex = 7
        Me.ButtonCancel.Text = "Cancel"
        Me.ButtonCancel.UseVisualStyleBackColor = True
        '
        'LabelTags
        '
        Me.LabelTags.AutoSize = True
        Me.LabelTags.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelTags.Location = New System.Drawing.Point(12, 510)
        Me.LabelTags.Name = "LabelTags"
        Me.LabelTags.Size = New System.Drawing.Size(164, 13)
        Me.LabelTags.TabIndex = 2
        Me.LabelTags.Text = "Auto content tags:  <d> <D> <m>"
        '
        'ButtonXAutoTags
        '
        Me.ButtonXAutoTags.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonXAutoTags.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.ButtonXAutoTags.FocusCuesEnabled = False
        Me.ButtonXAutoTags.Image = My.Resources.Resources.Help_3
        Me.ButtonXAutoTags.Location = New System.Drawing.Point(177, 506)
        Me.ButtonXAutoTags.Name = "ButtonXAutoTags"
        Me.ButtonXAutoTags.Size = New System.Drawing.Size(24, 23)
        Me.ButtonXAutoTags.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.MySuperTooltip1.SetSuperTooltip(Me.ButtonXAutoTags, New DevComponents.DotNetBar.SuperTooltipInfo("Auto Content Tags", "<a href=""Header"">Click here </a>for more help.", resources.GetString("ButtonXAutoTags.SuperTooltip"), Nothing, CType(resources.GetObject("ButtonXAutoTags.SuperTooltip1"), System.Drawing.Image), DevComponents.DotNetBar.eTooltipColor.Yellow, True, False, New System.Drawing.Size(0, 0)))
        Me.ButtonXAutoTags.TabIndex = 3
        '
        'MySuperTooltip1
        '
        Me.MySuperTooltip1.CheckTooltipPosition = False
        Me.MySuperTooltip1.DelayTooltipHideDuration = 200
        Me.MySuperTooltip1.LicenseKey = "YOUR-LICENSE-KEY"
        Me.MySuperTooltip1.MinimumTooltipSize = New System.Drawing.Size(220, 24)
        Me.MySuperTooltip1.PositionBelowControl = False
        Me.MySuperTooltip1.ShowTooltipImmediately = True
        Me.MySuperTooltip1.TooltipDuration = 30
        '
        'ButtonMakeDefault
        '
        Me.ButtonMakeDefault.Location = New System.Drawing.Point(109, 537)
        Me.ButtonMakeDefault.Name = "ButtonMakeDefault"
        Me.ButtonMakeDefault.Size = New System.Drawing.Size(91, 23)
        Me.ButtonMakeDefault.TabIndex = 5
        Me.ButtonMakeDefault.Text = "&Make Default"
        Me.ButtonMakeDefault.UseVisualStyleBackColor = True
        '
        'FormAnswerSheetTitleGroupDialog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.ButtonCancel
        Me.ClientSize = New System.Drawing.Size(718, 572)
        Me.Controls.Add(Me.ButtonMakeDefault)
        Me.Controls.Add(Me.LabelTags)
        Me.Controls.Add(Me.ButtonXAutoTags)
        Me.Controls.Add(Me.ButtonLoadDefault)
        Me.Controls.Add(Me.ButtonOk)
        Me.Controls.Add(Me.ButtonCancel)
        Me.Controls.Add(Me.PanelEx2)
        Me.Controls.Add(Me.PanelEx1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormAnswerSheetTitleGroupDialog"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Title Group"
        Me.PanelEx1.ResumeLayout(False)
        CType(Me.PictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelEx2.ResumeLayout(False)
        Me.PanelToolBar.ResumeLayout(False)
        Me.ToolStripOptions.ResumeLayout(False)
        Me.ToolStripOptions.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents PictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents PanelEx2 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents PanelPropertyGrid As DevComponents.DotNetBar.PanelEx
    Friend WithEvents PanelToolBar As System.Windows.Forms.Panel
    Friend WithEvents ToolStripOptions As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButtonCollapseAll As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonExpandAll As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ButtonLoadDefault As System.Windows.Forms.Button
    Friend WithEvents ButtonOk As System.Windows.Forms.Button
    Friend WithEvents ButtonCancel As System.Windows.Forms.Button
    Friend WithEvents MySuperTooltip1 As MySuperTooltip
    Friend WithEvents LabelTags As System.Windows.Forms.Label
    Friend WithEvents ButtonXAutoTags As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ButtonMakeDefault As System.Windows.Forms.Button
End Class
End Namespace
