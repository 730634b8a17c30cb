Namespace ZallaLor.ValraVo

    ''' <summary>
    ''' The elements of one answer-sheet entry. Disposing it disposes every element.
    ''' </summary>
    Public Class AnswerSheetElementsCollection
        Inherits DocumentElementsCollection

        ''' <summary>
        ''' Height of the first element, or 0 when there is none. The entry's number is kept with it.
        ''' </summary>
        Public Function AcquireFirstElementHeight() As Integer
            If Me.Count > 0 Then
                Return Me(0).Height
            Else
                Return 0
            End If
        End Function

    End Class

End Namespace
