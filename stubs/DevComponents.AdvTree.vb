' A small stand-in for the DevComponents.AdvTree library, written from the project's callers: a
' TreeView whose nodes take their font and colour from an ElementStyle and which raises NodeClick.
Imports System.ComponentModel
Imports DevComponents.DotNetBar

Namespace DevComponents.AdvTree
    Public Class AdvTree
        Inherits TreeView
        Implements ISupportInitialize
        Public Event NodeClick(sender As Object, e As TreeNodeMouseEventArgs)
        Public ReadOnly Property BackgroundStyle As New ElementStyle
        Public Property DragDropEnabled As Boolean
        Public Property DragDropNodeCopyEnabled As Boolean
        Public Property LicenseKey As String
        Public Property MultiNodeDragCountVisible As Boolean
        Public Property MultiNodeDragDropAllowed As Boolean
        Public Property NodesConnector As NodeConnector
        Public Property NodeStyle As ElementStyle
        Public ReadOnly Property Styles As New List(Of ElementStyle)

        Protected Overrides Sub OnNodeMouseClick(e As TreeNodeMouseClickEventArgs)
            MyBase.OnNodeMouseClick(e)
            RaiseEvent NodeClick(Me, New TreeNodeMouseEventArgs(TryCast(e.Node, Node), e.Button))
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class Node
        Inherits TreeNode
        Private _style As ElementStyle

        Public Sub New(text As String)
            MyBase.New(text)
        End Sub

        ''' <summary>
        ''' Read-only in this stub; the library's Node.Expanded can also be set, which expands or
        ''' collapses the node.
        ''' </summary>
        Public ReadOnly Property Expanded As Boolean
            Get
                Return IsExpanded
            End Get
        End Property

        Public Property Style As ElementStyle
            Get
                Return _style
            End Get
            Set(value As ElementStyle)
                _style = value
                NodeFont = value?.Font
                If value Is Nothing Then
                    ForeColor = Color.Empty
                Else
                    ForeColor = value.TextColor
                End If
            End Set
        End Property
    End Class

    Public Class NodeConnector
        Public Property LineColor As Color
    End Class

    Public Class TreeNodeMouseEventArgs
        Inherits EventArgs
        Public ReadOnly Property Node As Node
        Public ReadOnly Property Button As MouseButtons

        Public Sub New(node As Node, button As MouseButtons)
            Me.Node = node
            Me.Button = button
        End Sub
    End Class
End Namespace
