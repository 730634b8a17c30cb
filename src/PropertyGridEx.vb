' A property grid subclass styles itself, loads document or answer-sheet properties, and records
' or restores which rows are expanded as a tree of PropertyExpansionItem objects.
' SavePropertyExpansion walks the grid's top-level rows and their descendants to build that tree,
' and ApplyPropertyExpansion walks the tree and the grid in step, pairing them by position and
' checking display names. PropertyExpansion and PropertyExpansionItem write the tree as nested
' "item" XML elements and read them back in the same order. Property edits raise OnRefresh or
' OnUpdateFillBlankStyle depending on the edited row's Tag. Disposing a PropertyExpansion disposes
' the whole tree through ChildrenCollection.
Imports VisualHint.SmartPropertyGrid
Imports System.Xml
Imports ZallaLor.ValraVo.Enumerations

Namespace ZallaLor.ValraVo
    Public Class MyPropertyGridCollection
        Inherits VisualHint.SmartPropertyGrid.PropertyGrid

#Region " Property Events "
        Public Event OnRefresh As EventHandler(Of EventArguments.MyEventArgs)
        ''' <summary>
        ''' Raised from OnPropertyChanged for rows tagged Refresh and for every row with no Tag.
        ''' </summary>
        Sub DoRefresh()
            RaiseEvent OnRefresh(Me, New EventArguments.MyEventArgs)
        End Sub
        Public Event OnUpdateFillBlankStyle As EventHandler(Of EventArguments.MyEventArgs)
        ''' <summary>
        ''' Raised from OnPropertyChanged only for rows whose Tag text equals the
        ''' UpdateFillBlankStyle member name.
        ''' </summary>
        Sub DoUpdateFillBlankStyle()
            RaiseEvent OnUpdateFillBlankStyle(Me, New EventArguments.MyEventArgs)
        End Sub

#End Region

#Region " Setup "

        Sub Setup()
            With Me
                .Dock = DockStyle.Fill
                .PropertyVerticalMargin = 4
                .Font = FontUtilities.GetSafeFont("Segoe UI", 9.75F, Drawing.FontStyle.Regular)

                .HighlightedTextColor = Color.White
                .GridBackColor = Color.White
                .BackColor = Color.White
                .GridForeColor = Color.FromArgb(CType(255, Byte), CType(60, Byte), CType(60, Byte), CType(60, Byte))
                .GridColor = Color.WhiteSmoke
                .SelectedBackColor = Color.LightSteelBlue
                .SelectedNotFocusedBackColor = Color.Gainsboro

                ' Both modes are set from integer values cast to the grid's enums, not from named
                ' members.
                .ValueNotValidBehaviorMode = CType(0, VisualHint.SmartPropertyGrid.PropertyGrid.ValueNotValidBehaviorModes)
                .ToolTipMode = CType(3, VisualHint.SmartPropertyGrid.PropertyGrid.ToolTipModes)
                .BorderStyle = Windows.Forms.BorderStyle.None

                .ShowAdditionalIndentation = True
                .CommentsVisibility = True
                .CommentsHeight = 100
            End With
        End Sub

#End Region

#Region " Properties "

        ''' <summary>
        ''' Expansion is applied only after GetProperties has filled the grid, because
        ''' ApplyPropertyExpansion starts from FirstProperty.
        ''' </summary>
        Sub LoadDocumentProperties(ByVal documentProperties As DocumentProperties)
            documentProperties.GetProperties(Me)
            ApplyPropertyExpansion(FormWorkspace.AppSettings.DocumentPropertyExpansion)
            Me.ResumeLayout()
            Me.Refresh()
        End Sub

        Sub LoadAnswerSheetProperties(ByVal answerSheetProperties As AnswerSheetProperties)
            answerSheetProperties.GetProperties(Me)
            ApplyPropertyExpansion(FormWorkspace.AppSettings.AnswerSheetPropertyExpansion)
            Me.ResumeLayout()
            Me.Refresh()
        End Sub

        ''' <summary>
        ''' An empty saved tree collapses everything and expands only the first top-level row.
        ''' Otherwise saved items are paired with grid rows by position: with saved A, B, C and rows
        ''' A, B, the sibling enumerator reaches RightBound after B and stays there, so C is matched
        ''' against that end position.
        ''' </summary>
        Sub ApplyPropertyExpansion(ByVal propertyExpansion As PropertyExpansion)
            Dim enumerator As PropertyEnumerator = Me.FirstProperty.GetSiblingEnumerator()

            If propertyExpansion.Children.Count = 0 Then
                ExpandAllProperties(False)
                ExpandProperty(enumerator, True)
            Else
                For Each expansion As PropertyExpansionItem In propertyExpansion.Children
                    ApplyPropertyExpansionItem(expansion, enumerator)
                    If enumerator <> enumerator.RightBound Then enumerator.MoveNext()
                Next
            End If

        End Sub

        ''' <summary>
        ''' Sets the row's expansion only when its display name equals the saved name. A
        ''' NullReferenceException while reading the row is swallowed, so the walk goes on with the
        ''' next item.
        ''' </summary>
        Sub ApplyPropertyExpansionItem(ByVal item As PropertyExpansionItem, ByVal enumerator As PropertyEnumerator)
            Try
                If enumerator.Property.DisplayName = item.DisplayName Then
                    ExpandProperty(enumerator, item.Expanded)
                End If
            Catch ex As NullReferenceException

            End Try

            ' Children are walked even when the parent's name did not match, using the same
            ' positional pairing and end-stop rule as the top level.
            If item.Children.Count > 0 Then
                Try
                    Dim iterator As PropertyEnumerator = enumerator.Children
                    For Each expansion As PropertyExpansionItem In item.Children
                        ApplyPropertyExpansionItem(expansion, iterator)
                        If iterator <> iterator.RightBound Then iterator.MoveNext()
                    Next
                Catch ex As NullReferenceException

                End Try
            End If


        End Sub

        ''' <summary>
        ''' Clears and refills the passed object and returns that same instance, so stored settings
        ''' are updated in place. Items are added in grid order, which ApplyPropertyExpansion relies
        ''' on for its positional pairing.
        ''' </summary>
        Function SavePropertyExpansion(ByVal propertyExpansion As PropertyExpansion) As PropertyExpansion
            Dim enumerator As PropertyEnumerator = Me.FirstProperty.GetSiblingEnumerator

            propertyExpansion.Children.Clear()

            While enumerator <> enumerator.RightBound

                Dim expansion As New PropertyExpansionItem
                With expansion
                    .Expanded = enumerator.Property.Expanded
                    .DisplayName = enumerator.Property.DisplayName
                    ' The first level of children is collected here; AddPropertyExpansion handles
                    ' every deeper level recursively.
                    Dim childEnumerator As PropertyEnumerator = enumerator.Children
                    While childEnumerator <> childEnumerator.RightBound
                        AddPropertyExpansion(childEnumerator, expansion)
                        childEnumerator.MoveNext()
                    End While
                End With

                propertyExpansion.Children.Add(expansion)
                enumerator.MoveNext()
            End While

            Return propertyExpansion
        End Function

        ''' <summary>
        ''' Records one row and, recursively, every row reachable below it through Children,
        ''' appending to parent in grid order.
        ''' </summary>
        Private Sub AddPropertyExpansion(ByVal enumerator As PropertyEnumerator, ByVal parent As PropertyExpansionItem)
            Dim childEnumerator As PropertyEnumerator
            Dim expansion As New PropertyExpansionItem
            With expansion
                .Expanded = enumerator.Property.Expanded
                .DisplayName = enumerator.Property.DisplayName
                childEnumerator = enumerator.Children
                While childEnumerator <> childEnumerator.RightBound
                    AddPropertyExpansion(childEnumerator, expansion)
                    childEnumerator.MoveNext()
                End While
            End With
            parent.Children.Add(expansion)
        End Sub

#End Region

#Region " Event Overrides "

        ''' <summary>
        ''' Tags are compared as strings against the enum member names. A tag matching neither name
        ''' raises no event, while a row with no Tag raises OnRefresh without the wait cursor. The
        ''' base handler runs after these events.
        ''' </summary>
        Protected Overrides Sub OnPropertyChanged(ByVal e As VisualHint.SmartPropertyGrid.PropertyChangedEventArgs)
            If Not e.PropertyEnum.Property.Tag Is Nothing Then

                If e.PropertyEnum.Property.Tag.ToString = PropertyTagEnumeration.UpdateFillBlankStyle.ToString Then
                    ' The wait cursor stays on only while the handlers run synchronously inside
                    ' DoUpdateFillBlankStyle.
                    Application.UseWaitCursor = True
                    DoUpdateFillBlankStyle()
                    Application.UseWaitCursor = False
                End If

                If e.PropertyEnum.Property.Tag.ToString = PropertyTagEnumeration.Refresh.ToString Then
                    Application.UseWaitCursor = True
                    DoRefresh()
                    Application.UseWaitCursor = False
                End If

            Else
                DoRefresh()
            End If


            MyBase.OnPropertyChanged(e)
        End Sub

        Protected Overrides Sub OnPropertyButtonClicked(ByVal e As VisualHint.SmartPropertyGrid.PropertyButtonClickedEventArgs)
            MyBase.OnPropertyButtonClicked(e)
        End Sub

        ''' <summary>
        ''' Property Id 4 steps by 1 and Id 5 by 5. Button value 0 adds the step and any other
        ''' button subtracts it. For Id 5 with value "20", the text becomes "25" or "15". For any
        ''' other Id, stepValue stays 0, so "12" is rewritten as "12". Text that is not an integer
        ''' is left untouched.
        ''' </summary>
        Protected Overrides Sub OnPropertyUpDown(ByVal e As VisualHint.SmartPropertyGrid.PropertyUpDownEventArgs)


            Dim stepValue As Integer
            Select Case e.PropertyEnum.Property.Id
                Case 4
                    If e.ButtonPressed = CType(0, PropertyUpDownEventArgs.UpDownButtons) Then
                        stepValue = 1
                    Else
                        stepValue = -1
                    End If
                Case 5
                    If e.ButtonPressed = CType(0, PropertyUpDownEventArgs.UpDownButtons) Then
                        stepValue = 5
                    Else
                        stepValue = -5
                    End If
            End Select

            Dim value As Integer
            If Integer.TryParse(e.Value, value) Then
                Dim newValue As Integer = value + stepValue
                e.Value = CStr(newValue)
            End If

            MyBase.OnPropertyUpDown(e)
        End Sub

#End Region

    End Class

    ''' <summary>
    ''' Root of the saved expansion tree. It has no name or flag of its own, only the top-level
    ''' items.
    ''' </summary>
    Public Class PropertyExpansion
        Implements IDisposable
        Private _children As ChildrenCollection

        Sub New()
            _children = New ChildrenCollection

        End Sub


        Public ReadOnly Property Children() As ChildrenCollection
            Get
                Return _children
            End Get

        End Property


        ''' <summary>
        ''' Writes one element whose local name is prefix, in the fixed namespace, with each
        ''' top-level item nested inside it. The writer passed in is returned so calls can be
        ''' chained.
        ''' </summary>
        Public Function WriteProperties(ByVal writer As XmlTextWriter, ByVal prefix As String) As XmlTextWriter

            writer.WriteStartElement(prefix, "http://www.zallalor.com")

            For Each item As PropertyExpansionItem In Me.Children
                writer = item.WritePropertyExpansion(writer)
            Next

            writer.WriteEndElement()

            Return writer
        End Function

        ''' <summary>
        ''' Starts from the iterator's current node and uses only the first child element named
        ''' prefix in the namespace. If none exists, Children is left unchanged. Items are appended
        ''' without clearing, so reading into a filled object adds duplicates.
        ''' </summary>
        Public Sub ReadProperties(ByVal iterator As System.Xml.XPath.XPathNodeIterator, ByVal prefix As String)

            Dim _iterator As XPath.XPathNodeIterator = iterator.Current.SelectChildren(prefix, "http://www.zallalor.com")
            If _iterator.Count = 0 Then Exit Sub
            _iterator.MoveNext()

            Dim iteratorList As XPath.XPathNodeIterator = _iterator.Current.SelectChildren(Xml.XPath.XPathNodeType.Element)
            If iteratorList.Count > 0 Then
                While iteratorList.MoveNext
                    Dim item As New PropertyExpansionItem
                    item.ReadFromXml(iteratorList)
                    Me.Children.Add(item)
                End While
            End If
        End Sub

        ''' <summary>
        ''' MemberwiseClone is shallow: the clone shares the same ChildrenCollection, so disposing
        ''' either object disposes the items seen through both.
        ''' </summary>
        Function Clone() As Object
            Dim expansion As PropertyExpansion = CType(Me.MemberwiseClone(), PropertyExpansion)
            Return expansion
        End Function

#Region " IDisposable Support "
        Private disposedValue As Boolean

        ''' <summary>
        ''' Children are disposed only on the Dispose() path. The flag is set either way, so later
        ''' calls do nothing.
        ''' </summary>
        Protected Overridable Sub Dispose(ByVal disposing As Boolean)
            If Not Me.disposedValue Then
                If disposing Then
                    If _children IsNot Nothing Then
                        _children.Dispose()
                    End If
                End If
            End If
            Me.disposedValue = True
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
            Dispose(True)
            GC.SuppressFinalize(Me)
        End Sub
#End Region

    End Class

    ''' <summary>
    ''' Saved state of one grid row: its display name, whether it was expanded, and the saved state
    ''' of its child rows in grid order.
    ''' </summary>
    Public Class PropertyExpansionItem
        Implements IDisposable
        Private _displayName As String
        Private _expanded As Boolean
        Private _children As ChildrenCollection

        Sub New()
            _displayName = String.Empty
            _children = New ChildrenCollection()
        End Sub

        Public Property DisplayName() As String
            Get
                Return _displayName
            End Get
            Set(ByVal value As String)
                _displayName = value
            End Set
        End Property

        Public Property Expanded() As Boolean
            Get
                Return _expanded
            End Get
            Set(ByVal value As Boolean)
                _expanded = value
            End Set
        End Property

        Public ReadOnly Property Children() As ChildrenCollection
            Get
                Return _children
            End Get
        End Property

        ''' <summary>
        ''' Attributes are written in the order name, type, value. ReadFromXml reads them by
        ''' position, so this order must stay the same. The value is CStr of the Boolean, giving
        ''' "True" or "False". Children are written as nested item elements.
        ''' </summary>
        Public Function WritePropertyExpansion(ByVal writer As XmlTextWriter) As XmlTextWriter
            writer.WriteStartElement("item")
            writer.WriteAttributeString("name", Me.DisplayName)
            writer.WriteAttributeString("type", "String")
            writer.WriteAttributeString("value", CStr(Me.Expanded))

            For Each item As PropertyExpansionItem In Me.Children
                writer = item.WritePropertyExpansion(writer)
            Next

            writer.WriteEndElement()

            Return writer
        End Function

        ''' <summary>
        ''' Reads attributes by position, not by name: the first is the name, the second (type) is
        ''' skipped, and the third is the expanded flag. MoveToParent returns the navigator from the
        ''' attribute to the element before its child elements are selected and read recursively.
        ''' </summary>
        Public Sub ReadFromXml(ByVal iterator As Xml.XPath.XPathNodeIterator)
            iterator.Current.MoveToFirstAttribute()
            Me.DisplayName = iterator.Current.Value

            iterator.Current.MoveToNextAttribute()
            iterator.Current.MoveToNextAttribute()
            Try
                ' CBool turns "True" or "False" back into the flag. Text that cannot be converted
                ' raises InvalidCastException, which is swallowed, so Expanded keeps its default
                ' of False.
                Me.Expanded = CBool(iterator.Current.Value)
            Catch ex As InvalidCastException

            End Try

            iterator.Current.MoveToParent()
            Dim iteratorList As XPath.XPathNodeIterator = iterator.Current.SelectChildren(Xml.XPath.XPathNodeType.Element)
            If iteratorList.Count > 0 Then
                While iteratorList.MoveNext
                    Dim item As New PropertyExpansionItem
                    item.ReadFromXml(iteratorList)
                    Me.Children.Add(item)
                End While
            End If
        End Sub

        Function Clone() As Object
            ' Shallow copy, as in PropertyExpansion.Clone: the clone shares this item's
            ' ChildrenCollection.
            Dim expansion As PropertyExpansionItem = CType(Me.MemberwiseClone(), PropertyExpansionItem)
            Return expansion
        End Function

#Region " IDisposable Support "
        Private disposedValue As Boolean

        Protected Overridable Sub Dispose(ByVal disposing As Boolean)
            If Not Me.disposedValue Then
                If disposing Then
                    If _children IsNot Nothing Then
                        _children.Dispose()
                    End If
                End If
            End If
            Me.disposedValue = True
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
            Dispose(True)
            GC.SuppressFinalize(Me)
        End Sub
#End Region

    End Class

    ''' <summary>
    ''' Ordered collection of expansion items. Disposing it disposes every non-null item, which
    ''' recursively disposes their children, and then empties the collection.
    ''' </summary>
    Public Class ChildrenCollection
        Inherits ObjectModel.Collection(Of PropertyExpansionItem)
        Implements IDisposable

#Region " IDisposable Support "
        Private disposedValue As Boolean

        Protected Overridable Sub Dispose(ByVal disposing As Boolean)
            If Not Me.disposedValue Then
                If disposing Then
                    For Each item As PropertyExpansionItem In Me
                        If item IsNot Nothing Then
                            item.Dispose()
                        End If
                    Next
                    Me.Clear()
                End If
            End If
            Me.disposedValue = True
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
            Dispose(True)
            GC.SuppressFinalize(Me)
        End Sub
#End Region

    End Class


End Namespace
