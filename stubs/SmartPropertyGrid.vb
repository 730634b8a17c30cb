' A small stand-in for the VisualHint.SmartPropertyGrid library, written from the project's callers:
' only the members that src/ uses. The rows are shown in the framework's own PropertyGrid, docked
' inside the control, through type descriptors that read and write the bound members.
Imports System.ComponentModel
Imports System.Drawing.Design
Imports System.Windows.Forms.Design

Namespace VisualHint.SmartPropertyGrid

    ''' <summary>
    ''' Keeps its own tree of categories and bound rows, and shows it in a docked framework grid,
    ''' unsorted, each category as an expandable row with an empty value. The tree is bound
    ''' lazily (on Refresh, on handle creation or posted after an append), so filling is cheap.
    ''' </summary>
    Public Class PropertyGrid
        Inherits UserControl

#Region " Enums "
        <Flags()> Public Enum ToolTipModes
            ToolTipsOnLabels = 1
            ToolTipsOnValues = 2
        End Enum

        Public Enum ValueNotValidBehaviorModes
            IgnoreAndRestore = 0
        End Enum
#End Region

#Region " Cosmetic settings "
        ''' <summary>
        ''' In this stub PropertyVerticalMargin, HighlightedTextColor, SelectedBackColor,
        ''' SelectedNotFocusedBackColor and CommentsHeight are only stored and never reach the
        ''' docked grid, so the row spacing, selection colors and comment pane height stay the
        ''' framework's. In SmartPropertyGrid these settings change how the grid is drawn. Of the
        ''' cosmetic settings, Bind copies only the grid colors and the comment pane settings, and
        ''' only when it rebinds a pending tree.
        ''' </summary>
        Public Property PropertyVerticalMargin As Integer
        Public Property HighlightedTextColor As Color
        Public Property GridBackColor As Color = SystemColors.Window
        Public Property GridForeColor As Color = SystemColors.WindowText
        Public Property GridColor As Color = SystemColors.InactiveBorder
        Public Property SelectedBackColor As Color
        Public Property SelectedNotFocusedBackColor As Color
        Public Property CommentsBackColor As Color = SystemColors.Control
        Public Property CommentsVisibility As Boolean = True
        Public Property CommentsHeight As Integer
        ''' <summary>
        ''' In this stub ToolTipMode is stored but no tooltips are shown, whatever flags are set.
        ''' SmartPropertyGrid uses this setting to show tooltips on labels and values.
        ''' </summary>
        Public Property ToolTipMode As ToolTipModes
        Public Property ValueNotValidBehaviorMode As ValueNotValidBehaviorModes
        ''' <summary>
        ''' In this stub ShowAdditionalIndentation is stored only. Rows keep the framework grid's
        ''' indentation.
        ''' </summary>
        Public Property ShowAdditionalIndentation As Boolean
#End Region

        Private ReadOnly _view As New System.Windows.Forms.PropertyGrid
        Private ReadOnly _root As New [Property](0, "", "", Nothing, True)
        Private _dirty As Boolean

        Public Sub New()
            _root.Grid = Me
            _view.Dock = DockStyle.Fill
            _view.ToolbarVisible = False
            _view.PropertySort = PropertySort.NoSort
            Controls.Add(_view)
            ForwardKeyUp(_view)
        End Sub

        ''' <summary>
        ''' Key releases inside the docked grid are raised as this control's KeyUp (the dialogs
        ''' close on Escape).
        ''' </summary>
        Private Sub ForwardKeyUp(ByVal control As Control)
            AddHandler control.KeyUp, AddressOf Control_KeyUp
            AddHandler control.ControlAdded, AddressOf Control_ControlAdded
            For Each child As Control In control.Controls
                ForwardKeyUp(child)
            Next
        End Sub

        Private Sub Control_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs)
            OnKeyUp(e)
        End Sub

        Private Sub Control_ControlAdded(ByVal sender As Object, ByVal e As ControlEventArgs)
            ForwardKeyUp(e.Control)
        End Sub

#Region " Filling "
        Public Function AppendRootCategory(ByVal id As Integer, ByVal label As String) As PropertyEnumerator
            Return Append(_root, New [Property](id, label, label, Nothing, True))
        End Function

        Public Function AppendSubCategory(ByVal parent As PropertyEnumerator, ByVal id As Integer, ByVal label As String) As PropertyEnumerator
            Return Append(parent.Property, New [Property](id, label, label, Nothing, True))
        End Function

        Public Function AppendProperty(ByVal parent As PropertyEnumerator, ByVal id As Integer, ByVal label As String, ByVal target As Object,
                                       ByVal memberName As String, ByVal comment As String, Optional ByVal attributes As Attribute() = Nothing) As PropertyEnumerator
            Dim p As New [Property](id, memberName, label, target, False)
            p.Comment = comment
            If attributes IsNot Nothing Then
                Dim hidden As New List(Of String)
                For Each attribute As Attribute In attributes
                    If TypeOf attribute Is PropertyHideAttribute Then hidden.Add(DirectCast(attribute, PropertyHideAttribute).Name)
                Next
                p.Hidden = hidden.ToArray()
            End If
            Return Append(parent.Property, p)
        End Function

        Private Function Append(ByVal parent As [Property], ByVal p As [Property]) As PropertyEnumerator
            p.Parent = parent
            p.Grid = Me
            parent.Children.Add(p)
            MarkDirty()
            Return p.Enumerator
        End Function

        ''' <summary>
        ''' Feels are kept by name; the descriptors give "editbutton" a button and "editupdown" an
        ''' up/down box, the others show the value's own editor or its labels.
        ''' </summary>
        Public Function GetRegisteredFeel(ByVal name As String) As String
            Return name
        End Function

        Public Sub Clear()
            _root.Children.Clear()
            MarkDirty()
        End Sub

        Public ReadOnly Property FirstProperty As PropertyEnumerator
            Get
                Return New PropertyEnumerator(_root.Children, 0)
            End Get
        End Property
#End Region

#Region " Expansion "
        Public Sub ExpandProperty(ByVal enumerator As PropertyEnumerator, ByVal expand As Boolean)
            Dim p As [Property] = enumerator.Property
            If p Is Nothing Then Return
            p.ExpandedState = expand
            Dim item As GridItem = ItemOf(p)
            If item IsNot Nothing AndAlso item.Expandable Then item.Expanded = expand
        End Sub

        Public Sub ExpandAllProperties(ByVal expand As Boolean)
            ExpandAll(_root, expand)
        End Sub

        Private Sub ExpandAll(ByVal parent As [Property], ByVal expand As Boolean)
            For Each p As [Property] In parent.Children
                If Not p.IsCategory Then Continue For
                ExpandProperty(p.Enumerator, expand)
                ExpandAll(p, expand)
            Next
        End Sub

        ''' <summary>
        ''' The grid row of a tree node, found by labels from the grid's root; Nothing while the tree
        ''' is not bound yet.
        ''' </summary>
        Friend Function ItemOf(ByVal p As [Property]) As GridItem
            If _dirty Then Return Nothing
            Dim item As GridItem = _view.SelectedGridItem
            If item Is Nothing Then Return Nothing
            Do While item.Parent IsNot Nothing
                item = item.Parent
            Loop
            Dim path As New Stack(Of [Property])
            Do While p.Parent IsNot Nothing
                path.Push(p)
                p = p.Parent
            Loop
            For Each node As [Property] In path
                Dim found As GridItem = Nothing
                For Each child As GridItem In item.GridItems
                    If found Is Nothing AndAlso child.Label = node.DisplayName Then found = child
                Next
                item = found
                If item Is Nothing Then Return Nothing
            Next
            Return item
        End Function
#End Region

#Region " Binding "
        Private Sub MarkDirty()
            If _dirty Then Return
            _dirty = True
            If IsHandleCreated Then BeginInvoke(New MethodInvoker(AddressOf Bind))
        End Sub

        Private Sub Bind()
            If Not _dirty Then Return
            _dirty = False
            _view.ViewBackColor = GridBackColor
            _view.ViewForeColor = GridForeColor
            _view.LineColor = GridColor
            _view.HelpBackColor = CommentsBackColor
            _view.HelpVisible = CommentsVisibility
            _view.SelectedObject = New Node(_root)
            SyncExpansion(_root, False)
        End Sub

        ''' <summary>
        ''' Copies the rows' expansion into the tree (store) or from the tree onto the rows.
        ''' </summary>
        Private Sub SyncExpansion(ByVal parent As [Property], ByVal store As Boolean)
            For Each p As [Property] In parent.Children
                If Not p.IsCategory Then Continue For
                Dim item As GridItem = ItemOf(p)
                If item IsNot Nothing AndAlso item.Expandable Then
                    If store Then p.ExpandedState = item.Expanded Else item.Expanded = p.ExpandedState
                End If
                SyncExpansion(p, store)
            Next
        End Sub

        Protected Overrides Sub OnHandleCreated(ByVal e As EventArgs)
            MyBase.OnHandleCreated(e)
            Bind()
        End Sub

        ''' <summary>
        ''' Binds a pending tree, or shows the bound members' current values again, keeping the
        ''' expansion of the rows.
        ''' </summary>
        Public Overrides Sub Refresh()
            If _dirty Then
                Bind()
            Else
                SyncExpansion(_root, True)
                _view.Refresh()
                SyncExpansion(_root, False)
            End If
            MyBase.Refresh()
        End Sub
#End Region

#Region " Notifications "
        ''' <summary>
        ''' In this stub these three hooks have empty bodies and the class declares no matching
        ''' events. A change, a button click or an up/down press therefore reaches only a subclass
        ''' that overrides the hook. SmartPropertyGrid raises its corresponding PropertyChanged,
        ''' PropertyButtonClicked and PropertyUpDown events from these.
        ''' </summary>
        Protected Overridable Sub OnPropertyChanged(ByVal e As PropertyChangedEventArgs)
        End Sub

        Protected Overridable Sub OnPropertyButtonClicked(ByVal e As PropertyButtonClickedEventArgs)
        End Sub

        Protected Overridable Sub OnPropertyUpDown(ByVal e As PropertyUpDownEventArgs)
        End Sub

        Private Sub Changed(ByVal p As [Property])
            OnPropertyChanged(New PropertyChangedEventArgs(p.Enumerator))
            If IsHandleCreated Then BeginInvoke(New MethodInvoker(AddressOf Refresh))
        End Sub
#End Region

#Region " Descriptors "
        ''' <summary>
        ''' The object shown for the root and as the value of each category row: its rows are the
        ''' node's children, in the order they were appended.
        ''' </summary>
        Private Class Node
            Inherits CustomTypeDescriptor
            Private ReadOnly _p As [Property]

            Sub New(ByVal p As [Property])
                _p = p
            End Sub

            Public Overrides Function GetProperties() As PropertyDescriptorCollection
                Return GetProperties(Nothing)
            End Function

            Public Overrides Function GetProperties(ByVal attributes As Attribute()) As PropertyDescriptorCollection
                Dim rows As New List(Of PropertyDescriptor)
                For Each child As [Property] In _p.Children
                    Dim row As New Row(child)
                    If row.Bound Then rows.Add(row)
                Next
                Return New PropertyDescriptorCollection(rows.ToArray())
            End Function

            Public Overrides Function GetPropertyOwner(ByVal pd As PropertyDescriptor) As Object
                Return Me
            End Function

            Public Overrides Function ToString() As String
                Return String.Empty
            End Function
        End Class

        ''' <summary>
        ''' One grid row: a category (value = its Node) or a bound member of the target, read
        ''' and written through the member's own descriptor, so its editor and converter apply.
        ''' </summary>
        Private Class Row
            Inherits PropertyDescriptor
            Private ReadOnly _p As [Property]
            Private ReadOnly _node As Node
            Private _converter As TypeConverter

            Sub New(ByVal p As [Property])
                MyBase.New(p.Name, Nothing)
                _p = p
                If p.IsCategory Then _node = New Node(p)
            End Sub

            Public ReadOnly Property Bound As Boolean
                Get
                    Return _p.IsCategory OrElse _p.Descriptor IsNot Nothing
                End Get
            End Property

            Public Overrides ReadOnly Property ComponentType As Type
                Get
                    Return GetType(Node)
                End Get
            End Property

            Public Overrides ReadOnly Property PropertyType As Type
                Get
                    If _p.IsCategory Then Return GetType(Node)
                    Return _p.Descriptor.PropertyType
                End Get
            End Property

            Public Overrides ReadOnly Property IsReadOnly As Boolean
                Get
                    Return Not _p.IsCategory AndAlso _p.Descriptor.IsReadOnly
                End Get
            End Property

            Public Overrides ReadOnly Property DisplayName As String
                Get
                    Return _p.DisplayName
                End Get
            End Property

            Public Overrides ReadOnly Property Description As String
                Get
                    Return _p.Comment
                End Get
            End Property

            Public Overrides ReadOnly Property Converter As TypeConverter
                Get
                    If _converter Is Nothing AndAlso _p.IsCategory Then _converter = New ExpandableObjectConverter()
                    If _converter Is Nothing Then _converter = New ValueConverter(_p)
                    Return _converter
                End Get
            End Property

            Public Overrides Function GetEditor(ByVal editorBaseType As Type) As Object
                If _p.IsCategory Then Return Nothing
                If _p.Feel = "editbutton" OrElse _p.Feel = "editupdown" Then Return New FeelEditor(_p)
                Return _p.Descriptor.GetEditor(editorBaseType)
            End Function

            Public Overrides Function GetValue(ByVal component As Object) As Object
                If _p.IsCategory Then Return _node
                Return _p.Descriptor.GetValue(_p.Target)
            End Function

            ''' <summary>
            ''' A value that its validator refuses is dropped, so the old value stays.
            ''' </summary>
            Public Overrides Sub SetValue(ByVal component As Object, ByVal value As Object)
                If _p.IsCategory OrElse Not _p.Accepts(value) Then Return
                _p.Descriptor.SetValue(_p.Target, value)
                _p.Grid.Changed(_p)
            End Sub

            Public Overrides Function CanResetValue(ByVal component As Object) As Boolean
                Return False
            End Function

            Public Overrides Sub ResetValue(ByVal component As Object)
            End Sub

            Public Overrides Function ShouldSerializeValue(ByVal component As Object) As Boolean
                Return False
            End Function
        End Class

        ''' <summary>
        ''' The member's own converter, with the PropertyValueDisplayedAs labels shown for the values
        ''' when they name them one to one, the hidden sub-properties left out, and text that does
        ''' not convert giving back the current value.
        ''' </summary>
        Private Class ValueConverter
            Inherits TypeConverter
            Private ReadOnly _p As [Property]
            Private ReadOnly _inner As TypeConverter
            Private ReadOnly _labels As String()
            Private ReadOnly _values As Object()

            Sub New(ByVal p As [Property])
                _p = p
                _inner = p.Descriptor.Converter
                _values = p.Choices()
                _labels = p.Value.GetDisplayedValues()
                If _values Is Nothing OrElse New HashSet(Of String)(_labels).Count <> _values.Length Then _values = Nothing
            End Sub

            Public Overrides Function GetStandardValuesSupported(ByVal context As ITypeDescriptorContext) As Boolean
                Return _values IsNot Nothing OrElse _inner.GetStandardValuesSupported(context)
            End Function

            Public Overrides Function GetStandardValuesExclusive(ByVal context As ITypeDescriptorContext) As Boolean
                Return _values IsNot Nothing OrElse _inner.GetStandardValuesExclusive(context)
            End Function

            Public Overrides Function GetStandardValues(ByVal context As ITypeDescriptorContext) As StandardValuesCollection
                If _values IsNot Nothing Then Return New StandardValuesCollection(_values)
                Return _inner.GetStandardValues(context)
            End Function

            Public Overrides Function CanConvertFrom(ByVal context As ITypeDescriptorContext, ByVal sourceType As Type) As Boolean
                Return _inner.CanConvertFrom(context, sourceType) OrElse (_values IsNot Nothing AndAlso sourceType Is GetType(String))
            End Function

            Public Overrides Function CanConvertTo(ByVal context As ITypeDescriptorContext, ByVal destinationType As Type) As Boolean
                Return _inner.CanConvertTo(context, destinationType)
            End Function

            Public Overrides Function ConvertFrom(ByVal context As ITypeDescriptorContext, ByVal culture As Globalization.CultureInfo, ByVal value As Object) As Object
                If _values IsNot Nothing AndAlso Array.IndexOf(_labels, value) >= 0 Then Return _values(Array.IndexOf(_labels, value))
                Try
                    Return _inner.ConvertFrom(context, culture, value)
                Catch ex As Exception
                    Return _p.Descriptor.GetValue(_p.Target)
                End Try
            End Function

            Public Overrides Function ConvertTo(ByVal context As ITypeDescriptorContext, ByVal culture As Globalization.CultureInfo, ByVal value As Object, ByVal destinationType As Type) As Object
                If _values IsNot Nothing AndAlso destinationType Is GetType(String) AndAlso Array.IndexOf(_values, value) >= 0 Then Return _labels(Array.IndexOf(_values, value))
                Return _inner.ConvertTo(context, culture, value, destinationType)
            End Function

            Public Overrides Function GetPropertiesSupported(ByVal context As ITypeDescriptorContext) As Boolean
                Return _inner.GetPropertiesSupported(context)
            End Function

            Public Overrides Function GetProperties(ByVal context As ITypeDescriptorContext, ByVal value As Object, ByVal attributes As Attribute()) As PropertyDescriptorCollection
                Dim all As PropertyDescriptorCollection = _inner.GetProperties(context, value, attributes)
                If all Is Nothing Then Return Nothing
                Dim shown As New List(Of PropertyDescriptor)
                For Each d As PropertyDescriptor In all
                    If Array.IndexOf(_p.Hidden, d.Name) < 0 Then shown.Add(d)
                Next
                Return New PropertyDescriptorCollection(shown.ToArray())
            End Function
        End Class

        ''' <summary>
        ''' "editbutton": a button that raises OnPropertyButtonClicked, then shows the member again.
        ''' "editupdown": a drop-down up/down box whose buttons go through OnPropertyUpDown.
        ''' </summary>
        Private Class FeelEditor
            Inherits UITypeEditor
            Private ReadOnly _p As [Property]

            Sub New(ByVal p As [Property])
                _p = p
            End Sub

            Public Overrides Function GetEditStyle(ByVal context As ITypeDescriptorContext) As UITypeEditorEditStyle
                If _p.Feel = "editbutton" Then Return UITypeEditorEditStyle.Modal
                Return UITypeEditorEditStyle.DropDown
            End Function

            Public Overrides Function EditValue(ByVal context As ITypeDescriptorContext, ByVal provider As IServiceProvider, ByVal value As Object) As Object
                If _p.Feel = "editbutton" Then
                    _p.Grid.OnPropertyButtonClicked(New PropertyButtonClickedEventArgs(_p.Enumerator))
                    Return _p.Descriptor.GetValue(_p.Target)
                End If
                Dim service As IWindowsFormsEditorService = CType(provider.GetService(GetType(IWindowsFormsEditorService)), IWindowsFormsEditorService)
                Dim box As New UpDownBox(_p, value, service)
                service.DropDownControl(box)
                Return Convert.ChangeType(box.Value, _p.Descriptor.PropertyType)
            End Function
        End Class

        Private Class UpDownBox
            Inherits NumericUpDown
            Private ReadOnly _p As [Property]
            Private ReadOnly _service As IWindowsFormsEditorService

            Sub New(ByVal p As [Property], ByVal value As Object, ByVal service As IWindowsFormsEditorService)
                _p = p
                _service = service
                Dim range As PropertyValidatorMinMax = p.Validator()
                If range Is Nothing Then
                    Minimum = Integer.MinValue
                    Maximum = Integer.MaxValue
                Else
                    Minimum = CDec(range.Min)
                    Maximum = CDec(range.Max)
                End If
                Me.Value = Math.Min(Maximum, Math.Max(Minimum, CDec(value)))
            End Sub

            Public Overrides Sub UpButton()
                Press(PropertyUpDownEventArgs.UpDownButtons.UpButton)
            End Sub

            Public Overrides Sub DownButton()
                Press(PropertyUpDownEventArgs.UpDownButtons.DownButton)
            End Sub

            Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
                MyBase.OnKeyDown(e)
                If e.KeyCode = Keys.Enter Then _service.CloseDropDown()
            End Sub

            Private Sub Press(ByVal button As PropertyUpDownEventArgs.UpDownButtons)
                Dim e As New PropertyUpDownEventArgs(_p.Enumerator, button, CStr(Value))
                _p.Grid.OnPropertyUpDown(e)
                Dim result As Decimal
                If Decimal.TryParse(e.Value, result) Then Value = Math.Min(Maximum, Math.Max(Minimum, result))
            End Sub
        End Class
#End Region

    End Class

    ''' <summary>
    ''' A node of the grid's tree: a category (no target) or a row bound to Target's member Name.
    ''' </summary>
    Public Class [Property]
        Friend Grid As PropertyGrid
        Friend Parent As [Property]
        Friend ReadOnly Children As New List(Of [Property])
        Friend ReadOnly Target As Object
        Friend ReadOnly IsCategory As Boolean
        Friend ExpandedState As Boolean
        Friend Hidden As String() = {}
        Private _descriptor As PropertyDescriptor

        Friend Sub New(ByVal id As Integer, ByVal name As String, ByVal displayName As String, ByVal target As Object, ByVal isCategory As Boolean)
            Me.Id = id
            Me.Name = name
            Me.DisplayName = displayName
            Me.Target = target
            Me.IsCategory = isCategory
            ExpandedState = isCategory
            Value = New PropertyValue(Me)
        End Sub

        Public ReadOnly Property Id As Integer
        Public ReadOnly Property Name As String
        Public ReadOnly Property DisplayName As String
        Public Property Tag As Object
        Public Property Comment As String = String.Empty
        Public Property Feel As String
        ''' <summary>
        ''' In this stub HeightMultiplier is stored but never read, so every row keeps the framework
        ''' grid's single line height. In SmartPropertyGrid a larger multiplier makes the row
        ''' taller.
        ''' </summary>
        Public Property HeightMultiplier As Integer = 1
        Public ReadOnly Property Value As PropertyValue

        Public ReadOnly Property Expanded As Boolean
            Get
                Dim item As GridItem = Nothing
                If Grid IsNot Nothing Then item = Grid.ItemOf(Me)
                If item IsNot Nothing AndAlso item.Expandable Then Return item.Expanded
                Return ExpandedState
            End Get
        End Property

        Friend ReadOnly Property Enumerator As PropertyEnumerator
            Get
                Return New PropertyEnumerator(Parent.Children, Parent.Children.IndexOf(Me))
            End Get
        End Property

        Friend ReadOnly Property Descriptor As PropertyDescriptor
            Get
                If _descriptor Is Nothing AndAlso Target IsNot Nothing Then _descriptor = TypeDescriptor.GetProperties(Target)(Name)
                Return _descriptor
            End Get
        End Property

        ''' <summary>
        ''' The values a label list names: an enum's values in order, or False then True.
        ''' </summary>
        Friend Function Choices() As Object()
            If Descriptor Is Nothing Then Return Nothing
            Dim type As Type = Descriptor.PropertyType
            If type Is GetType(Boolean) Then Return New Object() {False, True}
            If type IsNot Nothing AndAlso type.IsEnum Then
                Dim values As Array = [Enum].GetValues(type)
                Dim result(values.Length - 1) As Object
                values.CopyTo(result, 0)
                Return result
            End If
            Return Nothing
        End Function

        Friend Function Validator() As PropertyValidatorMinMax
            If Descriptor Is Nothing Then Return Nothing
            Dim a As PropertyValidatorAttribute = CType(Descriptor.Attributes(GetType(PropertyValidatorAttribute)), PropertyValidatorAttribute)
            If a Is Nothing Then Return Nothing
            Return TryCast(Activator.CreateInstance(a.ValidatorType, a.Arguments), PropertyValidatorMinMax)
        End Function

        Friend Function Accepts(ByVal value As Object) As Boolean
            Dim range As PropertyValidatorMinMax = Validator()
            Return range Is Nothing OrElse (CDbl(value) >= range.Min AndAlso CDbl(value) <= range.Max)
        End Function
    End Class

    ''' <summary>
    ''' A position in a list of sibling rows; past the last row it is its own RightBound. Equality
    ''' compares positions.
    ''' </summary>
    Public Class PropertyEnumerator
        Private ReadOnly _list As List(Of [Property])
        Private _index As Integer

        Friend Sub New(ByVal list As List(Of [Property]), ByVal index As Integer)
            _list = list
            _index = index
        End Sub

        Public ReadOnly Property [Property] As [Property]
            Get
                If _index < _list.Count Then Return _list(_index)
                Return Nothing
            End Get
        End Property

        Public Sub MoveNext()
            If _index < _list.Count Then _index += 1
        End Sub

        Public ReadOnly Property RightBound As PropertyEnumerator
            Get
                Return New PropertyEnumerator(_list, _list.Count)
            End Get
        End Property

        ''' <summary>
        ''' Throws NullReferenceException past the last row, as the callers expect.
        ''' </summary>
        Public ReadOnly Property Children As PropertyEnumerator
            Get
                Return New PropertyEnumerator([Property].Children, 0)
            End Get
        End Property

        Public Function GetSiblingEnumerator() As PropertyEnumerator
            Return New PropertyEnumerator(_list, _index)
        End Function

        Public Shared Operator =(ByVal a As PropertyEnumerator, ByVal b As PropertyEnumerator) As Boolean
            If a Is Nothing OrElse b Is Nothing Then Return a Is b
            Return a._list Is b._list AndAlso a._index = b._index
        End Operator

        Public Shared Operator <>(ByVal a As PropertyEnumerator, ByVal b As PropertyEnumerator) As Boolean
            Return Not a = b
        End Operator
    End Class

    Public Class PropertyValue
        Private ReadOnly _owner As [Property]

        Friend Sub New(ByVal owner As [Property])
            _owner = owner
        End Sub

        ''' <summary>
        ''' In this stub Look is stored but never read. A value assigned a checkbox, radio button or
        ''' font name look is still shown through the member's own converter and editor, not drawn
        ''' with that look as in SmartPropertyGrid.
        ''' </summary>
        Public Property Look As Object

        ''' <summary>
        ''' The member's PropertyValueDisplayedAs labels, else the names of its choices.
        ''' </summary>
        Public Function GetDisplayedValues() As String()
            If _owner.Descriptor Is Nothing Then Return New String() {}
            For Each attribute As Attribute In _owner.Descriptor.Attributes
                Dim shown As PropertyValueDisplayedAsAttribute = TryCast(attribute, PropertyValueDisplayedAsAttribute)
                If shown IsNot Nothing AndAlso shown.ChildName Is Nothing Then Return shown.Labels
            Next
            Dim values As Object() = _owner.Choices()
            If values Is Nothing Then Return New String() {}
            Dim labels(values.Length - 1) As String
            For i As Integer = 0 To values.Length - 1
                labels(i) = values(i).ToString()
            Next
            Return labels
        End Function
    End Class

#Region " Looks and validators "
    ''' <summary>
    ''' In this stub the look classes are empty markers with no drawing or editing of their own.
    ''' </summary>
    Public Class PropertyCheckboxLook
    End Class

    Public Class PropertyRadioButtonLook
    End Class

    Public Class PropertyFontNameLook
    End Class

    Public Class PropertyValidatorMinMax
        Friend ReadOnly Min As Double
        Friend ReadOnly Max As Double

        Public Sub New(ByVal min As Object, ByVal max As Object)
            Me.Min = CDbl(min)
            Me.Max = CDbl(max)
        End Sub
    End Class
#End Region

#Region " Event arguments "
    Public Class PropertyChangedEventArgs
        Inherits EventArgs

        Friend Sub New(ByVal propertyEnum As PropertyEnumerator)
            Me.PropertyEnum = propertyEnum
        End Sub

        Public ReadOnly Property PropertyEnum As PropertyEnumerator
    End Class

    Public Class PropertyButtonClickedEventArgs
        Inherits EventArgs

        Friend Sub New(ByVal propertyEnum As PropertyEnumerator)
            Me.PropertyEnum = propertyEnum
        End Sub

        Public ReadOnly Property PropertyEnum As PropertyEnumerator
    End Class

    Public Class PropertyUpDownEventArgs
        Inherits EventArgs

        Public Enum UpDownButtons
            UpButton = 0
            DownButton = 1
        End Enum

        Friend Sub New(ByVal propertyEnum As PropertyEnumerator, ByVal buttonPressed As UpDownButtons, ByVal value As String)
            Me.PropertyEnum = propertyEnum
            Me.ButtonPressed = buttonPressed
            Me.Value = value
        End Sub

        Public ReadOnly Property PropertyEnum As PropertyEnumerator
        Public ReadOnly Property ButtonPressed As UpDownButtons
        Public Property Value As String
    End Class
#End Region

#Region " Attributes "
    ''' <summary>
    ''' Labels shown for the values in order (enum order; False then True), or with a child name
    ''' first, for a sub-property of the member.
    ''' </summary>
    <AttributeUsage(AttributeTargets.Property, AllowMultiple:=True)>
    Public Class PropertyValueDisplayedAsAttribute
        Inherits Attribute

        Public Sub New(ByVal ParamArray labels As String())
            Me.Labels = labels
        End Sub

        ''' <summary>
        ''' In this stub labels given with a child name are never applied. GetDisplayedValues skips
        ''' any attribute whose ChildName is set, so the sub-property shows its own converter's
        ''' text. SmartPropertyGrid uses such labels for that sub-property.
        ''' </summary>
        Public Sub New(ByVal childName As String, ByVal labels As String())
            Me.ChildName = childName
            Me.Labels = labels
        End Sub

        Friend ReadOnly Property ChildName As String
        Friend ReadOnly Property Labels As String()
    End Class

    <AttributeUsage(AttributeTargets.Property)>
    Public Class PropertyValidatorAttribute
        Inherits Attribute

        Public Sub New(ByVal validatorType As Type, ByVal ParamArray arguments As Object())
            Me.ValidatorType = validatorType
            Me.Arguments = arguments
        End Sub

        Friend ReadOnly Property ValidatorType As Type
        Friend ReadOnly Property Arguments As Object()
    End Class

    ''' <summary>
    ''' In this stub nothing reads ForceEditorAttribute. A member carrying it gets only the editor
    ''' its own descriptor or feel gives.
    ''' </summary>
    <AttributeUsage(AttributeTargets.Property)>
    Public Class ForceEditorAttribute
        Inherits Attribute
    End Class

    <AttributeUsage(AttributeTargets.Property, AllowMultiple:=True)>
    Public Class PropertyFeelAttribute
        Inherits Attribute

        ''' <summary>
        ''' In this stub both arguments are dropped, so the attribute does not change the feel of
        ''' any sub-property. Only the Feel set on a Property picks the button or up/down editor.
        ''' SmartPropertyGrid applies the given feel to the named sub-property.
        ''' </summary>
        Public Sub New(ByVal childName As String, ByVal feel As String)
        End Sub
    End Class

    <AttributeUsage(AttributeTargets.Property, AllowMultiple:=True)>
    Public Class PropertyLookAttribute
        Inherits Attribute

        ''' <summary>
        ''' In this stub the child name and look type are dropped. The sub-property is shown as the
        ''' framework grid would show it, not with the given look as in SmartPropertyGrid.
        ''' </summary>
        Public Sub New(ByVal childName As String, ByVal lookType As Type)
        End Sub
    End Class

    ''' <summary>
    ''' Passed to AppendProperty: the named sub-property of the value is not shown.
    ''' </summary>
    Public Class PropertyHideAttribute
        Inherits Attribute

        Public Sub New(ByVal name As String)
            Me.Name = name
        End Sub

        Friend ReadOnly Property Name As String
    End Class
#End Region

End Namespace
