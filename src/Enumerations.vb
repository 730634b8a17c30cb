Namespace ZallaLor.ValraVo

    ''' <summary>
    ''' Numbering of the fill-in-the-blank answers on the answer sheet. The values must stay equal to
    ''' those of Enumerations.FillBlanksNumberingStyleEnumeration, because AnswerSheetFillBlank
    ''' compares the two as Integer.
    ''' </summary>
    Public Enum ElementNumberingStyle
        Lowercase_Letters = 0
        Uppercase_Letters = 1
        Numbers = 2
        None = 3
    End Enum

    Namespace Enumerations

        ' The property grid pairs the PropertyValueDisplayedAs labels with these values by position,
        ' so the declaration order below follows the labels and must not change.

        ''' <summary>Labels "Lower Case", "Upper Case", "Numeric".</summary>
        Public Enum NumberingStyleEnumeration
            Lowercase = 0
            Uppercase = 1
            Numeric = 2
        End Enum

        ''' <summary>Labels "Lower Case", "Upper Case", "Numeric", "None".</summary>
        Public Enum FillBlanksNumberingStyleEnumeration
            Lowercase = 0
            Uppercase = 1
            Numeric = 2
            None = 3
        End Enum

        ''' <summary>Zero-based: the layout adds 1 to get the column count.</summary>
        Public Enum DocumentColumnEnumeration
            OneColumn = 0
            TwoColumns = 1
        End Enum

        ''' <summary>Zero-based: the answer sheet adds 1 to get the column count (1 to 4).</summary>
        Public Enum FourColumnEnumeration
            OneColumn = 0
            TwoColumns = 1
            ThreeColumns = 2
            FourColumns = 3
        End Enum

        ''' <summary>Labels "Left", "Right".</summary>
        Public Enum AlignmentEnumeration
            Left = 0
            Right = 1
        End Enum

        ''' <summary>
        ''' Section title alignment. DocumentSectionTitle passes the value on as a StringAlignment
        ''' (Near, Center, Far), so the values must stay 0, 1 and 2.
        ''' </summary>
        Public Enum AlignmentEnumerationB
            Left = 0
            Center = 1
            Right = 2
        End Enum

        ''' <summary>Labels "Small", "Medium", "Large".</summary>
        Public Enum BubbleSizeEnumeration
            Small = 0
            Medium = 1
            Large = 2
        End Enum

        ''' <summary>Labels "All Letters", "No Letter I", "No Letter E or I".</summary>
        Public Enum MultipleChoiceLetteringFormatEnumeration
            Normal = 0
            NoLetterI = 1
            NoLetterEorI = 2
        End Enum

        ''' <summary>Labels "Prompt - Answer", "Answer - Prompt".</summary>
        Public Enum PromptOrderEnumeration
            PromptFirst = 0
            AnswerFirst = 1
        End Enum

        ''' <summary>
        ''' Ids given to property grid rows. The grid's Property.Id is cast to this type; rows with an
        ''' edit button are appended with id 6.
        ''' </summary>
        Public Enum PropertyIdEnumeration
            EditButton = 6
        End Enum

        ''' <summary>
        ''' Tags put on property grid rows. The grid compares them by name (Tag.ToString).
        ''' </summary>
        Public Enum PropertyTagEnumeration
            Refresh
            Category
            UpdateFillBlankStyle
        End Enum

    End Namespace

End Namespace
