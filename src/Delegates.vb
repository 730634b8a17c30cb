Namespace ZallaLor.ValraVo

    ''' <summary>
    ''' Hands a document item the next page column; pageBreak True starts a new page.
    ''' </summary>
    Public Delegate Function DelegateNewDocumentColumn(ByVal pageBreak As Boolean) As PageColumn

    ''' <summary>
    ''' Hands a document item a column it has already been laid out in.
    ''' </summary>
    Public Delegate Function DelegatePreviousDocumentColumn(ByVal pageIndex As Integer, ByVal columnIndex As Integer) As PageColumn

    ''' <summary>
    ''' Hands an answer sheet item the next answer sheet column.
    ''' </summary>
    Public Delegate Function DelegateNewAnswerSheetColumn() As PageColumn

    ''' <summary>
    ''' Tells the test that the fill-in-the-blank numbering style has changed.
    ''' </summary>
    Public Delegate Sub DelegateUpdateFillBlankStyle()

End Namespace
