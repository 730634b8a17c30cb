Namespace ZallaLor.ValraVo
Partial Class UDesignView
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ListViewDesignTestItems = New System.Windows.Forms.ListView
        Me.ColumnHeaderActive = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeaderItemNumber = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeaderQuestionNumber = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeaderType = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeaderMarks = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeaderLevel = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeaderCategory = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeaderHasPicture = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeaderQuestion = New System.Windows.Forms.ColumnHeader
        Me.DotNetBarManager1 = New DevComponents.DotNetBar.DotNetBarManager(Me.components)
        Me.DockSite4 = New DevComponents.DotNetBar.DockSite
        Me.DockSite1 = New DevComponents.DotNetBar.DockSite
        Me.Bar2 = New DevComponents.DotNetBar.Bar
        Me.PanelDockContainer2 = New DevComponents.DotNetBar.PanelDockContainer
        Me.PanelEx2 = New DevComponents.DotNetBar.PanelEx
        Me.TreeViewDesignItems = New DevComponents.AdvTree.AdvTree
        Me.NodeConnector1 = New DevComponents.AdvTree.NodeConnector
        Me.ElementStyle1 = New DevComponents.DotNetBar.ElementStyle
        Me.DockContainerItem2 = New DevComponents.DotNetBar.DockContainerItem
        Me.DockSite2 = New DevComponents.DotNetBar.DockSite
        Me.Bar1 = New DevComponents.DotNetBar.Bar
        Me.PanelDockContainer1 = New DevComponents.DotNetBar.PanelDockContainer
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx
        Me.PanelEx3 = New DevComponents.DotNetBar.PanelEx
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip
        Me.ToolStripButtonSelectQuestions = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButtonSelectActive = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButtonSelectAll = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButtonDesignEdit = New System.Windows.Forms.ToolStripButton
        Me.DockContainerItem1 = New DevComponents.DotNetBar.DockContainerItem
        Me.DockSite8 = New DevComponents.DotNetBar.DockSite
        Me.DockSite5 = New DevComponents.DotNetBar.DockSite
        Me.DockSite6 = New DevComponents.DotNetBar.DockSite
        Me.DockSite7 = New DevComponents.DotNetBar.DockSite
        Me.DockSite3 = New DevComponents.DotNetBar.DockSite
        Me.PanelItemsBase = New DevComponents.DotNetBar.PanelEx
        Me.PanelItems = New DevComponents.DotNetBar.PanelEx
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.ButtonNavigateFirst = New System.Windows.Forms.ToolStripButton
        Me.ButtonNavigatePrevious = New System.Windows.Forms.ToolStripButton
        Me.ToolStripLabelNavigatePosition = New System.Windows.Forms.ToolStripLabel
        Me.ButtonNavigateNext = New System.Windows.Forms.ToolStripButton
        Me.ButtonNavigateLast = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripLabelItemType = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripLabelNavigateQuestion = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.CommandFont = New DevComponents.DotNetBar.Command(Me.components)
        Me.CommandCopyText = New DevComponents.DotNetBar.Command(Me.components)
        Me.CommandCutText = New DevComponents.DotNetBar.Command(Me.components)
        Me.CommandPasteText = New DevComponents.DotNetBar.Command(Me.components)
        Me.CommandFontBold = New DevComponents.DotNetBar.Command(Me.components)
        Me.CommandFontItalic = New DevComponents.DotNetBar.Command(Me.components)
        Me.CommandFontUnderline = New DevComponents.DotNetBar.Command(Me.components)
        Me.CommandFontSuperscript = New DevComponents.DotNetBar.Command(Me.components)
        Me.CommandFontSubscript = New DevComponents.DotNetBar.Command(Me.components)
        Me.CommandFontClear = New DevComponents.DotNetBar.Command(Me.components)
        Me.CommandFontColor = New DevComponents.DotNetBar.Command(Me.components)
        Me.CommandMoveUp = New DevComponents.DotNetBar.Command(Me.components)
        Me.CommandMoveDown = New DevComponents.DotNetBar.Command(Me.components)
        Me.CommandDeleteItem = New DevComponents.DotNetBar.Command(Me.components)
        Me.CommandCutItem = New DevComponents.DotNetBar.Command(Me.components)
        Me.CommandCopyItem = New DevComponents.DotNetBar.Command(Me.components)
        Me.CommandPasteItem = New DevComponents.DotNetBar.Command(Me.components)
        Me.CommandRandomize = New DevComponents.DotNetBar.Command(Me.components)
        Me.CommandFind = New DevComponents.DotNetBar.Command(Me.components)
        Me.CommandSpelling = New DevComponents.DotNetBar.Command(Me.components)
        Me.CommandThesaurus = New DevComponents.DotNetBar.Command(Me.components)
        Me.CommandFontGlobal = New DevComponents.DotNetBar.Command(Me.components)
        Me.CommandQuickSymbols = New DevComponents.DotNetBar.Command(Me.components)
        Me.CommandCharacterMap = New DevComponents.DotNetBar.Command(Me.components)
        Me.CommandDesignEdit = New DevComponents.DotNetBar.Command(Me.components)
        Me.CommandSymbols = New DevComponents.DotNetBar.Command(Me.components)
        Me.CommandPasteDropDown = New DevComponents.DotNetBar.Command(Me.components)
        Me.CommandPasteTextUnformatted = New DevComponents.DotNetBar.Command(Me.components)
        Me.DockSite1.SuspendLayout()
        CType(Me.Bar2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Bar2.SuspendLayout()
        Me.PanelDockContainer2.SuspendLayout()
        Me.PanelEx2.SuspendLayout()
        CType(Me.TreeViewDesignItems, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DockSite2.SuspendLayout()
        CType(Me.Bar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Bar1.SuspendLayout()
        Me.PanelDockContainer1.SuspendLayout()
        Me.PanelEx1.SuspendLayout()
        Me.PanelEx3.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        Me.PanelItemsBase.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ListViewDesignTestItems
        '
        Me.ListViewDesignTestItems.AllowDrop = True
        Me.ListViewDesignTestItems.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ListViewDesignTestItems.CheckBoxes = True
        Me.ListViewDesignTestItems.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeaderActive, Me.ColumnHeaderItemNumber, Me.ColumnHeaderQuestionNumber, Me.ColumnHeaderType, Me.ColumnHeaderMarks, Me.ColumnHeaderLevel, Me.ColumnHeaderCategory, Me.ColumnHeaderHasPicture, Me.ColumnHeaderQuestion})
        Me.ListViewDesignTestItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListViewDesignTestItems.FullRowSelect = True
        Me.ListViewDesignTestItems.GridLines = True
        Me.ListViewDesignTestItems.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.ListViewDesignTestItems.HideSelection = False
        Me.ListViewDesignTestItems.Location = New System.Drawing.Point(0, 26)
        Me.ListViewDesignTestItems.Name = "ListViewDesignTestItems"
        Me.ListViewDesignTestItems.Size = New System.Drawing.Size(345, 479)
        Me.ListViewDesignTestItems.TabIndex = 0
        Me.ListViewDesignTestItems.TabStop = False
        Me.ListViewDesignTestItems.UseCompatibleStateImageBehavior = False
        Me.ListViewDesignTestItems.View = System.Windows.Forms.View.Details
        '
        'ColumnHeaderActive
        '
        Me.ColumnHeaderActive.Text = "Active"
        '
        'ColumnHeaderItemNumber
        '
        Me.ColumnHeaderItemNumber.Text = "Item"
        Me.ColumnHeaderItemNumber.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ColumnHeaderQuestionNumber
        '
        Me.ColumnHeaderQuestionNumber.Text = "Number"
        Me.ColumnHeaderQuestionNumber.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ColumnHeaderType
        '
        Me.ColumnHeaderType.Text = "Type"
        '
        'ColumnHeaderMarks
        '
        Me.ColumnHeaderMarks.Text = "Marks"
        Me.ColumnHeaderMarks.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ColumnHeaderLevel
        '
        Me.ColumnHeaderLevel.Text = "Level"
        '
        'ColumnHeaderCategory
        '
        Me.ColumnHeaderCategory.Text = "Category"
        '
        'ColumnHeaderHasPicture
        '
        Me.ColumnHeaderHasPicture.Text = "Picture"
        Me.ColumnHeaderHasPicture.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ColumnHeaderQuestion
        '
        Me.ColumnHeaderQuestion.Text = "Question"
        '
        'DotNetBarManager1
        '
        Me.DotNetBarManager1.AllowUserBarCustomize = False
        Me.DotNetBarManager1.AutoDispatchShortcuts.Add(DevComponents.DotNetBar.eShortcut.F1)
        Me.DotNetBarManager1.AutoDispatchShortcuts.Add(DevComponents.DotNetBar.eShortcut.CtrlC)
        Me.DotNetBarManager1.AutoDispatchShortcuts.Add(DevComponents.DotNetBar.eShortcut.CtrlA)
        Me.DotNetBarManager1.AutoDispatchShortcuts.Add(DevComponents.DotNetBar.eShortcut.CtrlV)
        Me.DotNetBarManager1.AutoDispatchShortcuts.Add(DevComponents.DotNetBar.eShortcut.CtrlX)
        Me.DotNetBarManager1.AutoDispatchShortcuts.Add(DevComponents.DotNetBar.eShortcut.CtrlZ)
        Me.DotNetBarManager1.AutoDispatchShortcuts.Add(DevComponents.DotNetBar.eShortcut.CtrlY)
        Me.DotNetBarManager1.AutoDispatchShortcuts.Add(DevComponents.DotNetBar.eShortcut.Del)
        Me.DotNetBarManager1.AutoDispatchShortcuts.Add(DevComponents.DotNetBar.eShortcut.Ins)
        Me.DotNetBarManager1.BottomDockSite = Me.DockSite4
        Me.DotNetBarManager1.EnableFullSizeDock = False
        Me.DotNetBarManager1.LeftDockSite = Me.DockSite1
        Me.DotNetBarManager1.LicenseKey = "YOUR-DOTNETBAR-LICENSE-KEY"
        Me.DotNetBarManager1.MinimumClientSize = New System.Drawing.Size(300, 200)
        Me.DotNetBarManager1.ParentForm = Nothing
        Me.DotNetBarManager1.ParentUserControl = Me
        Me.DotNetBarManager1.RightDockSite = Me.DockSite2
        Me.DotNetBarManager1.ShowCustomizeContextMenu = False
        Me.DotNetBarManager1.ShowFullMenusOnHover = False
        Me.DotNetBarManager1.ShowToolTips = False
        Me.DotNetBarManager1.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.DotNetBarManager1.ToolbarBottomDockSite = Me.DockSite8
        Me.DotNetBarManager1.ToolbarLeftDockSite = Me.DockSite5
        Me.DotNetBarManager1.ToolbarRightDockSite = Me.DockSite6
        Me.DotNetBarManager1.ToolbarTopDockSite = Me.DockSite7
        Me.DotNetBarManager1.TopDockSite = Me.DockSite3
        '
        'DockSite4
        '
        Me.DockSite4.AccessibleRole = System.Windows.Forms.AccessibleRole.Window
        Me.DockSite4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.DockSite4.DocumentDockContainer = New DevComponents.DotNetBar.DocumentDockContainer
        Me.DockSite4.Location = New System.Drawing.Point(0, 533)
        Me.DockSite4.Name = "DockSite4"
        Me.DockSite4.Size = New System.Drawing.Size(1059, 0)
        Me.DockSite4.TabIndex = 37
        Me.DockSite4.TabStop = False
        '
        'DockSite1
        '
        Me.DockSite1.AccessibleRole = System.Windows.Forms.AccessibleRole.Window
        Me.DockSite1.Controls.Add(Me.Bar2)
        Me.DockSite1.Dock = System.Windows.Forms.DockStyle.Left
        Me.DockSite1.DocumentDockContainer = New DevComponents.DotNetBar.DocumentDockContainer(New DevComponents.DotNetBar.DocumentBaseContainer() {New DevComponents.DotNetBar.DocumentBarContainer(Me.Bar2, 148, 533)}, DevComponents.DotNetBar.eOrientation.Horizontal)
        Me.DockSite1.Location = New System.Drawing.Point(0, 0)
        Me.DockSite1.Name = "DockSite1"
        Me.DockSite1.Size = New System.Drawing.Size(151, 533)
        Me.DockSite1.TabIndex = 34
        Me.DockSite1.TabStop = False
        '
        'Bar2
        '
        Me.Bar2.AccessibleDescription = "DotNetBar Bar (Bar2)"
        Me.Bar2.AccessibleName = "DotNetBar Bar"
        Me.Bar2.AccessibleRole = System.Windows.Forms.AccessibleRole.ToolBar
        Me.Bar2.AutoCreateCaptionMenu = False
        Me.Bar2.AutoSyncBarCaption = True
        Me.Bar2.CanCustomize = False
        Me.Bar2.CanDockBottom = False
        Me.Bar2.CanDockLeft = False
        Me.Bar2.CanDockRight = False
        Me.Bar2.CanDockTab = False
        Me.Bar2.CanDockTop = False
        Me.Bar2.CanReorderTabs = False
        Me.Bar2.CanUndock = False
        Me.Bar2.Controls.Add(Me.PanelDockContainer2)
        Me.Bar2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Bar2.GrabHandleStyle = DevComponents.DotNetBar.eGrabHandleStyle.Caption
        Me.Bar2.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.DockContainerItem2})
        Me.Bar2.LayoutType = DevComponents.DotNetBar.eLayoutType.DockContainer
        Me.Bar2.Location = New System.Drawing.Point(0, 0)
        Me.Bar2.Name = "Bar2"
        Me.Bar2.Size = New System.Drawing.Size(148, 533)
        Me.Bar2.Stretch = True
        Me.Bar2.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.Bar2.TabIndex = 0
        Me.Bar2.TabStop = False
        Me.Bar2.Text = "Item Selection"
        '
        'PanelDockContainer2
        '
        Me.PanelDockContainer2.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelDockContainer2.Controls.Add(Me.PanelEx2)
        Me.PanelDockContainer2.Location = New System.Drawing.Point(3, 23)
        Me.PanelDockContainer2.Name = "PanelDockContainer2"
        Me.PanelDockContainer2.Size = New System.Drawing.Size(142, 507)
        Me.PanelDockContainer2.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelDockContainer2.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.PanelDockContainer2.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.PanelDockContainer2.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.PanelDockContainer2.Style.GradientAngle = 90
        Me.PanelDockContainer2.TabIndex = 0
        '
        'PanelEx2
        '
        Me.PanelEx2.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx2.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx2.Controls.Add(Me.TreeViewDesignItems)
        Me.PanelEx2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx2.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx2.Name = "PanelEx2"
        Me.PanelEx2.Size = New System.Drawing.Size(142, 507)
        Me.PanelEx2.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx2.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx2.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx2.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx2.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx2.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx2.Style.GradientAngle = 90
        Me.PanelEx2.TabIndex = 33
        Me.PanelEx2.Text = "PanelEx2"
        '
        'TreeViewDesignItems
        '
        Me.TreeViewDesignItems.AccessibleRole = System.Windows.Forms.AccessibleRole.Outline
        Me.TreeViewDesignItems.BackColor = System.Drawing.SystemColors.Window
        Me.TreeViewDesignItems.BackgroundStyle.Class = "TreeBorderKey"
        Me.TreeViewDesignItems.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TreeViewDesignItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TreeViewDesignItems.DragDropEnabled = False
        Me.TreeViewDesignItems.DragDropNodeCopyEnabled = False
        Me.TreeViewDesignItems.LicenseKey = "YOUR-DOTNETBAR-LICENSE-KEY"
        Me.TreeViewDesignItems.Location = New System.Drawing.Point(0, 0)
        Me.TreeViewDesignItems.MultiNodeDragCountVisible = False
        Me.TreeViewDesignItems.MultiNodeDragDropAllowed = False
        Me.TreeViewDesignItems.Name = "TreeViewDesignItems"
        Me.TreeViewDesignItems.NodesConnector = Me.NodeConnector1
        Me.TreeViewDesignItems.NodeStyle = Me.ElementStyle1
        Me.TreeViewDesignItems.PathSeparator = ";"
        Me.TreeViewDesignItems.Size = New System.Drawing.Size(142, 507)
        Me.TreeViewDesignItems.Styles.Add(Me.ElementStyle1)
        Me.TreeViewDesignItems.TabIndex = 0
        Me.TreeViewDesignItems.TabStop = False
        Me.TreeViewDesignItems.Text = "AdvTree1"
        '
        'NodeConnector1
        '
        Me.NodeConnector1.LineColor = System.Drawing.SystemColors.ControlText
        '
        'ElementStyle1
        '
        Me.ElementStyle1.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ElementStyle1.Name = "ElementStyle1"
        Me.ElementStyle1.TextColor = System.Drawing.SystemColors.ControlText
        '
        'DockContainerItem2
        '
        Me.DockContainerItem2.Control = Me.PanelDockContainer2
        Me.DockContainerItem2.Name = "DockContainerItem2"
        Me.DockContainerItem2.Text = "Item Selection"
        '
        'DockSite2
        '
        Me.DockSite2.AccessibleRole = System.Windows.Forms.AccessibleRole.Window
        Me.DockSite2.Controls.Add(Me.Bar1)
        Me.DockSite2.Dock = System.Windows.Forms.DockStyle.Right
        Me.DockSite2.DocumentDockContainer = New DevComponents.DotNetBar.DocumentDockContainer(New DevComponents.DotNetBar.DocumentBaseContainer() {New DevComponents.DotNetBar.DocumentBarContainer(Me.Bar1, 353, 533)}, DevComponents.DotNetBar.eOrientation.Horizontal)
        Me.DockSite2.Location = New System.Drawing.Point(703, 0)
        Me.DockSite2.Name = "DockSite2"
        Me.DockSite2.Size = New System.Drawing.Size(356, 533)
        Me.DockSite2.TabIndex = 35
        Me.DockSite2.TabStop = False
        '
        'Bar1
        '
        Me.Bar1.AccessibleDescription = "DotNetBar Bar (Bar1)"
        Me.Bar1.AccessibleName = "DotNetBar Bar"
        Me.Bar1.AccessibleRole = System.Windows.Forms.AccessibleRole.ToolBar
        Me.Bar1.AutoCreateCaptionMenu = False
        Me.Bar1.AutoSyncBarCaption = True
        Me.Bar1.CanCustomize = False
        Me.Bar1.CanDockBottom = False
        Me.Bar1.CanDockLeft = False
        Me.Bar1.CanDockRight = False
        Me.Bar1.CanDockTab = False
        Me.Bar1.CanDockTop = False
        Me.Bar1.CanReorderTabs = False
        Me.Bar1.CanUndock = False
        Me.Bar1.Controls.Add(Me.PanelDockContainer1)
        Me.Bar1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Bar1.GrabHandleStyle = DevComponents.DotNetBar.eGrabHandleStyle.Caption
        Me.Bar1.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.DockContainerItem1})
        Me.Bar1.LayoutType = DevComponents.DotNetBar.eLayoutType.DockContainer
        Me.Bar1.Location = New System.Drawing.Point(3, 0)
        Me.Bar1.Name = "Bar1"
        Me.Bar1.Size = New System.Drawing.Size(353, 533)
        Me.Bar1.Stretch = True
        Me.Bar1.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.Bar1.TabIndex = 0
        Me.Bar1.TabStop = False
        Me.Bar1.Text = "Design Layout"
        '
        'PanelDockContainer1
        '
        Me.PanelDockContainer1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelDockContainer1.Controls.Add(Me.PanelEx1)
        Me.PanelDockContainer1.Location = New System.Drawing.Point(3, 23)
        Me.PanelDockContainer1.Name = "PanelDockContainer1"
        Me.PanelDockContainer1.Padding = New System.Windows.Forms.Padding(1)
        Me.PanelDockContainer1.Size = New System.Drawing.Size(347, 507)
        Me.PanelDockContainer1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelDockContainer1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.PanelDockContainer1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelDockContainer1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.PanelDockContainer1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.PanelDockContainer1.Style.GradientAngle = 90
        Me.PanelDockContainer1.TabIndex = 0
        '
        'PanelEx1
        '
        Me.PanelEx1.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx1.Controls.Add(Me.ListViewDesignTestItems)
        Me.PanelEx1.Controls.Add(Me.PanelEx3)
        Me.PanelEx1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx1.Location = New System.Drawing.Point(1, 1)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Size = New System.Drawing.Size(345, 505)
        Me.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx1.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx1.Style.BorderSide = DevComponents.DotNetBar.eBorderSide.None
        Me.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx1.Style.GradientAngle = 90
        Me.PanelEx1.TabIndex = 33
        Me.PanelEx1.Text = "PanelEx1"
        '
        'PanelEx3
        '
        Me.PanelEx3.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx3.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx3.Controls.Add(Me.ToolStrip2)
        Me.PanelEx3.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelEx3.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx3.Name = "PanelEx3"
        Me.PanelEx3.Padding = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.PanelEx3.Size = New System.Drawing.Size(345, 26)
        Me.PanelEx3.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx3.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx3.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx3.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx3.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx3.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx3.Style.GradientAngle = 90
        Me.PanelEx3.TabIndex = 1
        '
        'ToolStrip2
        '
        Me.ToolStrip2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ToolStrip2.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButtonSelectQuestions, Me.ToolStripButtonSelectActive, Me.ToolStripButtonSelectAll, Me.ToolStripSeparator4, Me.ToolStripButtonDesignEdit})
        Me.ToolStrip2.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Padding = New System.Windows.Forms.Padding(2, 0, 1, 0)
        Me.ToolStrip2.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip2.Size = New System.Drawing.Size(345, 25)
        Me.ToolStrip2.Stretch = True
        Me.ToolStrip2.TabIndex = 0
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'ToolStripButtonSelectQuestions
        '
        Me.ToolStripButtonSelectQuestions.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonSelectQuestions.Image = My.Resources.Resources.SelectQuestionItems
        Me.ToolStripButtonSelectQuestions.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonSelectQuestions.Name = "ToolStripButtonSelectQuestions"
        Me.ToolStripButtonSelectQuestions.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonSelectQuestions.Text = "Select Questions"
        '
        'ToolStripButtonSelectActive
        '
        Me.ToolStripButtonSelectActive.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonSelectActive.Image = My.Resources.Resources.SelectActiveItems
        Me.ToolStripButtonSelectActive.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonSelectActive.Name = "ToolStripButtonSelectActive"
        Me.ToolStripButtonSelectActive.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonSelectActive.Text = "Select Active"
        '
        'ToolStripButtonSelectAll
        '
        Me.ToolStripButtonSelectAll.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonSelectAll.Image = My.Resources.Resources.SelectAllItems
        Me.ToolStripButtonSelectAll.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonSelectAll.Name = "ToolStripButtonSelectAll"
        Me.ToolStripButtonSelectAll.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonSelectAll.Text = "Select All"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButtonDesignEdit
        '
        Me.ToolStripButtonDesignEdit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonDesignEdit.Enabled = False
        Me.ToolStripButtonDesignEdit.Image = My.Resources.Resources.TableEdit16
        Me.ToolStripButtonDesignEdit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonDesignEdit.Name = "ToolStripButtonDesignEdit"
        Me.ToolStripButtonDesignEdit.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonDesignEdit.Text = "Design Edit"
        '
        'DockContainerItem1
        '
        Me.DockContainerItem1.Control = Me.PanelDockContainer1
        Me.DockContainerItem1.Name = "DockContainerItem1"
        Me.DockContainerItem1.Text = "Design Layout"
        '
        'DockSite8
        '
        Me.DockSite8.AccessibleRole = System.Windows.Forms.AccessibleRole.Window
        Me.DockSite8.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.DockSite8.Location = New System.Drawing.Point(0, 533)
        Me.DockSite8.Name = "DockSite8"
        Me.DockSite8.Size = New System.Drawing.Size(1059, 0)
        Me.DockSite8.TabIndex = 41
        Me.DockSite8.TabStop = False
        '
        'DockSite5
        '
        Me.DockSite5.AccessibleRole = System.Windows.Forms.AccessibleRole.Window
        Me.DockSite5.Dock = System.Windows.Forms.DockStyle.Left
        Me.DockSite5.Location = New System.Drawing.Point(0, 0)
        Me.DockSite5.Name = "DockSite5"
        Me.DockSite5.Size = New System.Drawing.Size(0, 533)
        Me.DockSite5.TabIndex = 38
        Me.DockSite5.TabStop = False
        '
        'DockSite6
        '
        Me.DockSite6.AccessibleRole = System.Windows.Forms.AccessibleRole.Window
        Me.DockSite6.Dock = System.Windows.Forms.DockStyle.Right
        Me.DockSite6.Location = New System.Drawing.Point(1059, 0)
        Me.DockSite6.Name = "DockSite6"
        Me.DockSite6.Size = New System.Drawing.Size(0, 533)
        Me.DockSite6.TabIndex = 39
        Me.DockSite6.TabStop = False
        '
        'DockSite7
        '
        Me.DockSite7.AccessibleRole = System.Windows.Forms.AccessibleRole.Window
        Me.DockSite7.Dock = System.Windows.Forms.DockStyle.Top
        Me.DockSite7.Location = New System.Drawing.Point(0, 0)
        Me.DockSite7.Name = "DockSite7"
        Me.DockSite7.Size = New System.Drawing.Size(1059, 0)
        Me.DockSite7.TabIndex = 40
        Me.DockSite7.TabStop = False
        '
        'DockSite3
        '
        Me.DockSite3.AccessibleRole = System.Windows.Forms.AccessibleRole.Window
        Me.DockSite3.Dock = System.Windows.Forms.DockStyle.Top
        Me.DockSite3.DocumentDockContainer = New DevComponents.DotNetBar.DocumentDockContainer
        Me.DockSite3.Location = New System.Drawing.Point(0, 0)
        Me.DockSite3.Name = "DockSite3"
        Me.DockSite3.Size = New System.Drawing.Size(1059, 0)
        Me.DockSite3.TabIndex = 36
        Me.DockSite3.TabStop = False
        '
        'PanelItemsBase
        '
        Me.PanelItemsBase.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelItemsBase.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelItemsBase.Controls.Add(Me.PanelItems)
        Me.PanelItemsBase.Controls.Add(Me.ToolStrip1)
        Me.PanelItemsBase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelItemsBase.Location = New System.Drawing.Point(151, 0)
        Me.PanelItemsBase.Name = "PanelItemsBase"
        Me.PanelItemsBase.Padding = New System.Windows.Forms.Padding(1)
        Me.PanelItemsBase.Size = New System.Drawing.Size(552, 533)
        Me.PanelItemsBase.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelItemsBase.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.PanelItemsBase.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.PanelItemsBase.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelItemsBase.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelItemsBase.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelItemsBase.Style.GradientAngle = 90
        Me.PanelItemsBase.TabIndex = 42
        '
        'PanelItems
        '
        Me.PanelItems.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelItems.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelItems.Location = New System.Drawing.Point(1, 40)
        Me.PanelItems.Name = "PanelItems"
        Me.PanelItems.Padding = New System.Windows.Forms.Padding(0, 1, 0, 0)
        Me.PanelItems.Size = New System.Drawing.Size(550, 492)
        Me.PanelItems.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelItems.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.PanelItems.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.PanelItems.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelItems.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelItems.Style.BorderSide = DevComponents.DotNetBar.eBorderSide.Top
        Me.PanelItems.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelItems.Style.GradientAngle = 90
        Me.PanelItems.TabIndex = 1
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ButtonNavigateFirst, Me.ButtonNavigatePrevious, Me.ToolStripLabelNavigatePosition, Me.ButtonNavigateNext, Me.ButtonNavigateLast, Me.ToolStripSeparator1, Me.ToolStripLabelItemType, Me.ToolStripSeparator2, Me.ToolStripLabelNavigateQuestion, Me.ToolStripSeparator3})
        Me.ToolStrip1.Location = New System.Drawing.Point(1, 1)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip1.Size = New System.Drawing.Size(550, 39)
        Me.ToolStrip1.TabIndex = 2
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ButtonNavigateFirst
        '
        Me.ButtonNavigateFirst.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ButtonNavigateFirst.Enabled = False
        Me.ButtonNavigateFirst.Image = My.Resources.Resources.DB_First
        Me.ButtonNavigateFirst.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ButtonNavigateFirst.Margin = New System.Windows.Forms.Padding(10, 1, 0, 2)
        Me.ButtonNavigateFirst.Name = "ButtonNavigateFirst"
        Me.ButtonNavigateFirst.Size = New System.Drawing.Size(36, 36)
        Me.ButtonNavigateFirst.Text = "First Item"
        '
        'ButtonNavigatePrevious
        '
        Me.ButtonNavigatePrevious.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ButtonNavigatePrevious.Enabled = False
        Me.ButtonNavigatePrevious.Image = My.Resources.Resources.DB_Previous
        Me.ButtonNavigatePrevious.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ButtonNavigatePrevious.Name = "ButtonNavigatePrevious"
        Me.ButtonNavigatePrevious.Size = New System.Drawing.Size(36, 36)
        Me.ButtonNavigatePrevious.Text = "Previous Item"
        '
        'ToolStripLabelNavigatePosition
        '
        Me.ToolStripLabelNavigatePosition.Name = "ToolStripLabelNavigatePosition"
        Me.ToolStripLabelNavigatePosition.Size = New System.Drawing.Size(36, 36)
        Me.ToolStripLabelNavigatePosition.Text = "0 of 0"
        Me.ToolStripLabelNavigatePosition.ToolTipText = "Current item of total item count."
        '
        'ButtonNavigateNext
        '
        Me.ButtonNavigateNext.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ButtonNavigateNext.Enabled = False
        Me.ButtonNavigateNext.Image = My.Resources.Resources.DB_Next
        Me.ButtonNavigateNext.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ButtonNavigateNext.Name = "ButtonNavigateNext"
        Me.ButtonNavigateNext.Size = New System.Drawing.Size(36, 36)
        Me.ButtonNavigateNext.Text = "Next Item"
        '
        'ButtonNavigateLast
        '
        Me.ButtonNavigateLast.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ButtonNavigateLast.Enabled = False
        Me.ButtonNavigateLast.Image = My.Resources.Resources.DB_Last
        Me.ButtonNavigateLast.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ButtonNavigateLast.Name = "ButtonNavigateLast"
        Me.ButtonNavigateLast.Size = New System.Drawing.Size(36, 36)
        Me.ButtonNavigateLast.Text = "Last Item"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 39)
        '
        'ToolStripLabelItemType
        '
        Me.ToolStripLabelItemType.AutoSize = False
        Me.ToolStripLabelItemType.Name = "ToolStripLabelItemType"
        Me.ToolStripLabelItemType.Size = New System.Drawing.Size(200, 36)
        Me.ToolStripLabelItemType.ToolTipText = "Current item type of total item type."
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 39)
        '
        'ToolStripLabelNavigateQuestion
        '
        Me.ToolStripLabelNavigateQuestion.AutoSize = False
        Me.ToolStripLabelNavigateQuestion.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripLabelNavigateQuestion.Name = "ToolStripLabelNavigateQuestion"
        Me.ToolStripLabelNavigateQuestion.Size = New System.Drawing.Size(120, 36)
        Me.ToolStripLabelNavigateQuestion.ToolTipText = "Current active question number of total active questions."
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 39)
        '
        'CommandFont
        '
        Me.CommandFont.Name = "CommandFont"
        '
        'CommandCopyText
        '
        Me.CommandCopyText.Name = "CommandCopyText"
        '
        'CommandCutText
        '
        Me.CommandCutText.Name = "CommandCutText"
        '
        'CommandPasteText
        '
        Me.CommandPasteText.Name = "CommandPasteText"
        '
        'CommandFontBold
        '
        Me.CommandFontBold.Name = "CommandFontBold"
        '
        'CommandFontItalic
        '
        Me.CommandFontItalic.Name = "CommandFontItalic"
        '
        'CommandFontUnderline
        '
        Me.CommandFontUnderline.Name = "CommandFontUnderline"
        '
        'CommandFontSuperscript
        '
        Me.CommandFontSuperscript.Name = "CommandFontSuperscript"
        '
        'CommandFontSubscript
        '
        Me.CommandFontSubscript.Name = "CommandFontSubscript"
        '
        'CommandFontClear
        '
        Me.CommandFontClear.Name = "CommandFontClear"
        '
        'CommandFontColor
        '
        Me.CommandFontColor.Name = "CommandFontColor"
        '
        'CommandMoveUp
        '
        Me.CommandMoveUp.Name = "CommandMoveUp"
        '
        'CommandMoveDown
        '
        Me.CommandMoveDown.Name = "CommandMoveDown"
        '
        'CommandDeleteItem
        '
        Me.CommandDeleteItem.Name = "CommandDeleteItem"
        '
        'CommandCutItem
        '
        Me.CommandCutItem.Name = "CommandCutItem"
        '
        'CommandCopyItem
        '
        Me.CommandCopyItem.Name = "CommandCopyItem"
        '
        'CommandPasteItem
        '
        Me.CommandPasteItem.Name = "CommandPasteItem"
        '
        'CommandRandomize
        '
        Me.CommandRandomize.Name = "CommandRandomize"
        '
        'CommandFind
        '
        Me.CommandFind.Name = "CommandFind"
        '
        'CommandSpelling
        '
        Me.CommandSpelling.Name = "CommandSpelling"
        '
        'CommandThesaurus
        '
        Me.CommandThesaurus.Name = "CommandThesaurus"
        '
        'CommandFontGlobal
        '
        Me.CommandFontGlobal.Name = "CommandFontGlobal"
        '
        'CommandQuickSymbols
        '
        Me.CommandQuickSymbols.Name = "CommandQuickSymbols"
        '
        'CommandCharacterMap
        '
        Me.CommandCharacterMap.Name = "CommandCharacterMap"
        '
        'CommandDesignEdit
        '
        Me.CommandDesignEdit.Name = "CommandDesignEdit"
        '
        'CommandSymbols
        '
        Me.CommandSymbols.Name = "CommandSymbols"
        '
        'CommandPasteDropDown
        '
        Me.CommandPasteDropDown.Name = "CommandPasteDropDown"
        '
        'CommandPasteTextUnformatted
        '
        Me.CommandPasteTextUnformatted.Name = "CommandPasteTextUnformatted"
        '
        'UDesignView
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.Controls.Add(Me.PanelItemsBase)
        Me.Controls.Add(Me.DockSite2)
        Me.Controls.Add(Me.DockSite1)
        Me.Controls.Add(Me.DockSite3)
        Me.Controls.Add(Me.DockSite4)
        Me.Controls.Add(Me.DockSite5)
        Me.Controls.Add(Me.DockSite6)
        Me.Controls.Add(Me.DockSite7)
        Me.Controls.Add(Me.DockSite8)
        Me.DoubleBuffered = True
        Me.Name = "UDesignView"
        Me.Size = New System.Drawing.Size(1059, 533)
        Me.DockSite1.ResumeLayout(False)
        CType(Me.Bar2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Bar2.ResumeLayout(False)
        Me.PanelDockContainer2.ResumeLayout(False)
        Me.PanelEx2.ResumeLayout(False)
        CType(Me.TreeViewDesignItems, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DockSite2.ResumeLayout(False)
        CType(Me.Bar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Bar1.ResumeLayout(False)
        Me.PanelDockContainer1.ResumeLayout(False)
        Me.PanelEx1.ResumeLayout(False)
        Me.PanelEx3.ResumeLayout(False)
        Me.PanelEx3.PerformLayout()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.PanelItemsBase.ResumeLayout(False)
        Me.PanelItemsBase.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
End Namespace
