Namespace ZallaLor.ValraVo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UPageView
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.PanelPages = New System.Windows.Forms.Panel
        Me.PanelPage = New System.Windows.Forms.PictureBox
        Me.ToolStripPages = New System.Windows.Forms.ToolStrip
        Me.ButtonNavigateFirst = New System.Windows.Forms.ToolStripButton
        Me.ButtonNavigatePrevious = New System.Windows.Forms.ToolStripButton
        Me.ToolStripLabelPage = New System.Windows.Forms.ToolStripLabel
        Me.ButtonNavigateNext = New System.Windows.Forms.ToolStripButton
        Me.ButtonNavigateLast = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ButtonKeyView = New System.Windows.Forms.ToolStripButton
        Me.PropertyGridOptions = New MyPropertyGridCollection
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.PanelPages.SuspendLayout()
        Me.ToolStripPages.SuspendLayout()
        Me.SuspendLayout()
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Panel1.Controls.Add(Me.PanelPages)
        Me.SplitContainer1.Panel1.Controls.Add(Me.ToolStripPages)
        Me.SplitContainer1.Panel2.Controls.Add(Me.PropertyGridOptions)
        Me.SplitContainer1.Size = New System.Drawing.Size(900, 600)
        Me.SplitContainer1.SplitterDistance = 640
        Me.SplitContainer1.TabIndex = 0
        '
        'PanelPages
        '
        Me.PanelPages.AutoScroll = True
        Me.PanelPages.BackColor = System.Drawing.Color.DarkGray
        Me.PanelPages.Controls.Add(Me.PanelPage)
        Me.PanelPages.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelPages.Name = "PanelPages"
        Me.PanelPages.TabIndex = 1
        '
        'PanelPage
        '
        Me.PanelPage.BackColor = System.Drawing.Color.White
        Me.PanelPage.Location = New System.Drawing.Point(10, 10)
        Me.PanelPage.Name = "PanelPage"
        Me.PanelPage.TabStop = False
        '
        'ToolStripPages
        '
        Me.ToolStripPages.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStripPages.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ButtonNavigateFirst, Me.ButtonNavigatePrevious, Me.ToolStripLabelPage, Me.ButtonNavigateNext, Me.ButtonNavigateLast, Me.ToolStripSeparator1, Me.ButtonKeyView})
        Me.ToolStripPages.Name = "ToolStripPages"
        Me.ToolStripPages.TabIndex = 0
        '
        'ButtonNavigateFirst
        '
        Me.ButtonNavigateFirst.Image = Global.My.Resources.Resources.DB_First
        Me.ButtonNavigateFirst.Name = "ButtonNavigateFirst"
        Me.ButtonNavigateFirst.Text = "First Page"
        Me.ButtonNavigateFirst.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        '
        'ButtonNavigatePrevious
        '
        Me.ButtonNavigatePrevious.Image = Global.My.Resources.Resources.DB_Previous
        Me.ButtonNavigatePrevious.Name = "ButtonNavigatePrevious"
        Me.ButtonNavigatePrevious.Text = "Previous Page"
        Me.ButtonNavigatePrevious.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        '
        'ToolStripLabelPage
        '
        Me.ToolStripLabelPage.Name = "ToolStripLabelPage"
        Me.ToolStripLabelPage.Text = "Page 0 of 0"
        '
        'ButtonNavigateNext
        '
        Me.ButtonNavigateNext.Image = Global.My.Resources.Resources.DB_Next
        Me.ButtonNavigateNext.Name = "ButtonNavigateNext"
        Me.ButtonNavigateNext.Text = "Next Page"
        Me.ButtonNavigateNext.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        '
        'ButtonNavigateLast
        '
        Me.ButtonNavigateLast.Image = Global.My.Resources.Resources.DB_Last
        Me.ButtonNavigateLast.Name = "ButtonNavigateLast"
        Me.ButtonNavigateLast.Text = "Last Page"
        Me.ButtonNavigateLast.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        '
        'ButtonKeyView
        '
        Me.ButtonKeyView.CheckOnClick = True
        Me.ButtonKeyView.Name = "ButtonKeyView"
        Me.ButtonKeyView.Text = "Answer Key"
        '
        'PropertyGridOptions
        '
        Me.PropertyGridOptions.Name = "PropertyGridOptions"
        '
        'UPageView
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.SplitContainer1)
        Me.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Name = "UPageView"
        Me.Size = New System.Drawing.Size(900, 600)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.PanelPages.ResumeLayout(False)
        Me.ToolStripPages.ResumeLayout(False)
        Me.ToolStripPages.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents PanelPages As System.Windows.Forms.Panel
    Friend WithEvents PanelPage As System.Windows.Forms.PictureBox
    Friend WithEvents ToolStripPages As System.Windows.Forms.ToolStrip
    Friend WithEvents ButtonNavigateFirst As System.Windows.Forms.ToolStripButton
    Friend WithEvents ButtonNavigatePrevious As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripLabelPage As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ButtonNavigateNext As System.Windows.Forms.ToolStripButton
    Friend WithEvents ButtonNavigateLast As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ButtonKeyView As System.Windows.Forms.ToolStripButton
    Friend WithEvents PropertyGridOptions As MyPropertyGridCollection

End Class
End Namespace
