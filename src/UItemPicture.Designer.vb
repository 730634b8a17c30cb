Namespace ZallaLor.ValraVo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UItemPicture
    Inherits UTextItem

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

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents LabelItemTitle As System.Windows.Forms.Label
    Friend WithEvents LabelPicture As System.Windows.Forms.Label
    Friend WithEvents PictureBoxPicture As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonPicture As DevComponents.DotNetBar.ButtonX
    Friend WithEvents LabelAlign As System.Windows.Forms.Label
    Friend WithEvents ComboBoxAlignment As System.Windows.Forms.ComboBox
    Friend WithEvents LabelCaption As System.Windows.Forms.Label
    Friend WithEvents TextCaption As ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.LabelItemTitle = New System.Windows.Forms.Label
        Me.LabelPicture = New System.Windows.Forms.Label
        Me.PictureBoxPicture = New System.Windows.Forms.PictureBox
        Me.ButtonPicture = New DevComponents.DotNetBar.ButtonX
        Me.LabelAlign = New System.Windows.Forms.Label
        Me.ComboBoxAlignment = New System.Windows.Forms.ComboBox
        Me.LabelCaption = New System.Windows.Forms.Label
        Me.TextCaption = New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBoxPicture, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RapidSpell1
        '
        Me.RapidSpell1.AutoCorrectEnabled = False
        Me.RapidSpell1.IgnoreIncorrectSentenceCapitalization = True
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.AutoScrollMargin = New System.Drawing.Size(10, 10)
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.Panel1.Controls.Add(Me.LabelItemTitle)
        Me.Panel1.Controls.Add(Me.LabelPicture)
        Me.Panel1.Controls.Add(Me.PictureBoxPicture)
        Me.Panel1.Controls.Add(Me.ButtonPicture)
        Me.Panel1.Controls.Add(Me.LabelAlign)
        Me.Panel1.Controls.Add(Me.ComboBoxAlignment)
        Me.Panel1.Controls.Add(Me.LabelCaption)
        Me.Panel1.Controls.Add(Me.TextCaption)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(460, 400)
        Me.Panel1.TabIndex = 0
        '
        'LabelItemTitle
        '
        Me.LabelItemTitle.AutoSize = True
        Me.LabelItemTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelItemTitle.Location = New System.Drawing.Point(4, 4)
        Me.LabelItemTitle.Name = "LabelItemTitle"
        Me.LabelItemTitle.Size = New System.Drawing.Size(80, 25)
        Me.LabelItemTitle.TabIndex = 0
        Me.LabelItemTitle.Text = "Picture"
        '
        'LabelPicture
        '
        Me.LabelPicture.AutoSize = True
        Me.LabelPicture.Location = New System.Drawing.Point(7, 38)
        Me.LabelPicture.Name = "LabelPicture"
        Me.LabelPicture.Size = New System.Drawing.Size(43, 13)
        Me.LabelPicture.TabIndex = 1
        Me.LabelPicture.Text = "Picture:"
        '
        'PictureBoxPicture
        '
        Me.PictureBoxPicture.BackColor = System.Drawing.Color.White
        Me.PictureBoxPicture.Location = New System.Drawing.Point(10, 55)
        Me.PictureBoxPicture.Name = "PictureBoxPicture"
        Me.PictureBoxPicture.Size = New System.Drawing.Size(60, 60)
        Me.PictureBoxPicture.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxPicture.TabIndex = 2
        Me.PictureBoxPicture.TabStop = False
        '
        'ButtonPicture
        '
        Me.ButtonPicture.Image = My.Resources.Image16
        Me.ButtonPicture.Location = New System.Drawing.Point(76, 91)
        Me.ButtonPicture.Name = "ButtonPicture"
        Me.ButtonPicture.Size = New System.Drawing.Size(24, 24)
        Me.ButtonPicture.TabIndex = 3
        '
        'LabelAlign
        '
        Me.LabelAlign.AutoSize = True
        Me.LabelAlign.Location = New System.Drawing.Point(110, 38)
        Me.LabelAlign.Name = "LabelAlign"
        Me.LabelAlign.Size = New System.Drawing.Size(68, 13)
        Me.LabelAlign.TabIndex = 4
        Me.LabelAlign.Text = "Picture align:"
        '
        'ComboBoxAlignment
        '
        Me.ComboBoxAlignment.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxAlignment.FormattingEnabled = True
        Me.ComboBoxAlignment.Items.AddRange(New Object() {"Top Left", "Top Center", "Top Right", "Left of Text", "Right of Text", "Bottom Left", "Bottom Center", "Bottom Right"})
        Me.ComboBoxAlignment.Location = New System.Drawing.Point(113, 55)
        Me.ComboBoxAlignment.Name = "ComboBoxAlignment"
        Me.ComboBoxAlignment.Size = New System.Drawing.Size(92, 21)
        Me.ComboBoxAlignment.TabIndex = 5
        '
        'LabelCaption
        '
        Me.LabelCaption.AutoSize = True
        Me.LabelCaption.Location = New System.Drawing.Point(7, 128)
        Me.LabelCaption.Name = "LabelCaption"
        Me.LabelCaption.Size = New System.Drawing.Size(46, 13)
        Me.LabelCaption.TabIndex = 6
        Me.LabelCaption.Text = "Caption:"
        '
        'TextCaption
        '
        Me.TextCaption.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextCaption.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextCaption.Location = New System.Drawing.Point(10, 145)
        Me.TextCaption.MaxLength = 1000
        Me.TextCaption.Name = "TextCaption"
        Me.TextCaption.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextCaption.Size = New System.Drawing.Size(436, 100)
        Me.TextCaption.TabIndex = 7
        Me.TextCaption.Text = ""
        '
        'UItemPicture
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.Controls.Add(Me.Panel1)
        Me.Name = "UItemPicture"
        Me.Size = New System.Drawing.Size(460, 400)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBoxPicture, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
