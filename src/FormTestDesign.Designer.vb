Namespace ZallaLor.ValraVo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormTestDesign
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing Then
                If components IsNot Nothing Then
                    components.Dispose()
                End If
                If Me._filterCategories IsNot Nothing Then
                    Me._filterCategories.Dispose()
                End If
                If Me._filterLevels IsNot Nothing Then
                    Me._filterLevels.Dispose()
                End If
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormTestDesign))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.LabelTip = New System.Windows.Forms.Label()
        Me.ButtonOk = New System.Windows.Forms.Button()
        Me.ButtonCancel = New System.Windows.Forms.Button()
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx()
        Me.RibbonBar2 = New DevComponents.DotNetBar.RibbonBar()
        Me.LabelItemTotalMarks = New DevComponents.DotNetBar.LabelItem()
        Me.RibbonBar4 = New DevComponents.DotNetBar.RibbonBar()
        Me.ButtonItemFilter = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItemSort = New DevComponents.DotNetBar.ButtonItem()
        Me.RibbonBar3 = New DevComponents.DotNetBar.RibbonBar()
        Me.ButtonItemFillDown = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItemFillUp = New DevComponents.DotNetBar.ButtonItem()
        Me.RibbonBar1 = New DevComponents.DotNetBar.RibbonBar()
        Me.ButtonItemActivateAll = New DevComponents.DotNetBar.ButtonItem()
        Me.ItemContainer1 = New DevComponents.DotNetBar.ItemContainer()
        Me.ButtonItemDeactivateAll = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItemActivateDesignItems = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem3 = New DevComponents.DotNetBar.ButtonItem()
        Me.PanelEx2 = New DevComponents.DotNetBar.PanelEx()
        Me.DataGridViewX1 = New DevComponents.DotNetBar.Controls.DataGridViewX()
        Me.ButtonItem1 = New DevComponents.DotNetBar.ButtonItem()
        Me.MySuperTooltip1 = New MySuperTooltip()
        Me.Active = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.ItemNumber = New DevComponents.DotNetBar.Controls.DataGridViewIntegerInputColumn()
        Me.QuestionNumber = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ItemType = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Marks = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Level = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Category = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HasPicture = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Question = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IsQuestion = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.IsSample = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.FilterShow = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.OriginalItemNumber = New DevComponents.DotNetBar.Controls.DataGridViewIntegerInputColumn()
        Me.IsNumberingRestart = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Index = New DevComponents.DotNetBar.Controls.DataGridViewIntegerInputColumn()
        Me.Panel1.SuspendLayout()
        Me.PanelEx1.SuspendLayout()
        Me.PanelEx2.SuspendLayout()
        CType(Me.DataGridViewX1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.LabelTip)
        Me.Panel1.Controls.Add(Me.ButtonOk)
        Me.Panel1.Controls.Add(Me.ButtonCancel)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 350)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(734, 60)
        Me.Panel1.TabIndex = 3
        '
        'LabelTip
        '
        Me.LabelTip.AutoSize = True
        Me.LabelTip.Location = New System.Drawing.Point(12, 27)
        Me.LabelTip.Name = "LabelTip"
        Me.LabelTip.Size = New System.Drawing.Size(433, 13)
        Me.LabelTip.TabIndex = 2
        Me.LabelTip.Text = "Tip: Cells with white background can be edited or filled. Use Enter key to confirm" & _
            " cell edits."
        '
        'ButtonOk
        '
        Me.ButtonOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.ButtonOk.Location = New System.Drawing.Point(566, 22)
        Me.ButtonOk.Name = "ButtonOk"
        Me.ButtonOk.Size = New System.Drawing.Size(75, 23)
        Me.MySuperTooltip1.SetSuperTooltip(Me.ButtonOk, New DevComponents.DotNetBar.SuperTooltipInfo("Apply", "<a href=""Header"">Click here </a>for more help.", "Close the design editor and apply changes to the current test.", Nothing, CType(resources.GetObject("ButtonOk.SuperTooltip"), System.Drawing.Image), CType(18, DevComponents.DotNetBar.eTooltipColor), True, False, New System.Drawing.Size(0, 0)))
        Me.ButtonOk.TabIndex = 1
        Me.ButtonOk.Text = "A&pply"
        Me.ButtonOk.UseVisualStyleBackColor = True
        '
        'ButtonCancel
        '
        Me.ButtonCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonCancel.Location = New System.Drawing.Point(647, 22)
        Me.ButtonCancel.Name = "ButtonCancel"
        Me.ButtonCancel.Size = New System.Drawing.Size(75, 23)
        Me.MySuperTooltip1.SetSuperTooltip(Me.ButtonCancel, New DevComponents.DotNetBar.SuperTooltipInfo("Cancel", "<a href=""Header"">Click here </a>for more help.", "Cancel changes to the test items and close the design editor.", Nothing, CType(resources.GetObject("ButtonCancel.SuperTooltip"), System.Drawing.Image), CType(18, DevComponents.DotNetBar.eTooltipColor), True, False, New System.Drawing.Size(0, 0)))
        Me.ButtonCancel.TabIndex = 0
        Me.ButtonCancel.Text = "Cancel"
        Me.ButtonCancel.UseVisualStyleBackColor = True
        '
        'PanelEx1
        '
        Me.PanelEx1.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx1.Controls.Add(Me.RibbonBar2)
        Me.PanelEx1.Controls.Add(Me.RibbonBar4)
        Me.PanelEx1.Controls.Add(Me.RibbonBar3)
        Me.PanelEx1.Controls.Add(Me.RibbonBar1)
        Me.PanelEx1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelEx1.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Padding = New System.Windows.Forms.Padding(2)
        Me.PanelEx1.Size = New System.Drawing.Size(734, 79)
        Me.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx1.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx1.Style.GradientAngle = 90
        Me.PanelEx1.TabIndex = 4
        '
        'RibbonBar2
        '
        Me.RibbonBar2.AlwaysDisplayKeyAccelerators = True
        Me.RibbonBar2.AutoOverflowEnabled = True
        '
        '
        '
        Me.RibbonBar2.BackgroundMouseOverStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.RibbonBar2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonBar2.ContainerControlProcessDialogKey = True
        Me.RibbonBar2.Dock = System.Windows.Forms.DockStyle.Left
        Me.RibbonBar2.HorizontalItemAlignment = DevComponents.DotNetBar.eHorizontalItemsAlignment.Center
        Me.RibbonBar2.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.LabelItemTotalMarks})
        Me.RibbonBar2.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAB39962FC1F"
        Me.RibbonBar2.Location = New System.Drawing.Point(418, 2)
        Me.RibbonBar2.MinimumSize = New System.Drawing.Size(100, 0)
        Me.RibbonBar2.Name = "RibbonBar2"
        Me.RibbonBar2.Size = New System.Drawing.Size(110, 75)
        Me.RibbonBar2.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.RibbonBar2.TabIndex = 1
        Me.RibbonBar2.Text = "Info"
        '
        '
        '
        Me.RibbonBar2.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.RibbonBar2.TitleStyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonBar2.TitleVisible = False
        Me.RibbonBar2.VerticalItemAlignment = DevComponents.DotNetBar.eVerticalItemsAlignment.Middle
        '
        'LabelItemTotalMarks
        '
        Me.LabelItemTotalMarks.CanCustomize = False
        Me.LabelItemTotalMarks.Name = "LabelItemTotalMarks"
        Me.LabelItemTotalMarks.PaddingBottom = 4
        Me.LabelItemTotalMarks.PaddingLeft = 4
        Me.LabelItemTotalMarks.PaddingRight = 4
        Me.LabelItemTotalMarks.PaddingTop = 4
        Me.LabelItemTotalMarks.Stretch = True
        Me.MySuperTooltip1.SetSuperTooltip(Me.LabelItemTotalMarks, New DevComponents.DotNetBar.SuperTooltipInfo("Total Marks", "<a href=""Header"">Click here </a>for more help.", "The total marks of all active items.", Nothing, CType(resources.GetObject("LabelItemTotalMarks.SuperTooltip"), System.Drawing.Image), CType(18, DevComponents.DotNetBar.eTooltipColor), True, False, New System.Drawing.Size(0, 0)))
        Me.LabelItemTotalMarks.Text = "Total Marks: 0"
        Me.LabelItemTotalMarks.TextAlignment = System.Drawing.StringAlignment.Center
        Me.LabelItemTotalMarks.Width = 100
        '
        'RibbonBar4
        '
        Me.RibbonBar4.AlwaysDisplayKeyAccelerators = True
        Me.RibbonBar4.AutoOverflowEnabled = True
        '
        '
        '
        Me.RibbonBar4.BackgroundMouseOverStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.RibbonBar4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonBar4.ContainerControlProcessDialogKey = True
        Me.RibbonBar4.Dock = System.Windows.Forms.DockStyle.Left
        Me.RibbonBar4.HorizontalItemAlignment = DevComponents.DotNetBar.eHorizontalItemsAlignment.Center
        Me.RibbonBar4.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItemFilter, Me.ButtonItemSort})
        Me.RibbonBar4.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAB39962FC1F"
        Me.RibbonBar4.Location = New System.Drawing.Point(328, 2)
        Me.RibbonBar4.Name = "RibbonBar4"
        Me.RibbonBar4.Size = New System.Drawing.Size(90, 75)
        Me.RibbonBar4.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.RibbonBar4.TabIndex = 3
        Me.RibbonBar4.Text = "Filter"
        '
        '
        '
        Me.RibbonBar4.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.RibbonBar4.TitleStyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonBar4.TitleVisible = False
        '
        'ButtonItemFilter
        '
        Me.ButtonItemFilter.BeginGroup = True
        Me.ButtonItemFilter.FixedSize = New System.Drawing.Size(0, 100)
        Me.ButtonItemFilter.Image = My.Resources.Resources.Filter32
        Me.ButtonItemFilter.ImagePaddingVertical = 23
        Me.ButtonItemFilter.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonItemFilter.Name = "ButtonItemFilter"
        Me.ButtonItemFilter.SubItemsExpandWidth = 14
        Me.MySuperTooltip1.SetSuperTooltip(Me.ButtonItemFilter, New DevComponents.DotNetBar.SuperTooltipInfo("Filter", "<a href=""Header"">Click here </a>for more help.", "Activate a specific number or percentage of items according to level and category. ", Nothing, CType(resources.GetObject("ButtonItemFilter.SuperTooltip"), System.Drawing.Image), CType(18, DevComponents.DotNetBar.eTooltipColor), True, False, New System.Drawing.Size(0, 0)))
        Me.ButtonItemFilter.Text = "&Filter"
        '
        'ButtonItemSort
        '
        Me.ButtonItemSort.Image = My.Resources.Resources.Sort
        Me.ButtonItemSort.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonItemSort.Name = "ButtonItemSort"
        Me.ButtonItemSort.SubItemsExpandWidth = 14
        Me.ButtonItemSort.Text = "&Sort"
        '
        'RibbonBar3
        '
        Me.RibbonBar3.AlwaysDisplayKeyAccelerators = True
        Me.RibbonBar3.AutoOverflowEnabled = True
        '
        '
        '
        Me.RibbonBar3.BackgroundMouseOverStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.RibbonBar3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonBar3.ContainerControlProcessDialogKey = True
        Me.RibbonBar3.Dock = System.Windows.Forms.DockStyle.Left
        Me.RibbonBar3.HorizontalItemAlignment = DevComponents.DotNetBar.eHorizontalItemsAlignment.Center
        Me.RibbonBar3.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItemFillDown, Me.ButtonItemFillUp})
        Me.RibbonBar3.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAB39962FC1F"
        Me.RibbonBar3.Location = New System.Drawing.Point(223, 2)
        Me.RibbonBar3.Name = "RibbonBar3"
        Me.RibbonBar3.Size = New System.Drawing.Size(105, 75)
        Me.RibbonBar3.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.RibbonBar3.TabIndex = 2
        Me.RibbonBar3.Text = "Fill"
        '
        '
        '
        Me.RibbonBar3.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.RibbonBar3.TitleStyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonBar3.TitleVisible = False
        '
        'ButtonItemFillDown
        '
        Me.ButtonItemFillDown.BeginGroup = True
        Me.ButtonItemFillDown.Image = My.Resources.Resources.Fill_Down
        Me.ButtonItemFillDown.ImagePaddingVertical = 23
        Me.ButtonItemFillDown.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonItemFillDown.Name = "ButtonItemFillDown"
        Me.ButtonItemFillDown.RibbonWordWrap = False
        Me.ButtonItemFillDown.SubItemsExpandWidth = 14
        Me.MySuperTooltip1.SetSuperTooltip(Me.ButtonItemFillDown, New DevComponents.DotNetBar.SuperTooltipInfo("Fill Down", "<a href=""Header"">Click here </a>for more help.", "Continue a selected value to selected cells below the selected value. Applies to Acti" & _
                    "ve, Marks, Level, and Category values.", Nothing, CType(resources.GetObject("ButtonItemFillDown.SuperTooltip"), System.Drawing.Image), CType(18, DevComponents.DotNetBar.eTooltipColor), True, False, New System.Drawing.Size(0, 0)))
        Me.ButtonItemFillDown.Text = "Fill Do&wn"
        '
        'ButtonItemFillUp
        '
        Me.ButtonItemFillUp.Image = My.Resources.Resources.Fill_Up
        Me.ButtonItemFillUp.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonItemFillUp.Name = "ButtonItemFillUp"
        Me.ButtonItemFillUp.RibbonWordWrap = False
        Me.ButtonItemFillUp.SubItemsExpandWidth = 14
        Me.MySuperTooltip1.SetSuperTooltip(Me.ButtonItemFillUp, New DevComponents.DotNetBar.SuperTooltipInfo("Fill Up", "<a href=""Header"">Click here </a>for more help.", "Continue a selected value to all selected cells above the selected value. Applies to" & _
                    " Active, Marks, Level, and Category values.", Nothing, CType(resources.GetObject("ButtonItemFillUp.SuperTooltip"), System.Drawing.Image), CType(18, DevComponents.DotNetBar.eTooltipColor), True, False, New System.Drawing.Size(0, 0)))
        Me.ButtonItemFillUp.Text = "Fill &Up"
        '
        'RibbonBar1
        '
        Me.RibbonBar1.AlwaysDisplayKeyAccelerators = True
        Me.RibbonBar1.AutoOverflowEnabled = True
        '
        '
        '
        Me.RibbonBar1.BackgroundMouseOverStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.RibbonBar1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonBar1.ContainerControlProcessDialogKey = True
        Me.RibbonBar1.Dock = System.Windows.Forms.DockStyle.Left
        Me.RibbonBar1.HorizontalItemAlignment = DevComponents.DotNetBar.eHorizontalItemsAlignment.Center
        Me.RibbonBar1.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItemActivateAll, Me.ItemContainer1})
        Me.RibbonBar1.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAB39962FC1F"
        Me.RibbonBar1.Location = New System.Drawing.Point(2, 2)
        Me.RibbonBar1.Name = "RibbonBar1"
        Me.RibbonBar1.Size = New System.Drawing.Size(221, 75)
        Me.RibbonBar1.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.RibbonBar1.TabIndex = 0
        Me.RibbonBar1.Text = "Activation"
        '
        '
        '
        Me.RibbonBar1.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.RibbonBar1.TitleStyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonBar1.TitleVisible = False
        '
        'ButtonItemActivateAll
        '
        Me.ButtonItemActivateAll.Image = My.Resources.Resources.SelectAll32
        Me.ButtonItemActivateAll.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonItemActivateAll.Name = "ButtonItemActivateAll"
        Me.ButtonItemActivateAll.RibbonWordWrap = False
        Me.ButtonItemActivateAll.SubItemsExpandWidth = 14
        Me.MySuperTooltip1.SetSuperTooltip(Me.ButtonItemActivateAll, New DevComponents.DotNetBar.SuperTooltipInfo("Activate All", "<a href=""Header"">Click here </a>for more help.", "Activate all items.", Nothing, CType(resources.GetObject("ButtonItemActivateAll.SuperTooltip"), System.Drawing.Image), CType(18, DevComponents.DotNetBar.eTooltipColor), True, False, New System.Drawing.Size(0, 0)))
        Me.ButtonItemActivateAll.Text = "&Activate All"
        '
        'ItemContainer1
        '
        '
        '
        '
        Me.ItemContainer1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer1.LayoutOrientation = DevComponents.DotNetBar.eOrientation.Vertical
        Me.ItemContainer1.Name = "ItemContainer1"
        Me.ItemContainer1.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItemDeactivateAll, Me.ButtonItemActivateDesignItems, Me.ButtonItem3})
        '
        '
        '
        Me.ItemContainer1.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'ButtonItemDeactivateAll
        '
        Me.ButtonItemDeactivateAll.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItemDeactivateAll.Image = My.Resources.Resources.unselect_all
        Me.ButtonItemDeactivateAll.Name = "ButtonItemDeactivateAll"
        Me.ButtonItemDeactivateAll.RibbonWordWrap = False
        Me.ButtonItemDeactivateAll.SubItemsExpandWidth = 14
        Me.MySuperTooltip1.SetSuperTooltip(Me.ButtonItemDeactivateAll, New DevComponents.DotNetBar.SuperTooltipInfo("Deactivate All", "<a href=""Header"">Click here </a>for more help.", "Deactivate all items.", Nothing, CType(resources.GetObject("ButtonItemDeactivateAll.SuperTooltip"), System.Drawing.Image), CType(18, DevComponents.DotNetBar.eTooltipColor), True, False, New System.Drawing.Size(0, 0)))
        Me.ButtonItemDeactivateAll.Text = "&Deactivate All"
        '
        'ButtonItemActivateDesignItems
        '
        Me.ButtonItemActivateDesignItems.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItemActivateDesignItems.Image = My.Resources.Resources.Select_Design_Items
        Me.ButtonItemActivateDesignItems.Name = "ButtonItemActivateDesignItems"
        Me.ButtonItemActivateDesignItems.Text = "A&ctivate Design Items"
        '
        'ButtonItem3
        '
        Me.ButtonItem3.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem3.Image = My.Resources.Resources.Deselect_Design_Items
        Me.ButtonItem3.Name = "ButtonItem3"
        Me.ButtonItem3.Text = "D&eactivate Design Items"
        '
        'PanelEx2
        '
        Me.PanelEx2.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx2.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx2.Controls.Add(Me.DataGridViewX1)
        Me.PanelEx2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx2.Location = New System.Drawing.Point(0, 79)
        Me.PanelEx2.Name = "PanelEx2"
        Me.PanelEx2.Padding = New System.Windows.Forms.Padding(1, 0, 1, 1)
        Me.PanelEx2.Size = New System.Drawing.Size(734, 271)
        Me.PanelEx2.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx2.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx2.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx2.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx2.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx2.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx2.Style.GradientAngle = 90
        Me.PanelEx2.TabIndex = 5
        '
        'DataGridViewX1
        '
        Me.DataGridViewX1.AllowUserToAddRows = False
        Me.DataGridViewX1.AllowUserToDeleteRows = False
        Me.DataGridViewX1.BackgroundColor = System.Drawing.Color.Gainsboro
        Me.DataGridViewX1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGridViewX1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGridViewX1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Active, Me.ItemNumber, Me.QuestionNumber, Me.ItemType, Me.Marks, Me.Level, Me.Category, Me.HasPicture, Me.Question, Me.IsQuestion, Me.IsSample, Me.FilterShow, Me.OriginalItemNumber, Me.IsNumberingRestart, Me.Index})
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewX1.DefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridViewX1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridViewX1.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DataGridViewX1.Location = New System.Drawing.Point(1, 0)
        Me.DataGridViewX1.Name = "DataGridViewX1"
        Me.DataGridViewX1.Size = New System.Drawing.Size(732, 270)
        Me.DataGridViewX1.TabIndex = 1
        '
        'ButtonItem1
        '
        Me.ButtonItem1.Name = "ButtonItem1"
        Me.ButtonItem1.SubItemsExpandWidth = 14
        Me.ButtonItem1.Text = "ButtonItem1"
        '
        'MySuperTooltip1
        '
        Me.MySuperTooltip1.CheckTooltipPosition = False
        Me.MySuperTooltip1.DelayTooltipHideDuration = 500
        Me.MySuperTooltip1.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAB39962FC1F"
        Me.MySuperTooltip1.PositionBelowControl = False
        '
        'Active
        '
        Me.Active.HeaderText = "Active"
        Me.Active.MinimumWidth = 70
        Me.Active.Name = "Active"
        Me.Active.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Active.Width = 70
        '
        'ItemNumber
        '
        '
        '
        '
        Me.ItemNumber.BackgroundStyle.BackColor = System.Drawing.SystemColors.Window
        Me.ItemNumber.BackgroundStyle.Class = "DataGridViewNumericBorder"
        Me.ItemNumber.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemNumber.BackgroundStyle.TextColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.ItemNumber.DefaultCellStyle = DataGridViewCellStyle2
        Me.ItemNumber.HeaderText = "Item"
        Me.ItemNumber.InputHorizontalAlignment = DevComponents.Editors.eHorizontalAlignment.Left
        Me.ItemNumber.MinimumWidth = 60
        Me.ItemNumber.Name = "ItemNumber"
        Me.ItemNumber.ReadOnly = True
        Me.ItemNumber.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.ItemNumber.Width = 60
        '
        'QuestionNumber
        '
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.QuestionNumber.DefaultCellStyle = DataGridViewCellStyle3
        Me.QuestionNumber.HeaderText = "Number"
        Me.QuestionNumber.MinimumWidth = 90
        Me.QuestionNumber.Name = "QuestionNumber"
        Me.QuestionNumber.ReadOnly = True
        Me.QuestionNumber.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.QuestionNumber.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.QuestionNumber.Width = 90
        '
        'ItemType
        '
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.ItemType.DefaultCellStyle = DataGridViewCellStyle4
        Me.ItemType.HeaderText = "Type"
        Me.ItemType.MinimumWidth = 150
        Me.ItemType.Name = "ItemType"
        Me.ItemType.ReadOnly = True
        Me.ItemType.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ItemType.Width = 150
        '
        'Marks
        '
        Me.Marks.HeaderText = "Marks"
        Me.Marks.MinimumWidth = 70
        Me.Marks.Name = "Marks"
        Me.Marks.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Marks.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Marks.Width = 70
        '
        'Level
        '
        Me.Level.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Level.HeaderText = "Level"
        Me.Level.MinimumWidth = 70
        Me.Level.Name = "Level"
        Me.Level.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Level.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Level.Width = 70
        '
        'Category
        '
        Me.Category.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Category.HeaderText = "Category"
        Me.Category.MinimumWidth = 70
        Me.Category.Name = "Category"
        Me.Category.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Category.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Category.Width = 70
        '
        'HasPicture
        '
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.HasPicture.DefaultCellStyle = DataGridViewCellStyle5
        Me.HasPicture.HeaderText = "Picture"
        Me.HasPicture.MinimumWidth = 70
        Me.HasPicture.Name = "HasPicture"
        Me.HasPicture.ReadOnly = True
        Me.HasPicture.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.HasPicture.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.HasPicture.Width = 70
        '
        'Question
        '
        Me.Question.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Question.DefaultCellStyle = DataGridViewCellStyle6
        Me.Question.HeaderText = "Question"
        Me.Question.MinimumWidth = 200
        Me.Question.Name = "Question"
        Me.Question.ReadOnly = True
        Me.Question.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Question.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Question.Width = 200
        '
        'IsQuestion
        '
        Me.IsQuestion.HeaderText = "IsQuestion"
        Me.IsQuestion.Name = "IsQuestion"
        Me.IsQuestion.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.IsQuestion.Visible = False
        Me.IsQuestion.Width = 82
        '
        'IsSample
        '
        Me.IsSample.HeaderText = "IsSample"
        Me.IsSample.Name = "IsSample"
        Me.IsSample.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.IsSample.Visible = False
        Me.IsSample.Width = 75
        '
        'FilterShow
        '
        Me.FilterShow.HeaderText = "FilterShow"
        Me.FilterShow.Name = "FilterShow"
        Me.FilterShow.Visible = False
        '
        'OriginalItemNumber
        '
        '
        '
        '
        Me.OriginalItemNumber.BackgroundStyle.Class = "DataGridViewNumericBorder"
        Me.OriginalItemNumber.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.OriginalItemNumber.HeaderText = "OriginalItemNumber"
        Me.OriginalItemNumber.Name = "OriginalItemNumber"
        Me.OriginalItemNumber.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.OriginalItemNumber.Visible = False
        '
        'IsNumberingRestart
        '
        Me.IsNumberingRestart.HeaderText = "IsNumberingRestart"
        Me.IsNumberingRestart.Name = "IsNumberingRestart"
        Me.IsNumberingRestart.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.IsNumberingRestart.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.IsNumberingRestart.Visible = False
        '
        'Index
        '
        '
        '
        '
        Me.Index.BackgroundStyle.Class = "DataGridViewNumericBorder"
        Me.Index.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Index.HeaderText = "Index"
        Me.Index.Name = "Index"
        Me.Index.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Index.Visible = False
        '
        'FormTestDesign
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.ButtonCancel
        Me.ClientSize = New System.Drawing.Size(734, 410)
        Me.Controls.Add(Me.PanelEx2)
        Me.Controls.Add(Me.PanelEx1)
        Me.Controls.Add(Me.Panel1)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(500, 300)
        Me.Name = "FormTestDesign"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Design Edit"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.PanelEx1.ResumeLayout(False)
        Me.PanelEx2.ResumeLayout(False)
        CType(Me.DataGridViewX1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ButtonOk As System.Windows.Forms.Button
    Friend WithEvents ButtonCancel As System.Windows.Forms.Button
    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents RibbonBar1 As DevComponents.DotNetBar.RibbonBar
    Friend WithEvents PanelEx2 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents ButtonItemActivateAll As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItemDeactivateAll As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents RibbonBar2 As DevComponents.DotNetBar.RibbonBar
    Friend WithEvents LabelItemTotalMarks As DevComponents.DotNetBar.LabelItem
    Friend WithEvents RibbonBar3 As DevComponents.DotNetBar.RibbonBar
    Friend WithEvents ButtonItemFillDown As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItemFillUp As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents RibbonBar4 As DevComponents.DotNetBar.RibbonBar
    Friend WithEvents ButtonItemFilter As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents LabelTip As System.Windows.Forms.Label
    Friend WithEvents MySuperTooltip1 As MySuperTooltip
    Friend WithEvents DataGridViewX1 As DevComponents.DotNetBar.Controls.DataGridViewX
    Friend WithEvents ButtonItem1 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ItemContainer1 As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents ButtonItemActivateDesignItems As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem3 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItemSort As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents Active As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents ItemNumber As DevComponents.DotNetBar.Controls.DataGridViewIntegerInputColumn
    Friend WithEvents QuestionNumber As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Marks As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Level As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Category As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HasPicture As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Question As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IsQuestion As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents IsSample As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents FilterShow As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents OriginalItemNumber As DevComponents.DotNetBar.Controls.DataGridViewIntegerInputColumn
    Friend WithEvents IsNumberingRestart As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Index As DevComponents.DotNetBar.Controls.DataGridViewIntegerInputColumn
End Class
End Namespace
