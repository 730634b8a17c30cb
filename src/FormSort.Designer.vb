Namespace ZallaLor.ValraVo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormSort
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
        Me.ComboBoxSort = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.ComboItemActive = New DevComponents.Editors.ComboItem()
        Me.ComboItemLevel = New DevComponents.Editors.ComboItem()
        Me.ComboItemCategory = New DevComponents.Editors.ComboItem()
        Me.ComboItemQuestion = New DevComponents.Editors.ComboItem()
        Me.ComboItemMarks = New DevComponents.Editors.ComboItem()
        Me.ComboItemType = New DevComponents.Editors.ComboItem()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.ComboBoxOrder = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.ComboItem1 = New DevComponents.Editors.ComboItem()
        Me.ComboItem2 = New DevComponents.Editors.ComboItem()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ButtonOk = New System.Windows.Forms.Button()
        Me.ButtonCancel = New System.Windows.Forms.Button()
        Me.ComboItemIndex = New DevComponents.Editors.ComboItem()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ComboBoxSort
        '
        Me.ComboBoxSort.DisplayMember = "Text"
        Me.ComboBoxSort.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ComboBoxSort.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxSort.FormattingEnabled = True
        Me.ComboBoxSort.ItemHeight = 14
        Me.ComboBoxSort.Items.AddRange(New Object() {Me.ComboItemActive, Me.ComboItemIndex, Me.ComboItemType, Me.ComboItemMarks, Me.ComboItemLevel, Me.ComboItemCategory, Me.ComboItemQuestion})
        Me.ComboBoxSort.Location = New System.Drawing.Point(59, 26)
        Me.ComboBoxSort.Name = "ComboBoxSort"
        Me.ComboBoxSort.Size = New System.Drawing.Size(121, 20)
        Me.ComboBoxSort.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.ComboBoxSort.TabIndex = 1
        '
        'ComboItemActive
        '
        Me.ComboItemActive.Text = "Active"
        '
        'ComboItemLevel
        '
        Me.ComboItemLevel.Text = "Level"
        '
        'ComboItemCategory
        '
        Me.ComboItemCategory.Text = "Category"
        '
        'ComboItemQuestion
        '
        Me.ComboItemQuestion.Text = "Question"
        '
        'ComboItemMarks
        '
        Me.ComboItemMarks.Text = "Marks"
        '
        'ComboItemType
        '
        Me.ComboItemType.Text = "Type"
        '
        'LabelX1
        '
        Me.LabelX1.AutoSize = True
        '
        '
        '
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.Location = New System.Drawing.Point(13, 28)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(40, 15)
        Me.LabelX1.TabIndex = 0
        Me.LabelX1.Text = "Sort by:"
        '
        'LabelX2
        '
        Me.LabelX2.AutoSize = True
        '
        '
        '
        Me.LabelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX2.Location = New System.Drawing.Point(204, 28)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(34, 15)
        Me.LabelX2.TabIndex = 2
        Me.LabelX2.Text = "Order:"
        '
        'ComboBoxOrder
        '
        Me.ComboBoxOrder.DisplayMember = "Text"
        Me.ComboBoxOrder.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ComboBoxOrder.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxOrder.FormattingEnabled = True
        Me.ComboBoxOrder.ItemHeight = 14
        Me.ComboBoxOrder.Items.AddRange(New Object() {Me.ComboItem1, Me.ComboItem2})
        Me.ComboBoxOrder.Location = New System.Drawing.Point(244, 26)
        Me.ComboBoxOrder.Name = "ComboBoxOrder"
        Me.ComboBoxOrder.Size = New System.Drawing.Size(121, 20)
        Me.ComboBoxOrder.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.ComboBoxOrder.TabIndex = 3
        '
        'ComboItem1
        '
        Me.ComboItem1.Text = "A to Z - Ascending"
        '
        'ComboItem2
        '
        Me.ComboItem2.Text = "Z to A - Descending"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ComboBoxOrder)
        Me.GroupBox1.Controls.Add(Me.LabelX2)
        Me.GroupBox1.Controls.Add(Me.ComboBoxSort)
        Me.GroupBox1.Controls.Add(Me.LabelX1)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(381, 67)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'ButtonOk
        '
        Me.ButtonOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.ButtonOk.Location = New System.Drawing.Point(237, 91)
        Me.ButtonOk.Name = "ButtonOk"
        Me.ButtonOk.Size = New System.Drawing.Size(75, 23)
        Me.ButtonOk.TabIndex = 1
        Me.ButtonOk.Text = "OK"
        Me.ButtonOk.UseVisualStyleBackColor = True
        '
        'ButtonCancel
        '
        Me.ButtonCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonCancel.Location = New System.Drawing.Point(318, 91)
        Me.ButtonCancel.Name = "ButtonCancel"
        Me.ButtonCancel.Size = New System.Drawing.Size(75, 23)
        Me.ButtonCancel.TabIndex = 2
        Me.ButtonCancel.Text = "Cancel"
        Me.ButtonCancel.UseVisualStyleBackColor = True
        '
        'ComboItemIndex
        '
        Me.ComboItemIndex.Text = "Item"
        '
        'FormSort
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.ButtonCancel
        Me.ClientSize = New System.Drawing.Size(405, 126)
        Me.Controls.Add(Me.ButtonCancel)
        Me.Controls.Add(Me.ButtonOk)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormSort"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Sort"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ComboBoxSort As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents ComboBoxOrder As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents ComboItemLevel As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItemCategory As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItemQuestion As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItemMarks As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem1 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem2 As DevComponents.Editors.ComboItem
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ButtonOk As System.Windows.Forms.Button
    Friend WithEvents ButtonCancel As System.Windows.Forms.Button
    Friend WithEvents ComboItemType As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItemActive As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItemIndex As DevComponents.Editors.ComboItem
End Class
End Namespace
