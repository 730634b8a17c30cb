Namespace ZallaLor.ValraVo

    ''' <summary>
    ''' One numbered blank of a fill-in-the-blanks entry: an answer line, with the missing word on it
    ''' in the key colour only on the key. Long words wrap onto further lines within textWidth.
    ''' </summary>
    Public Class AnswerSheetWordElement
        Inherits AnswerSheetListElement

        Public Sub New(ByVal properties As AnswerSheetProperties, _
                       ByVal number As String, _
                       ByVal wordCharacters As RichTextCharacterCollection, _
                       ByVal textWidth As Integer, _
                       ByVal numberingWidth As Integer, _
                       ByVal numberingFont As System.Drawing.Font, _
                       ByVal numberingColor As System.Drawing.Color)
            MyBase.New(properties, number, wordCharacters, textWidth, numberingWidth, numberingFont, numberingColor, True)
        End Sub

    End Class

End Namespace
