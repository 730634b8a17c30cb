Namespace ZallaLor.ValraVo
''' <summary>
''' The title group grid of the answer sheet. Events, look and behaviour come from the document's
''' TitleGroupPropertyGridCollection; only the settings type that fills it differs.
''' </summary>
Public Class AnswerSheetTitleGroupPropertyGridCollection
    Inherits TitleGroupPropertyGridCollection

    Public Overloads Sub LoadProperties(ByVal properties As AnswerSheetTitleGroupProperties)
        properties.GetProperties(Me)
    End Sub

End Class
End Namespace
