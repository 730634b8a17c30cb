Imports DevComponents.DotNetBar.Rendering
Namespace ZallaLor.ValraVo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UTestDoc
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing Then
                If components IsNot Nothing Then
                    components.Dispose()
                End If
                'UNWIRE EVENTS
                RemoveHandler MyDesignView.OnDesignChanged, AddressOf TestChanged
                RemoveHandler MyDocumentView.OnDocumentChanged, AddressOf TestChanged
                RemoveHandler MyAnswerSheetView.OnAnswerSheetChanged, AddressOf TestChanged
                'DISPOSE VIEWS
                If _myDesignView IsNot Nothing Then _myDesignView.Dispose()
                If _myDocumentView IsNot Nothing Then _myDocumentView.Dispose()
                If _myAnswerSheetView IsNot Nothing Then _myAnswerSheetView.Dispose()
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
        Me.TabControlViews = New DevComponents.DotNetBar.SuperTabControl()
        Me.TabPanelDesignView = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.TabItemDesignView = New DevComponents.DotNetBar.SuperTabItem()
        Me.TabPanelAnswerSheetView = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.TabItemAnswerSheetView = New DevComponents.DotNetBar.SuperTabItem()
        Me.TabPanelDocumentView = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.TabItemDocumentView = New DevComponents.DotNetBar.SuperTabItem()
        CType(Me.TabControlViews, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControlViews.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControlViews
        '
        Me.TabControlViews.CloseButtonOnTabsAlwaysDisplayed = False
        '
        '
        '
        '
        '
        '
        Me.TabControlViews.ControlBox.CloseBox.Name = ""
        '
        '
        '
        Me.TabControlViews.ControlBox.MenuBox.Name = ""
        Me.TabControlViews.ControlBox.Name = ""
        Me.TabControlViews.ControlBox.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.TabControlViews.ControlBox.MenuBox, Me.TabControlViews.ControlBox.CloseBox})
        Me.TabControlViews.ControlBox.Visible = False
        Me.TabControlViews.Controls.Add(Me.TabPanelDesignView)
        Me.TabControlViews.Controls.Add(Me.TabPanelAnswerSheetView)
        Me.TabControlViews.Controls.Add(Me.TabPanelDocumentView)
        Me.TabControlViews.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlViews.Location = New System.Drawing.Point(0, 0)
        Me.TabControlViews.Name = "TabControlViews"
        Me.TabControlViews.ReorderTabsEnabled = False
        Me.TabControlViews.SelectedTabIndex = 0
        Me.TabControlViews.Size = New System.Drawing.Size(989, 543)
        Me.TabControlViews.TabFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControlViews.TabIndex = 2
        Me.TabControlViews.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.TabItemDesignView, Me.TabItemDocumentView, Me.TabItemAnswerSheetView})
        Me.TabControlViews.TabStop = False
        Me.TabControlViews.TabStripTabStop = False
        Me.TabControlViews.TabStyle = DevComponents.DotNetBar.eSuperTabStyle.WinMediaPlayer12
        Me.TabControlViews.Text = "SuperTabControl1"
        '
        'TabPanelDesignView
        '
        Me.TabPanelDesignView.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.TabPanelDesignView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabPanelDesignView.Location = New System.Drawing.Point(0, 30)
        Me.TabPanelDesignView.Name = "TabPanelDesignView"
        Me.TabPanelDesignView.Size = New System.Drawing.Size(989, 513)
        Me.TabPanelDesignView.TabIndex = 1
        Me.TabPanelDesignView.TabItem = Me.TabItemDesignView
        '
        'TabItemDesignView
        '
        Me.TabItemDesignView.AttachedControl = Me.TabPanelDesignView
        Me.TabItemDesignView.GlobalItem = False
        Me.TabItemDesignView.Name = "TabItemDesignView"
        Me.TabItemDesignView.Text = "Design View"
        '
        'TabPanelAnswerSheetView
        '
        Me.TabPanelAnswerSheetView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabPanelAnswerSheetView.Location = New System.Drawing.Point(0, 0)
        Me.TabPanelAnswerSheetView.Name = "TabPanelAnswerSheetView"
        Me.TabPanelAnswerSheetView.Size = New System.Drawing.Size(989, 543)
        Me.TabPanelAnswerSheetView.TabIndex = 0
        Me.TabPanelAnswerSheetView.TabItem = Me.TabItemAnswerSheetView
        '
        'TabItemAnswerSheetView
        '
        Me.TabItemAnswerSheetView.AttachedControl = Me.TabPanelAnswerSheetView
        Me.TabItemAnswerSheetView.GlobalItem = False
        Me.TabItemAnswerSheetView.Name = "TabItemAnswerSheetView"
        Me.TabItemAnswerSheetView.Text = "Answer Sheet View"
        '
        'TabPanelDocumentView
        '
        Me.TabPanelDocumentView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabPanelDocumentView.Location = New System.Drawing.Point(0, 0)
        Me.TabPanelDocumentView.Name = "TabPanelDocumentView"
        Me.TabPanelDocumentView.Size = New System.Drawing.Size(989, 543)
        Me.TabPanelDocumentView.TabIndex = 2
        Me.TabPanelDocumentView.TabItem = Me.TabItemDocumentView
        '
        'TabItemDocumentView
        '
        Me.TabItemDocumentView.AttachedControl = Me.TabPanelDocumentView
        Me.TabItemDocumentView.GlobalItem = False
        Me.TabItemDocumentView.Name = "TabItemDocumentView"
        Me.TabItemDocumentView.Text = "Document View"
        '
        'UTestDoc
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.TabControlViews)
        Me.DoubleBuffered = True
        Me.Name = "UTestDoc"
        Me.Size = New System.Drawing.Size(989, 543)
        CType(Me.TabControlViews, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControlViews.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControlViews As DevComponents.DotNetBar.SuperTabControl
    Friend WithEvents TabPanelAnswerSheetView As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents TabItemAnswerSheetView As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents TabPanelDocumentView As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents TabItemDocumentView As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents TabPanelDesignView As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents TabItemDesignView As DevComponents.DotNetBar.SuperTabItem

End Class
End Namespace
