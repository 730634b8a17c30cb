' A small stand-in for the DevComponents.DotNetBar library (and DotNetBar.Rendering), written from
' the project's callers: only the members src/ uses, on plain WinForms controls. Style members are
' plain properties that do nothing.
Imports System.Collections.ObjectModel
Imports System.ComponentModel

Namespace DevComponents.DotNetBar

#Region " Style values "
    Public Enum eBorderSide : None : Top : End Enum
    Public Enum eBorderType : None : Etched : SingleLine : End Enum
    Public Enum eButtonColor : Blue : BlueOrb : BlueWithBackground : Flat : Magenta : Office2007WithBackground : OrangeWithBackground : End Enum
    Public Enum eButtonStyle : [Default] : ImageAndText : End Enum
    Public Enum eColorSchemePart : None : BarBackground : BarDockedBorder : ItemText : PanelBackground : PanelBackground2 : PanelBorder : PanelText : End Enum
    Public Enum eCornerType : [Default] : Square : End Enum
    Public Enum eDotNetBarStyle : Office2003 : Office2007 : Metro : StyleManagerControlled : VS2005 : End Enum
    Public Enum eGrabHandleStyle : None : Caption : End Enum
    Public Enum eHorizontalItemsAlignment : Left : Center : End Enum
    Public Enum eImagePosition : Left : Right : Top : End Enum
    Public Enum eLayoutType : Toolbar : DockContainer : End Enum
    Public Enum eOrientation : Horizontal : Vertical : End Enum
    Public Enum eShortcut : None : CtrlA : CtrlC : CtrlV : CtrlX : CtrlY : CtrlZ : Del : F1 : Ins : End Enum
    Public Enum eSuperTabStyle : Office2007 : WinMediaPlayer12 : End Enum
    Public Enum eTooltipColor : [Default] : Gray : Lemon : Office2003 : Office2007 : SunkenLight : System : Yellow : End Enum
    Public Enum eVerticalItemsAlignment : Top : Middle : End Enum

    Public Class ColorEx
        Public Property Color As Color
        Public Property ColorSchemePart As eColorSchemePart
    End Class

    Public Class ItemStyle
        Public Property Alignment As StringAlignment
        Public ReadOnly Property BackColor1 As New ColorEx
        Public ReadOnly Property BackColor2 As New ColorEx
        Public Property Border As eBorderType
        Public ReadOnly Property BorderColor As New ColorEx
        Public Property BorderSide As eBorderSide
        Public ReadOnly Property ForeColor As New ColorEx
        Public Property GradientAngle As Integer
    End Class

    ''' <summary>Font and TextColor are applied by AdvTree nodes; the rest is styling.</summary>
    Public Class ElementStyle
        Public Property BackColor As Color
        Public Property BorderColorSchemePart As eColorSchemePart
        Public Property [Class] As String
        Public Property CornerType As eCornerType
        Public Property Font As Font
        Public Property Name As String
        Public Property TextColor As Color
    End Class

    Public Class RoundRectangleShapeDescriptor
        ''' <summary>
        ''' cornerSize is ignored, so nothing gets rounded corners here; the library's descriptor
        ''' keeps it as the corner size of the button shape.
        ''' </summary>
        Public Sub New(cornerSize As Integer)
        End Sub
    End Class
#End Region

#Region " Plain controls "
    Public Class PanelEx
        Inherits Panel
        Public Property CanvasColor As Color
        Public Property ColorSchemeStyle As eDotNetBarStyle
        Public ReadOnly Property Style As New ItemStyle

        Protected Overrides Function CreateControlsInstance() As Control.ControlCollection
            Return New FillFirstCollection(Me)
        End Function

        ''' <summary>
        ''' Mono loads a control while adding it, before docking it, so an editor would read its
        ''' designer size in Load; a filling child gets the panel's size first, as in .NET.
        ''' </summary>
        Private Class FillFirstCollection
            Inherits Control.ControlCollection

            Public Sub New(ByVal owner As Control)
                MyBase.New(owner)
            End Sub

            Public Overrides Sub Add(ByVal value As Control)
                If value IsNot Nothing AndAlso value.Dock = DockStyle.Fill Then value.Bounds = Owner.DisplayRectangle
                MyBase.Add(value)
            End Sub
        End Class
    End Class

    Public Class LabelX
        Inherits Label
        Public ReadOnly Property BackgroundStyle As New ElementStyle
        Public Property Style As eDotNetBarStyle
        Public Property TextAlignment As StringAlignment
        Public Property TextLineAlignment As StringAlignment
        Public Property WordWrap As Boolean
    End Class

    ''' <summary>
    ''' A Button. With AutoCheckOnClick a click toggles Checked before Click is raised; PressedImage
    ''' shows while Checked, Image otherwise.
    ''' </summary>
    Public Class ButtonX
        Inherits Button
        Private Shared ReadOnly Tips As New ToolTip
        Private _image, _pressedImage As Image
        Private _checked As Boolean
        Private _tooltip As String

        Public Property AutoCheckOnClick As Boolean
        Public Property CallBasePaintBackground As Boolean
        Public Property ColorTable As eButtonColor
        Public Property FocusCuesEnabled As Boolean
        Public Property ImagePosition As eImagePosition
        Public Property Shape As RoundRectangleShapeDescriptor
        Public Property ShowSubItems As Boolean
        Public Property Style As eDotNetBarStyle

        Public Shadows Property Image As Image
            Get
                Return _image
            End Get
            Set(value As Image)
                _image = value
                ShowImage()
            End Set
        End Property

        Public Property PressedImage As Image
            Get
                Return _pressedImage
            End Get
            Set(value As Image)
                _pressedImage = value
                ShowImage()
            End Set
        End Property

        Public Property Checked As Boolean
            Get
                Return _checked
            End Get
            Set(value As Boolean)
                _checked = value
                ShowImage()
            End Set
        End Property

        Public Property Tooltip As String
            Get
                Return _tooltip
            End Get
            Set(value As String)
                _tooltip = value
                Tips.SetToolTip(Me, value)
            End Set
        End Property

        Private Sub ShowImage()
            If _checked AndAlso _pressedImage IsNot Nothing Then
                MyBase.Image = _pressedImage
            Else
                MyBase.Image = _image
            End If
            Invalidate()
        End Sub

        ' A checked button is drawn pressed, sunken and shaded, whatever its images.
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            If Not _checked Then Return
            Using shade As New SolidBrush(Color.FromArgb(96, SystemColors.Highlight))
                e.Graphics.FillRectangle(shade, ClientRectangle)
            End Using
            ControlPaint.DrawBorder3D(e.Graphics, ClientRectangle, Border3DStyle.Sunken)
        End Sub

        Protected Overrides Sub OnClick(e As EventArgs)
            If AutoCheckOnClick Then Checked = Not Checked
            MyBase.OnClick(e)
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing AndAlso _tooltip IsNot Nothing Then Tips.SetToolTip(Me, Nothing)
            MyBase.Dispose(disposing)
        End Sub
    End Class

    ''' <summary>A click opens a ColorDialog; the chosen colour is painted into the image.</summary>
    Public Class ColorPickerButton
        Inherits ButtonX
        Private _selectedColor As Color
        Public Event SelectedColorChanged As EventHandler
        ''' <summary>
        ''' AutoExpandOnClick is stored only, and every click opens the dialog here; in the library
        ''' it decides whether a click on the button body opens the colour popup or only raises
        ''' Click.
        ''' </summary>
        Public Property AutoExpandOnClick As Boolean
        Public Property SelectedColorImageRectangle As Rectangle

        Public Property SelectedColor As Color
            Get
                Return _selectedColor
            End Get
            Set(value As Color)
                If value = _selectedColor Then Return
                _selectedColor = value
                CType(Me, ButtonBase).Image = Swatch(Image, value, SelectedColorImageRectangle)
                RaiseEvent SelectedColorChanged(Me, EventArgs.Empty)
            End Set
        End Property

        Protected Overrides Sub OnClick(e As EventArgs)
            Dim color As Color = PickColor(Me, SelectedColor)
            If Not color.IsEmpty Then SelectedColor = color
            MyBase.OnClick(e)
        End Sub
    End Class

    Friend Module ColorPicking
        ''' <summary>The colour chosen in a ColorDialog, or Color.Empty when cancelled.</summary>
        Function PickColor(owner As Control, current As Color) As Color
            Using dialog As New ColorDialog
                dialog.Color = current
                dialog.FullOpen = True
                If dialog.ShowDialog(owner.FindForm()) = DialogResult.OK Then Return dialog.Color
                Return Color.Empty
            End Using
        End Function

        ''' <summary>A copy of image (or a blank 16x16) with area, default its bottom 4 rows, filled with color.</summary>
        Function Swatch(image As Image, color As Color, area As Rectangle) As Image
            If image Is Nothing Then image = New Bitmap(16, 16)
            Dim bmp As New Bitmap(image)
            If area.IsEmpty Then area = New Rectangle(0, bmp.Height - 4, bmp.Width, 4)
            Using g As Graphics = Graphics.FromImage(bmp), brush As New SolidBrush(color)
                g.FillRectangle(brush, area)
            End Using
            Return bmp
        End Function
    End Module
#End Region

#Region " Items and commands "
    ''' <summary>Raises Executed for the item that ran it; Enabled/Checked/Text go to the bound items.</summary>
    Public Class Command
        Inherits Component
        Friend ReadOnly Items As New List(Of BaseItem)
        Private _enabled As Boolean = True
        Private _checked As Boolean
        Private _text As String = ""
        Public Event Executed As EventHandler
        Public Property Name As String

        Public Sub New(container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public Property Enabled As Boolean
            Get
                Return _enabled
            End Get
            Set(value As Boolean)
                _enabled = value
                For Each item As BaseItem In Items
                    item.Enabled = value
                Next
            End Set
        End Property

        Public Property Checked As Boolean
            Get
                Return _checked
            End Get
            Set(value As Boolean)
                _checked = value
                For Each subItem As Object In Items
                    Dim item As ButtonItem = TryCast(subItem, ButtonItem)
                    If item Is Nothing Then Continue For
                    item.Checked = value
                Next
            End Set
        End Property

        Public Property Text As String
            Get
                Return _text
            End Get
            Set(value As String)
                _text = value
                For Each item As BaseItem In Items
                    item.Text = value
                Next
            End Set
        End Property

        Public Sub Execute(sender As Object)
            If _enabled Then RaiseEvent Executed(sender, EventArgs.Empty)
        End Sub
    End Class

    ''' <summary>Items of a Bar, RibbonBar, ItemContainer or SuperTabControl; the owner shows them as they are added.</summary>
    Public Class SubItemsCollection
        Inherits Collection(Of BaseItem)
        Friend Event Changed As EventHandler

        Public Sub AddRange(items As BaseItem())
            For Each item As BaseItem In items
                Add(item)
            Next
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As BaseItem)
            MyBase.InsertItem(index, item)
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub
    End Class

    ''' <summary>
    ''' An item shown by its View control (Nothing for layout-only items). Clicking the view raises
    ''' Click and runs the bound Command with the item as sender.
    ''' </summary>
    Public Class BaseItem
        Friend ReadOnly View As Control
        Private _command As Command
        Private _text As String = ""
        Private _visible As Boolean = True
        Private _enabled As Boolean = True
        Private _width As Integer
        Public Event Click As EventHandler
        Public Property Name As String
        Public Property BeginGroup As Boolean
        Public Property CanCustomize As Boolean
        Public Property Stretch As Boolean
        Public ReadOnly Property SubItems As New SubItemsCollection

        Public Sub New()
        End Sub

        Protected Sub New(view As Control)
            Me.View = view
        End Sub

        Public Property Command As Command
            Get
                Return _command
            End Get
            Set(value As Command)
                If _command IsNot Nothing Then _command.Items.Remove(Me)
                _command = value
                If value Is Nothing Then Return
                value.Items.Add(Me)
                Enabled = value.Enabled
                If TypeOf Me Is ButtonItem Then DirectCast(Me, ButtonItem).Checked = value.Checked
            End Set
        End Property

        Public Property Text As String
            Get
                If View Is Nothing Then Return _text
                Return View.Text
            End Get
            Set(value As String)
                _text = value
                If View IsNot Nothing Then View.Text = value
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value
                If View IsNot Nothing Then View.Visible = value
            End Set
        End Property

        Public Property Enabled As Boolean
            Get
                Return _enabled
            End Get
            Set(value As Boolean)
                _enabled = value
                If View IsNot Nothing Then View.Enabled = value
            End Set
        End Property

        Public Overridable Property Width As Integer
            Get
                If View Is Nothing Then Return _width
                Return View.Width
            End Get
            Set(value As Integer)
                _width = value
                If View Is Nothing Then Return
                View.AutoSize = False
                View.Width = value
            End Set
        End Property

        Protected Overridable Sub OnClick()
            RaiseEvent Click(Me, EventArgs.Empty)
            Execute()
        End Sub

        Protected Sub Execute()
            If _command IsNot Nothing Then _command.Execute(Me)
        End Sub
    End Class

    ''' <summary>A toggle-looking button; Checked shows it pressed (set by a bound Command).</summary>
    Public Class ButtonItem
        Inherits BaseItem
        Private _imagePosition As eImagePosition
        Public Property ButtonStyle As eButtonStyle
        ''' <summary>
        ''' FixedSize is stored only, and the view keeps sizing itself from its text and image,
        ''' where the library holds the button at that size.
        ''' </summary>
        Public Property FixedSize As Size
        Public Property ImagePaddingVertical As Integer
        Public Property RibbonWordWrap As Boolean
        Public Property SubItemsExpandWidth As Integer

        ''' <summary>
        ''' The CheckBox view shows no SubItems, so a ButtonItem with sub-items opens no menu here,
        ''' where the library shows them as a popup.
        ''' </summary>
        Public Sub New()
            MyBase.New(New ItemBox)
            Box.Appearance = Appearance.Button
            Box.AutoCheck = False
            Box.AutoSize = True
            Box.FlatStyle = FlatStyle.Flat
            Box.Margin = New Padding(1)
            Box.TextImageRelation = TextImageRelation.ImageBeforeText
            Box.FlatAppearance.BorderSize = 0
            AddHandler Box.CheckedChanged, AddressOf Box_CheckedChanged
            AddHandler View.Click, AddressOf View_Click
        End Sub

        Private Sub Box_CheckedChanged(sender As Object, e As EventArgs)
            If Box.Checked Then
                Box.BackColor = SystemColors.GradientActiveCaption
            Else
                Box.BackColor = Color.Empty
            End If
        End Sub

        Private Sub View_Click(sender As Object, e As EventArgs)
            OnClick()
        End Sub

        Private ReadOnly Property Box As CheckBox
            Get
                Return DirectCast(View, CheckBox)
            End Get
        End Property

        ''' <summary>Like a bar item, the button takes no focus, so a text box keeps its own.</summary>
        Private Class ItemBox
            Inherits CheckBox
            Public Sub New()
                SetStyle(ControlStyles.Selectable, False)
            End Sub
        End Class

        Public Property Checked As Boolean
            Get
                Return Box.Checked
            End Get
            Set(value As Boolean)
                Box.Checked = value
            End Set
        End Property

        Public Property Image As Image
            Get
                Return Box.Image
            End Get
            Set(value As Image)
                Box.Image = value
            End Set
        End Property

        Public Property ImagePosition As eImagePosition
            Get
                Return _imagePosition
            End Get
            Set(value As eImagePosition)
                _imagePosition = value
                If value = eImagePosition.Top Then
                    Box.TextImageRelation = TextImageRelation.ImageAboveText
                ElseIf value = eImagePosition.Right Then
                    Box.TextImageRelation = TextImageRelation.TextBeforeImage
                Else
                    Box.TextImageRelation = TextImageRelation.ImageBeforeText
                End If
            End Set
        End Property
    End Class

    ''' <summary>Toolbar colour picker: a click opens a ColorDialog, then runs Click and the Command.</summary>
    Public Class ColorPickerDropDown
        Inherits ButtonItem
        Private _selectedColor As Color

        Public Property SelectedColor As Color
            Get
                Return _selectedColor
            End Get
            Set(value As Color)
                _selectedColor = value
                Image = Swatch(Image, value, Rectangle.Empty)
            End Set
        End Property

        Protected Overrides Sub OnClick()
            Dim color As Color = PickColor(View, SelectedColor)
            If color.IsEmpty Then Return
            SelectedColor = color
            MyBase.OnClick()
        End Sub
    End Class

    ''' <summary>Toolbar combo box; a change of selection runs the Command with the item as sender.</summary>
    Public Class ComboBoxItem
        Inherits BaseItem

        Public Sub New()
            MyBase.New(New ComboBox)
            AddHandler Combo.SelectedIndexChanged, AddressOf Combo_SelectedIndexChanged
        End Sub

        Private Sub Combo_SelectedIndexChanged(sender As Object, e As EventArgs)
            Execute()
        End Sub

        Private ReadOnly Property Combo As ComboBox
            Get
                Return DirectCast(View, ComboBox)
            End Get
        End Property

        Public ReadOnly Property Items As ComboBox.ObjectCollection
            Get
                Return Combo.Items
            End Get
        End Property

        Public Property SelectedItem As Object
            Get
                Return Combo.SelectedItem
            End Get
            Set(value As Object)
                Combo.SelectedItem = value
            End Set
        End Property
    End Class

    Public Class LabelItem
        Inherits BaseItem
        ''' <summary>
        ''' These paddings and TextAlignment are stored only, and the label keeps its 4-pixel margin
        ''' and centred text, where the library applies them around and within the text.
        ''' </summary>
        Public Property PaddingBottom As Integer
        Public Property PaddingLeft As Integer
        Public Property PaddingRight As Integer
        Public Property PaddingTop As Integer
        Public Property TextAlignment As StringAlignment

        Public Sub New()
            MyBase.New(New Label)
            Dim label As Label = DirectCast(View, Label)
            label.AutoSize = True
            label.TextAlign = ContentAlignment.MiddleCenter
            label.Margin = New Padding(4)
        End Sub
    End Class

    Public Class ProgressBarItem
        Inherits BaseItem

        Public Sub New()
            MyBase.New(New ProgressBar)
        End Sub

        Private ReadOnly Property Bar As ProgressBar
            Get
                Return DirectCast(View, ProgressBar)
            End Get
        End Property

        Public Property Maximum As Integer
            Get
                Return Bar.Maximum
            End Get
            Set(value As Integer)
                Bar.Maximum = value
            End Set
        End Property

        Public Property Minimum As Integer
            Get
                Return Bar.Minimum
            End Get
            Set(value As Integer)
                Bar.Minimum = value
            End Set
        End Property

        Public Property [Step] As Integer
            Get
                Return Bar.Step
            End Get
            Set(value As Integer)
                Bar.Step = value
            End Set
        End Property

        Public Property Value As Integer
            Get
                Return Bar.Value
            End Get
            Set(value As Integer)
                Bar.Value = value
            End Set
        End Property

        Public Sub PerformStep()
            Bar.PerformStep()
        End Sub
    End Class

    ''' <summary>Shows its SubItems in a row, or a column when LayoutOrientation is Vertical.</summary>
    Public Class ItemContainer
        Inherits BaseItem
        Private _layoutOrientation As eOrientation
        Public ReadOnly Property BackgroundStyle As New ElementStyle
        Public ReadOnly Property TitleStyle As New ElementStyle

        Public Sub New()
            MyBase.New(New ItemFlow)
            DirectCast(View, ItemFlow).Bind(SubItems)
        End Sub

        Public Property LayoutOrientation As eOrientation
            Get
                Return _layoutOrientation
            End Get
            Set(value As eOrientation)
                _layoutOrientation = value
                If value = eOrientation.Vertical Then
                    DirectCast(View, ItemFlow).FlowDirection = FlowDirection.TopDown
                Else
                    DirectCast(View, ItemFlow).FlowDirection = FlowDirection.LeftToRight
                End If
            End Set
        End Property
    End Class

    ''' <summary>Lays out the views of a SubItemsCollection, following its changes.</summary>
    Friend Class ItemFlow
        Inherits FlowLayoutPanel
        Private _items As SubItemsCollection

        Public Sub New()
            AutoSize = True
            AutoSizeMode = AutoSizeMode.GrowAndShrink
            WrapContents = False
            Margin = Padding.Empty
        End Sub

        Public Sub Bind(items As SubItemsCollection)
            _items = items
            AddHandler items.Changed, AddressOf Rebuild
            Rebuild(Nothing, Nothing)
        End Sub

        Private Sub Rebuild(sender As Object, e As EventArgs)
            Controls.Clear()
            For Each item As BaseItem In _items
                If item.View IsNot Nothing Then Controls.Add(item.View)
            Next
        End Sub
    End Class
#End Region

#Region " Bars and docking "
    ''' <summary>
    ''' A panel that shows its Items in a row at the top (under a caption when GrabHandleStyle is
    ''' Caption); other controls added to it, such as a PanelDockContainer, fill the rest.
    ''' </summary>
    Public Class Bar
        Inherits Panel
        Implements ISupportInitialize
        Private ReadOnly _flow As New ItemFlow
        Private _grabHandleStyle As eGrabHandleStyle
        Public ReadOnly Property Items As New SubItemsCollection
        Public Property AutoCreateCaptionMenu As Boolean
        Public Property AutoSyncBarCaption As Boolean
        Public Property CanCustomize As Boolean
        ''' <summary>
        ''' The CanDock, CanUndock and CanReorderTabs flags are stored only; a bar here stays in the
        ''' parent it was added to and cannot be dragged, floated or redocked, as the library's bars
        ''' can.
        ''' </summary>
        Public Property CanDockBottom As Boolean
        Public Property CanDockLeft As Boolean
        Public Property CanDockRight As Boolean
        Public Property CanDockTab As Boolean
        Public Property CanDockTop As Boolean
        Public Property CanReorderTabs As Boolean
        Public Property CanUndock As Boolean
        Public Property CaptionForeColor As Color = SystemColors.ControlText
        Public Property LayoutType As eLayoutType
        Public Property Stretch As Boolean
        Public Property Style As eDotNetBarStyle

        Public Sub New()
            ResizeRedraw = True
            _flow.Dock = DockStyle.Top
            _flow.Bind(Items)
            Controls.Add(_flow)
        End Sub

        Public Property GrabHandleStyle As eGrabHandleStyle
            Get
                Return _grabHandleStyle
            End Get
            Set(value As eGrabHandleStyle)
                _grabHandleStyle = value
                UpdateCaption()
            End Set
        End Property

        Private Sub UpdateCaption()
            If _grabHandleStyle = eGrabHandleStyle.Caption Then
                Padding = New Padding(0, Font.Height + 6, 0, 0)
            Else
                Padding = New Padding(0, 0, 0, 0)
            End If
            Invalidate()
        End Sub

        Protected Overrides Sub OnFontChanged(e As EventArgs)
            MyBase.OnFontChanged(e)
            UpdateCaption()
        End Sub

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            If Padding.Top > 0 Then TextRenderer.DrawText(e.Graphics, Text, Font, New Rectangle(4, 0, Width - 8, Padding.Top),
                CaptionForeColor, TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis)
        End Sub

        ' The item row docks first, so a filling control takes the space below it.
        Protected Overrides Sub OnControlAdded(e As ControlEventArgs)
            MyBase.OnControlAdded(e)
            _flow.SendToBack()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class RibbonBar
        Inherits Bar
        Public Property AlwaysDisplayKeyAccelerators As Boolean
        Public Property AutoOverflowEnabled As Boolean
        Public ReadOnly Property BackgroundMouseOverStyle As New ElementStyle
        Public ReadOnly Property BackgroundStyle As New ElementStyle
        Public Property ContainerControlProcessDialogKey As Boolean
        Public Property HorizontalItemAlignment As eHorizontalItemsAlignment
        Public Property LicenseKey As String
        Public ReadOnly Property TitleStyle As New ElementStyle
        Public ReadOnly Property TitleStyleMouseOver As New ElementStyle
        Public Property TitleVisible As Boolean
        Public Property VerticalItemAlignment As eVerticalItemsAlignment
    End Class

    ''' <summary>Docked Left/Right it fills with its bar and can be resized by dragging its inner edge.</summary>
    Public Class DockSite
        Inherits Panel
        Private ReadOnly _grip As New Control
        Private _grabX As Integer
        Public Property DocumentDockContainer As DocumentDockContainer

        Public Sub New()
            _grip.Width = 3
            _grip.Cursor = Cursors.VSplit
            _grip.Visible = False
            Controls.Add(_grip)
            AddHandler _grip.MouseDown, AddressOf GripMouseDown
            AddHandler _grip.MouseMove, AddressOf GripMouseMove
        End Sub

        Private Sub GripMouseDown(sender As Object, e As MouseEventArgs)
            _grabX = e.X
        End Sub

        Private Sub GripMouseMove(sender As Object, e As MouseEventArgs)
            If e.Button <> MouseButtons.Left Then Return
            Dim delta As Integer = e.X - _grabX
            If Dock = DockStyle.Left Then
                Width = Math.Max(30, Width + delta)
            Else
                Width = Math.Max(30, Width - delta)
            End If
        End Sub

        Protected Overrides Sub OnDockChanged(e As EventArgs)
            MyBase.OnDockChanged(e)
            If Dock = DockStyle.Left Then
                _grip.Dock = DockStyle.Right
            Else
                _grip.Dock = DockStyle.Left
            End If
            _grip.Visible = Dock = DockStyle.Left OrElse Dock = DockStyle.Right
        End Sub

        Protected Overrides Sub OnControlAdded(e As ControlEventArgs)
            MyBase.OnControlAdded(e)
            If e.Control Is _grip Then Return
            e.Control.Dock = DockStyle.Fill
            e.Control.BringToFront()
        End Sub
    End Class

    Public Class PanelDockContainer
        Inherits PanelEx

        Public Sub New()
            Dock = DockStyle.Fill
        End Sub
    End Class

    ''' <summary>Width is the width of the DockSite that holds Control.</summary>
    Public Class DockContainerItem
        Inherits BaseItem
        Public Property Control As System.Windows.Forms.Control

        Private Function Site() As System.Windows.Forms.Control
            Dim c As System.Windows.Forms.Control = Me.Control
            Do While c IsNot Nothing AndAlso Not TypeOf c Is DockSite
                c = c.Parent
            Loop
            Return c
        End Function

        Public Overrides Property Width As Integer
            Get
                If Site() Is Nothing Then Return MyBase.Width
                Return Site().Width
            End Get
            Set(value As Integer)
                If Site() Is Nothing Then MyBase.Width = value Else Site().Width = value
            End Set
        End Property
    End Class

    ' Layout data of the designer; the DockSites and their Dock settings do the layout.
    Public Class DocumentBaseContainer
    End Class

    Public Class DocumentBarContainer
        Inherits DocumentBaseContainer
        Public Sub New(bar As Bar, width As Integer, height As Integer)
        End Sub
    End Class

    Public Class DocumentDockContainer
        Inherits DocumentBaseContainer
        Public Sub New()
        End Sub

        Public Sub New(documents As DocumentBaseContainer(), orientation As eOrientation)
        End Sub
    End Class

    Public Class DotNetBarManager
        Inherits Component
        Public Property AllowUserBarCustomize As Boolean
        Public ReadOnly Property AutoDispatchShortcuts As New List(Of eShortcut)
        ''' <summary>
        ''' The dock-site properties are stored only; this manager arranges no bars, whereas the
        ''' library's manager docks its bars into these sites.
        ''' </summary>
        Public Property BottomDockSite As DockSite
        Public Property EnableFullSizeDock As Boolean
        Public Property LeftDockSite As DockSite
        Public Property LicenseKey As String
        Public Property MinimumClientSize As Size
        Public Property ParentForm As Form
        Public Property ParentUserControl As UserControl
        Public Property RightDockSite As DockSite
        Public Property ShowCustomizeContextMenu As Boolean
        Public Property ShowFullMenusOnHover As Boolean
        Public Property ShowToolTips As Boolean
        Public Property Style As eDotNetBarStyle
        Public Property ToolbarBottomDockSite As DockSite
        Public Property ToolbarLeftDockSite As DockSite
        Public Property ToolbarRightDockSite As DockSite
        Public Property ToolbarTopDockSite As DockSite
        Public Property TopDockSite As DockSite

        Public Sub New(container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub
    End Class
#End Region

#Region " Tabs "
    Public Class SuperTabItem
        Inherits ButtonItem
        Public Property AttachedControl As Control
        Public Property GlobalItem As Boolean
    End Class

    Public Class SuperTabControlPanel
        Inherits PanelEx
        Public Property TabItem As SuperTabItem
    End Class

    Public Class SuperTabControlBox
        Inherits BaseItem
        Public ReadOnly Property CloseBox As New BaseItem
        Public ReadOnly Property MenuBox As New BaseItem
    End Class

    ''' <summary>
    ''' Carries only NewValue; the library's arguments also give OldValue and a Cancel flag, so a
    ''' handler here cannot stop the change of tab.
    ''' </summary>
    Public Class SuperTabStripSelectedTabChangingEventArgs
        Inherits EventArgs
        Public ReadOnly Property NewValue As SuperTabItem

        Public Sub New(newValue As SuperTabItem)
            Me.NewValue = newValue
        End Sub
    End Class

    ''' <summary>
    ''' Empty here; the library's arguments carry the old and the new tab.
    ''' </summary>
    Public Class SuperTabStripSelectedTabChangedEventArgs
        Inherits EventArgs
    End Class

    ''' <summary>
    ''' A strip of tab buttons over the panels. Only the selected tab's AttachedControl is visible;
    ''' a change of tab raises SelectedTabChanging (with the new tab) and then SelectedTabChanged.
    ''' </summary>
    Public Class SuperTabControl
        Inherits Panel
        Implements ISupportInitialize
        Private ReadOnly _strip As New ItemFlow
        Private _selected As Integer = -1
        Private _tabFont, _selectedTabFont As Font
        Public Event SelectedTabChanging(sender As Object, e As SuperTabStripSelectedTabChangingEventArgs)
        Public Event SelectedTabChanged(sender As Object, e As SuperTabStripSelectedTabChangedEventArgs)
        Public ReadOnly Property Tabs As New SubItemsCollection
        ''' <summary>
        ''' CloseBox and MenuBox have no view and are never drawn, and
        ''' CloseButtonOnTabsAlwaysDisplayed and ReorderTabsEnabled are stored only; the library
        ''' draws those boxes and close buttons and lets tabs be dragged into a new order.
        ''' </summary>
        Public ReadOnly Property ControlBox As New SuperTabControlBox
        Public Property CloseButtonOnTabsAlwaysDisplayed As Boolean
        Public Property ReorderTabsEnabled As Boolean
        Public Property TabStripTabStop As Boolean
        Public Property TabStyle As eSuperTabStyle

        Public Sub New()
            _strip.Dock = DockStyle.Top
            _strip.Bind(Tabs)
            Controls.Add(_strip)
            AddHandler Tabs.Changed, AddressOf TabsChanged
        End Sub

        Private Sub TabsChanged(sender As Object, e As EventArgs)
            For Each tab As BaseItem In Tabs
                RemoveHandler tab.Click, AddressOf TabClick
                AddHandler tab.Click, AddressOf TabClick
            Next
            ShowSelected()
        End Sub

        Private Sub TabClick(sender As Object, e As EventArgs)
            SelectedTabIndex = Tabs.IndexOf(DirectCast(sender, BaseItem))
        End Sub

        Public Property SelectedTabIndex As Integer
            Get
                Return _selected
            End Get
            Set(value As Integer)
                If value = _selected Then Return
                If value < 0 OrElse value >= Tabs.Count Then
                    _selected = value
                    Return
                End If
                RaiseEvent SelectedTabChanging(Me, New SuperTabStripSelectedTabChangingEventArgs(TryCast(Tabs(value), SuperTabItem)))
                _selected = value
                ShowSelected()
                RaiseEvent SelectedTabChanged(Me, New SuperTabStripSelectedTabChangedEventArgs)
            End Set
        End Property

        Public Function SelectNextTab() As Boolean
            If _selected >= Tabs.Count - 1 Then Return False
            SelectedTabIndex = _selected + 1
            Return True
        End Function

        Public Property TabFont As Font
            Get
                Return _tabFont
            End Get
            Set(value As Font)
                _tabFont = value
                ShowSelected()
            End Set
        End Property

        Public Property SelectedTabFont As Font
            Get
                Return _selectedTabFont
            End Get
            Set(value As Font)
                _selectedTabFont = value
                ShowSelected()
            End Set
        End Property

        Private Sub ShowSelected()
            For i As Integer = 0 To Tabs.Count - 1
                Dim tab As SuperTabItem = TryCast(Tabs(i), SuperTabItem)
                If tab Is Nothing Then Continue For
                tab.Checked = (i = _selected)
                Dim tabFont As Font = _tabFont
                If i = _selected Then tabFont = _selectedTabFont
                If tabFont Is Nothing Then tabFont = Font
                tab.View.Font = tabFont
                If tab.AttachedControl IsNot Nothing Then tab.AttachedControl.Visible = (i = _selected)
            Next
        End Sub

        ' The tab strip docks first, so the filling panels take the space below it.
        Protected Overrides Sub OnControlAdded(e As ControlEventArgs)
            MyBase.OnControlAdded(e)
            _strip.SendToBack()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            ShowSelected()
        End Sub
    End Class
#End Region

#Region " Tooltips "
    Public Class SuperTooltipInfo
        Public Property HeaderText As String
        Public Property BodyText As String
        Public Property FooterText As String
        Public Property FooterImage As Image
        Public Property Color As eTooltipColor

        Public Sub New()
        End Sub

        ''' <summary>
        ''' bodyImage, headerVisible, footerVisible and customSize are ignored here, while the
        ''' library's SuperTooltipInfo keeps each of them.
        ''' </summary>
        Public Sub New(headerText As String, footerText As String, bodyText As String, bodyImage As Image, footerImage As Image,
                       color As eTooltipColor, headerVisible As Boolean, footerVisible As Boolean, customSize As Size)
            Me.HeaderText = headerText
            Me.FooterText = footerText
            Me.BodyText = bodyText
            Me.FooterImage = footerImage
            Me.Color = color
        End Sub
    End Class

    ''' <summary>Header and body text of each control (or item) in a WinForms ToolTip.</summary>
    Public Class SuperTooltip
        Inherits Component
        Private ReadOnly _tip As New ToolTip
        Public ReadOnly Property DefaultTooltipSettings As New SuperTooltipInfo
        Public Property CheckTooltipPosition As Boolean
        Public Property DefaultFont As Font
        Public Property DelayTooltipHideDuration As Integer
        Public Property HoverDelayMultiplier As Integer
        Public Property LicenseKey As String
        Public Property MinimumTooltipSize As Size
        Public Property PositionBelowControl As Boolean
        Public Property ShowTooltipImmediately As Boolean
        Public Property TooltipDuration As Integer

        Public Sub SetSuperTooltip(target As Object, info As SuperTooltipInfo)
            Dim control As Control = TryCast(target, Control)
            If TypeOf target Is BaseItem Then control = DirectCast(target, BaseItem).View
            If control Is Nothing Then Return
            If info Is Nothing Then
                _tip.SetToolTip(control, Nothing)
            Else
                ' FooterText, FooterImage and Color are dropped and header and body become plain
                ' lines of one ToolTip text; the library's tooltip draws header, body and footer
                ' as separate styled parts.
                _tip.SetToolTip(control, (info.HeaderText & vbCrLf & info.BodyText).Trim())
            End If
        End Sub

        Public Sub ShowTooltip(target As Object)
            Dim control As Control = TryCast(target, Control)
            If control Is Nothing Then Return
            Dim duration As Integer = 5000
            If TooltipDuration > 0 Then duration = TooltipDuration * 1000
            _tip.Show(_tip.GetToolTip(control), control, 0, control.Height, duration)
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then _tip.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class
#End Region

End Namespace

Namespace DevComponents.DotNetBar.Rendering
    ''' <summary>Renderer always answers an Office2007Renderer whose check-box text colour is ControlText.</summary>
    Public Class GlobalManager
        ''' <summary>
        ''' A fixed renderer; in the library Renderer follows the chosen style, so its colour table,
        ''' and the check-box text colour with it, can differ.
        ''' </summary>
        Public Shared ReadOnly Property Renderer As Object = New Office2007Renderer
    End Class

    Public Class Office2007Renderer
        Public ReadOnly Property ColorTable As New Office2007ColorTable
    End Class

    Public Class Office2007ColorTable
        Public ReadOnly Property CheckBoxItem As New Office2007CheckBoxColorTable
    End Class

    Public Class Office2007CheckBoxColorTable
        Public ReadOnly Property [Default] As New Office2007CheckBoxStateColorTable
    End Class

    Public Class Office2007CheckBoxStateColorTable
        Public ReadOnly Property Text As Color = SystemColors.ControlText
    End Class
End Namespace
