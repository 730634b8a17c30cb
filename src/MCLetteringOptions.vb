' Groups five multiple-choice lettering and numbering settings into one object that can be passed
' as a single argument. The values are set once in the constructor and stored in Friend fields.
Option Explicit On
Option Strict On

Namespace ZallaLor.ValraVo
Public Class MCLetteringOptions
    ''' <summary>
    ''' These fields are Friend and not read-only, so code in the same assembly can change them
    ''' after construction.
    ''' </summary>
    Friend LetteringFormat As Enumerations.MultipleChoiceLetteringFormatEnumeration
    Friend NumberingStyle As Enumerations.NumberingStyleEnumeration
    Friend AlternateNumbering As Boolean
    Friend MaxItems As Integer
    Friend EvenItem As Boolean
    Public Sub New(ByVal letteringFormat As Enumerations.MultipleChoiceLetteringFormatEnumeration, ByVal numberingStyle As Enumerations.NumberingStyleEnumeration, ByVal alternateNumbering As Boolean, ByVal maxItems As Integer, ByVal evenItem As Boolean)
        Me.LetteringFormat = letteringFormat
        Me.NumberingStyle = numberingStyle
        Me.AlternateNumbering = alternateNumbering
        Me.MaxItems = maxItems
        Me.EvenItem = evenItem
    End Sub
End Class
End Namespace
