Namespace ZallaLor.ValraVo
''' <summary>
''' The title group of an answer sheet's first page. It lays out and draws exactly like the document
''' TitleGroup (Draw, DrawPdf and Dispose are inherited); only the settings type differs.
''' </summary>
<Serializable()>
Public Class AnswerSheetTitleGroup
    Inherits TitleGroup

    Public Overloads Sub Build(ByVal left As Integer, ByVal top As Integer, _
                               ByVal width As Integer, ByVal objProperties As AnswerSheetTitleGroupProperties)
        If objProperties Is Nothing Then Throw New ArgumentNullException("objProperties")
        MyBase.Build(left, top, width, AsDocumentProperties(objProperties))
    End Sub

    ''' <summary>
    ''' Copies the answer-sheet settings into a document title group settings object. Its own
    ''' default fonts and picture are disposed first; being disposed already, it never disposes the
    ''' fonts and picture it borrows here, which stay owned by the answer-sheet settings.
    ''' </summary>
    Private Shared Function AsDocumentProperties(ByVal source As AnswerSheetTitleGroupProperties) As DocumentTitleGroupProperties
        Dim target As New DocumentTitleGroupProperties
        target.Dispose()
        target.TotalMarks = source.TotalMarks
        target.Visible = source.Visible
        target.AnswerKeyImage = source.AnswerKeyImage
        target.BottomPadding = source.BottomPadding
        target.Fields.Field1 = source.Fields.Field1
        target.Fields.Field2 = source.Fields.Field2
        target.Fields.Field3 = source.Fields.Field3
        target.Fields.Field4 = source.Fields.Field4
        target.Fields.FieldsFont = source.Fields.FieldsFont
        target.Fields.FieldsColor = source.Fields.FieldsColor
        target.Title.TitleText = source.Title.TitleText
        target.Title.TitleFont = source.Title.TitleFont
        target.Title.TitleColor = source.Title.TitleColor
        target.Instructions.InstructionsVisible = source.Instructions.InstructionsVisible
        target.Instructions.InstructionsText = source.Instructions.InstructionsText
        target.Instructions.InstructionsFont = source.Instructions.InstructionsFont
        target.Instructions.InstructionsColor = source.Instructions.InstructionsColor
        target.Lines.LineVisible = source.Lines.LineVisible
        target.Lines.LineColor = source.Lines.LineColor
        target.Lines.LineWidth = source.Lines.LineWidth
        target.Picture.PictureVisible = source.Picture.PictureVisible
        target.Picture.PictureAlign = source.Picture.PictureAlign
        target.Picture.Image = source.Picture.Image
        Return target
    End Function

End Class
End Namespace
