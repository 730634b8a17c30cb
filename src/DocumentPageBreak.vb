' Represents a forced break: the item adds no height and, when placed, only asks for a new column,
' passing True where content items pass False.
Namespace ZallaLor.ValraVo
Public Class DocumentPageBreak
    Inherits DocumentItem


#Region "Constructor(s)"

    Public Sub New()

        MyType = "Page Break"
        IsNonTextItem = True

        Height = 0

    End Sub

#End Region

#Region "Methods"
    Public Overrides Function SetLocation(ByVal column As PageColumn, ByVal newColumnDelegate As DelegateNewDocumentColumn, ByVal previousColumnDelegate As DelegatePreviousDocumentColumn) As PageColumn

        column = DocumentItem.GetNewColumn(column, newColumnDelegate, True)
        Return column
    End Function
#End Region



End Class
End Namespace
