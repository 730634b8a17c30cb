' A property grid that edits a DocumentTitleGroupProperties and reports user actions as events.
' Every property change raises OnRefresh, and a property button click raises OnEdit with the
' property's Id and Name. SavePropertyExpansion records the expanded or collapsed state of the
' whole property tree into a PropertyExpansion, and ApplyPropertyExpansion later reapplies it,
' pairing saved items with grid properties by position and checking display names. Up/down buttons
' step two numeric properties by fixed amounts.
Imports ZallaLor.ValraVo.EventArguments
Imports VisualHint.SmartPropertyGrid
Imports System.Drawing

Namespace ZallaLor.ValraVo
Public Class TitleGroupPropertyGridCollection
    Inherits PropertyGrid

#Region "Events"
#Region " Event: OnEdit"
    Public Event OnEdit As EventHandler(Of EditEventArgs)

#End Region

#Region " Event: OnRefresh"
    Public Event OnRefresh As EventHandler(Of MyEventArgs)

#End Region

    Public Sub DoRefresh()
        RaiseEvent OnRefresh(Me, New MyEventArgs)
    End Sub

#End Region

#Region "Constructor"

    Public Sub New()
        Dock = DockStyle.Fill
        PropertyVerticalMargin = 8
        Font = FontUtilities.GetSafeFont("Verdana", 8.0!, FontStyle.Regular)
        HighlightedTextColor = Color.White
        GridBackColor = Color.White
        GridForeColor = Color.Black
        GridColor = Color.FromArgb(255, 213, 220, 229)
        SelectedBackColor = Color.LightSteelBlue
        SelectedNotFocusedBackColor = Color.Gainsboro
        CommentsBackColor = Color.White
        ValueNotValidBehaviorMode = ValueNotValidBehaviorModes.IgnoreAndRestore
        CommentsVisibility = True
        CommentsHeight = 50
        ToolTipMode = ToolTipModes.ToolTipsOnLabels Or ToolTipModes.ToolTipsOnValues
    End Sub

#End Region

    ''' <summary>
    ''' The properties object fills this grid itself; a Nothing argument fails on the call.
    ''' </summary>
    Public Sub LoadProperties(ByVal properties As DocumentTitleGroupProperties)
        properties.GetProperties(Me)
    End Sub

    ''' <summary>
    ''' An empty saved state collapses everything and expands only the first top-level property.
    ''' Otherwise, saved items and top-level properties are walked in step. The enumerator stops
    ''' advancing at RightBound, so any extra saved items are all tried against that final position.
    ''' </summary>
    Public Sub ApplyPropertyExpansion(ByVal propertyExpansion As PropertyExpansion)
        Dim enumerator As PropertyEnumerator = FirstProperty.GetSiblingEnumerator
        If propertyExpansion.Children.Count = 0 Then
            ExpandAllProperties(False)
            ExpandProperty(enumerator, True)
        Else
            ' Apply Expansion to first level.
            For Each item As PropertyExpansionItem In propertyExpansion.Children
                ApplyPropertyExpansionItem(item, enumerator)
                If enumerator <> enumerator.RightBound Then
                    enumerator.MoveNext()
                End If
            Next
        End If
    End Sub

    Public Sub ApplyPropertyExpansionItem(ByVal item As PropertyExpansionItem, ByVal enumerator As PropertyEnumerator)
        ' Expand this property item if its expanded.
        Try
            ' A property is changed only when its name matches the saved one, so a moved or
            ' renamed property keeps its current state. A NullReferenceException here just skips
            ' the item.
            If enumerator.Property.DisplayName = item.DisplayName Then
                ExpandProperty(enumerator, item.Expanded)
            End If
        Catch ex As NullReferenceException
        End Try

        ' Now look into the children.
        If item.Children.Count > 0 Then
            Try
                ' Recurses into the children with the same positional pairing. A failure anywhere
                ' in the subtree abandons the rest of that subtree.
                Dim e As PropertyEnumerator = enumerator.Children
                For Each i As PropertyExpansionItem In item.Children
                    ApplyPropertyExpansionItem(i, e)
                    If e <> e.RightBound Then
                        e.MoveNext()
                    End If
                Next
            Catch ex As NullReferenceException
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Clears the passed object and refills it, then returns that same instance rather than a new
    ''' one.
    ''' </summary>
    Public Function SavePropertyExpansion(ByVal propertyExpansion As PropertyExpansion) As PropertyExpansion
        Dim enumerator As PropertyEnumerator = FirstProperty.GetSiblingEnumerator
        propertyExpansion.Children.Clear()
        While enumerator <> enumerator.RightBound
            Dim t As New PropertyExpansionItem
            t.Expanded = enumerator.Property.Expanded
            t.DisplayName = enumerator.Property.DisplayName

            ' Each top-level property's subtree is recorded depth-first through
            ' AddPropertyExpansion, in grid order, which matches the order ApplyPropertyExpansion
            ' relies on.
            Dim siblingEnumerator As PropertyEnumerator = enumerator.Children
            While siblingEnumerator <> siblingEnumerator.RightBound
                AddPropertyExpansion(siblingEnumerator, t)
                siblingEnumerator.MoveNext()
            End While
            propertyExpansion.Children.Add(t)

            enumerator.MoveNext()
        End While
        Return propertyExpansion
    End Function

    Private Sub AddPropertyExpansion(ByVal enumerator As PropertyEnumerator, ByVal parent As PropertyExpansionItem)
        Dim t As New PropertyExpansionItem
        t.Expanded = enumerator.Property.Expanded
        t.DisplayName = enumerator.Property.DisplayName
        Dim c As PropertyEnumerator = enumerator.Children
        While c <> c.RightBound
            AddPropertyExpansion(c, t)
            c.MoveNext()
        End While
        parent.Children.Add(t)
    End Sub

    Protected Overrides Sub OnPropertyChanged(ByVal e As VisualHint.SmartPropertyGrid.PropertyChangedEventArgs)
        ' Listeners are notified before the base class handles the change.
        DoRefresh()
        MyBase.OnPropertyChanged(e)
    End Sub

    Protected Overrides Sub OnPropertyButtonClicked(ByVal e As VisualHint.SmartPropertyGrid.PropertyButtonClickedEventArgs)
        ' The property's numeric Id is cast to PropertyIdEnumeration, so grid Ids must match that
        ' enumeration's values.
        RaiseEvent OnEdit(Me, New EditEventArgs(CType(e.PropertyEnum.Property.Id, Enumerations.PropertyIdEnumeration), e.PropertyEnum.Property.Name))
        MyBase.OnPropertyButtonClicked(e)
    End Sub

    Protected Overrides Sub OnPropertyUpDown(ByVal e As VisualHint.SmartPropertyGrid.PropertyUpDownEventArgs)
        Dim intChange As Integer
        ' Id 4 (font size) steps by 1 and Id 5 steps by 5. Any other Id leaves intChange at 0, so
        ' the value is written back unchanged.
        Select Case e.PropertyEnum.Property.Id
            Case 4
                'Font Size
                If e.ButtonPressed = PropertyUpDownEventArgs.UpDownButtons.UpButton Then
                    intChange = 1
                Else
                    intChange = -1
                End If
            Case 5
                If e.ButtonPressed = PropertyUpDownEventArgs.UpDownButtons.UpButton Then
                    intChange = 5
                Else
                    intChange = -5
                End If
        End Select

        Dim i As Integer
        Dim blnSuccess As Boolean
        ' Text that is not an integer is passed on untouched. For example, with Id 5, "10" and the
        ' up button become "15" before the base handler sees it.
        blnSuccess = Integer.TryParse(e.Value, i)
        If blnSuccess = True Then
            Dim j As Integer = i + intChange
            e.Value = CStr(j)
        End If
        MyBase.OnPropertyUpDown(e)
    End Sub
End Class
End Namespace
