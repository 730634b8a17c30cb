' Lays out an instruction block as one rich-text label at the full column width, with no numbering
' or marks, after its hidden text is processed with the key text color.
Imports System.Drawing

Namespace ZallaLor.ValraVo
Public Class DocumentInstructions
    Inherits DocumentItem


#Region " New "
    Public Sub New(ByVal objDataItem As TestItem, ByVal properties As DocumentProperties, ByVal columnWidth As Int32)

        MyType = "Instructions"
        Dim objItem As ItemInstructions = CType(objDataItem, ItemInstructions)
        objItem.TextCharacters1.ProcessHiddenText(properties.DocumentLayout.KeyTextColor)

        'Add labels
        Dim text1Label As New MyRichLabel(objItem.TextCharacters1, columnWidth, False, False, properties.DocumentLayout.LineSpacing)
        RichLabels.Add(text1Label, "text1")

    End Sub
#End Region


#Region " Set Location "
    Public Overrides Function SetLocation(ByVal column As PageColumn, ByVal newColumnDelegate As DelegateNewDocumentColumn, ByVal previousColumnDelegate As DelegatePreviousDocumentColumn) As PageColumn

        'Reset the indent and set the text to the padded column.
        column.Indent = 0
        ' Indent is set to 0 and X to the padded left edge, so the instructions start at the
        ' column edge whatever indent an earlier item left; the text may continue into new
        ' columns.
        column.CurrentXPosition = column.PaddedLeft
        column = RichLabels("text1").SetLocation(column, newColumnDelegate, KeepTogether, False, False)

        Return column

    End Function
#End Region

End Class
End Namespace
