Namespace ZallaLor.ValraVo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UItemDivider
    Inherits ZallaLor.ValraVo.UDesignItem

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

    Friend WithEvents PanelLine As System.Windows.Forms.Panel
    Friend WithEvents LabelItemTitle As System.Windows.Forms.Label
    Friend WithEvents Panel1 As Panel
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.PanelLine = New System.Windows.Forms.Panel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.LabelItemTitle = New System.Windows.Forms.Label
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelLine
        '
        Me.PanelLine.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelLine.BackColor = System.Drawing.Color.Gray
        Me.PanelLine.Location = New System.Drawing.Point(20, 56)
        Me.PanelLine.Name = "PanelLine"
        Me.PanelLine.Size = New System.Drawing.Size(418, 4)
        Me.PanelLine.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.AutoScrollMargin = New System.Drawing.Size(10, 10)
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.Panel1.Controls.Add(Me.LabelItemTitle)
        Me.Panel1.Controls.Add(Me.PanelLine)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(460, 400)
        Me.Panel1.TabIndex = 106
        '
        'LabelItemTitle
        '
        Me.LabelItemTitle.AutoSize = True
        Me.LabelItemTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelItemTitle.Location = New System.Drawing.Point(4, 4)
        Me.LabelItemTitle.Name = "LabelItemTitle"
        Me.LabelItemTitle.Size = New System.Drawing.Size(79, 25)
        Me.LabelItemTitle.TabIndex = 1
        Me.LabelItemTitle.Text = "Divider"
        '
        'UItemDivider
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.Controls.Add(Me.Panel1)
        Me.Name = "UItemDivider"
        Me.Size = New System.Drawing.Size(460, 400)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
