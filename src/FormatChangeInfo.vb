Namespace ZallaLor.ValraVo

    ''' <summary>
    ''' What the font format dialog asks to change: which parts of the font, and which kinds of
    ''' text. Filled from the dialog's check boxes.
    ''' </summary>
    Public Class FormatChangeInfo

        Public Property ApplyFontFace As Boolean
        Public Property ApplyFontSize As Boolean
        Public Property ApplyFontStyle As Boolean
        Public Property ApplyColor As Boolean

        ''' <summary>
        ''' Also store the new font and color as the program defaults.
        ''' </summary>
        Public Property MakeDefault As Boolean

        Public Property Questions As Boolean
        Public Property Instructions As Boolean
        Public Property Marks As Boolean
        Public Property Numbering As Boolean
        Public Property PictureCaptions As Boolean
        Public Property SectionTitles As Boolean
        Public Property TextBlocks As Boolean

    End Class

End Namespace
