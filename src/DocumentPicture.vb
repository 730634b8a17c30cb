' Lays out a standalone picture with optional text. The constructor prepares the text, lets the
' base AddPicture fill Picture and IsPictureTextAligned, and measures Height: stacked heights add,
' while side-by-side uses the taller. SetLocation checks the fit, clears the indent, places the
' picture and text in the order the alignment sets, then adds QuestionPadding.
Imports ZallaLor.ValraVo

Namespace ZallaLor.ValraVo
Public Class DocumentPicture
    Inherits DocumentItem

#Region "Variables"
    Private m_LineSpacing As Integer
#End Region

#Region "Constructor(s)"

    Public Sub New(ByVal objDataItem As TestItem, ByVal properties As DocumentProperties, ByVal columnWidth As Integer)


        MyType = "Picture"
        m_LineSpacing = properties.DocumentLayout.LineSpacing

        'Setup item
        Dim item As ItemPicture = DirectCast(objDataItem, ItemPicture)
        ' Hidden text is processed with the key text colour before the text is measured.
        item.TextCharacters1.ProcessHiddenText(properties.DocumentLayout.KeyTextColor)
        ' InnerColumnWidth is set directly to the full column width; both layout methods and
        ' SetLocationWithPicture use it.
        InnerColumnWidth = columnWidth

        ' A positive return from AddPicture is taken to mean a picture is present.
        If AddPicture(item.PictureImage, item.PictureAlignment) > 0 Then
            LayoutWithPicture(item)
        Else
            LayoutWithoutPicture(item)
        End If

    End Sub
#End Region

#Region "Methods"
    Private Sub LayoutWithoutPicture(ByVal item As ItemPicture)

        Dim myText As MyRichLabel
        myText = New MyRichLabel(item.TextCharacters1, InnerColumnWidth, False, False, m_LineSpacing)
        RichLabels.Add(myText, "text1")
        Height += RichLabels("text1").Height

    End Sub
    Private Sub LayoutWithPicture(ByVal item As ItemPicture)


        'If the image has already been stored with constrained dimensions, skip next if statement
        If Picture.Image IsNot Nothing Then
            If Picture.Image.Width > InnerColumnWidth Then Picture.Image = ImageUtilities.ScaleImageToWidth(Picture.Image, InnerColumnWidth)
        End If

        If IsPictureTextAligned Then
            ' Example: a 400 column with a 120-wide picture leaves 280 minus ImagePadding for the
            ' text.
            PrimaryTextWidth = InnerColumnWidth - Picture.Image.Width - ImagePadding
        Else
            PrimaryTextWidth = InnerColumnWidth
        End If

        Dim myText As MyRichLabel
        myText = New MyRichLabel(item.TextCharacters1, PrimaryTextWidth, False, False, m_LineSpacing)
        RichLabels.Add(myText, "text1")

        ' For a stacked picture, the label and picture heights add, so 150 and 200 give 350.
        If Not IsPictureTextAligned Then
            Height += RichLabels("text1").Height
            Height += Picture.Image.Height
        End If

        ' Beside the text, only the taller counts, so a label of 150 beside a 200-high picture
        ' adds 200.
        If IsPictureTextAligned Then
            If RichLabels("text1").Height > Picture.Image.Height Then
                Height += RichLabels("text1").Height
            Else
                Height += Picture.Image.Height
            End If
        End If

    End Sub
    Public Overrides Function SetLocation(ByVal column As PageColumn, ByVal newColumnDelegate As DelegateNewDocumentColumn, ByVal previousColumnDelegate As DelegatePreviousDocumentColumn) As PageColumn

        ' Becomes "Yes" when a picture is stored, with its height in AnswerPictureHeight;
        ' otherwise that height stays 0.
        Dim answerPictureSetting As String = "No"
        Dim AnswerPictureHeight As Integer

        If Picture.Image IsNot Nothing Then
            answerPictureSetting = "Yes"
            AnswerPictureHeight = Picture.Image.Height
        End If

        ' A picture above or below the text is tested with their stacked sum; otherwise only the
        ' taller of the text and the picture is tested against the remaining space.
        If answerPictureSetting = "Yes" AndAlso Not IsPictureTextAligned Then
            If RichLabels("text1").Height + AnswerPictureHeight + ImagePadding > column.SpaceRemaining Then
                column = GetNewColumn(column, newColumnDelegate, False)
            End If
        ElseIf RichLabels("text1").Height > AnswerPictureHeight Then
            If RichLabels("text1").Height > column.SpaceRemaining Then
                column = GetNewColumn(column, newColumnDelegate, False)
            End If
        Else
            If AnswerPictureHeight > column.SpaceRemaining Then
                column = GetNewColumn(column, newColumnDelegate, False)
            End If
        End If

        ' Clears the indent and returns X to the padded left edge, so the item starts flush left
        ' whatever came before it.
        column.Indent = 0
        column.CurrentXPosition = column.PaddedLeft

        If answerPictureSetting = "Yes" Then
            SetLocationWithPicture(column)
        Else
            SetLocationWithoutPicture(column)
        End If

        ' QuestionPadding follows the item on both paths.
        column.CurrentYPosition += QuestionPadding

        Return column
    End Function
    Public Sub SetLocationWithoutPicture(ByVal column As PageColumn)
        RichLabels("text1").SetLocation(column, 0)
    End Sub
    Public Sub SetLocationWithPicture(ByVal column As PageColumn)

        If Not IsPictureTextAligned Then

            ' For top alignments: picture, then ImagePadding, then text.
            If Picture.Alignment = "Top Left" Or Picture.Alignment = "Top Center" Or Picture.Alignment = "Top Right" Then

                If Picture.Image IsNot Nothing Then
                    AlignPicture(column, Picture, Me.InnerColumnWidth)

                    Picture.Top = column.CurrentYPosition

                    column.CurrentYPosition += Picture.Image.Height
                    column.Particles.Add(Picture)
                    column.CurrentYPosition += ImagePadding
                End If
            End If

            column = RichLabels("text1").SetLocation(column, 0)

            ' For bottom alignments: text, then ImagePadding, then the picture. Other stacked
            ' alignments place only the text.
            If Picture.Alignment = "Bottom Left" Or Picture.Alignment = "Bottom Center" Or Picture.Alignment = "Bottom Right" Then
                column.CurrentYPosition += ImagePadding
                AlignPicture(column, Picture, Me.InnerColumnWidth)
                Picture.Top = column.CurrentYPosition

                column.CurrentYPosition += Picture.Image.Height
                column.Particles.Add(Picture)
            End If
        End If

        If IsPictureTextAligned Then
            ' Both side-by-side orders return to yStart, so the picture and the text share a top
            ' edge.
            Dim yStart As Integer = column.CurrentYPosition
            If Picture.Alignment = "Left of Text" Then

                AlignPicture(column, Picture, Me.InnerColumnWidth)
                Picture.Top = column.CurrentYPosition

                column.Particles.Add(Picture)
                ' For Left of Text, X moves past the picture plus ImagePadding so the text starts
                ' to its right.
                column.CurrentXPosition += Picture.Image.Width + ImagePadding

                column = RichLabels("text1").SetLocation(column, 0)

                column.CurrentYPosition = yStart
            End If

            If Picture.Alignment = "Right of Text" Then
                ' For Right of Text, the text goes first, then Y is reset so the picture lines up
                ' with the text's top.
                column = RichLabels("text1").SetLocation(column, 0)
                column.CurrentYPosition = yStart

                AlignPicture(column, Picture, Me.InnerColumnWidth)
                Picture.Top = column.CurrentYPosition
                column.Particles.Add(Picture)
            End If

            ' The item ends below the taller of picture and text, and X returns to PaddedLeft plus
            ' Indent.
            If Picture.Image.Height > RichLabels("text1").Height Then
                column.CurrentYPosition += Picture.Image.Height
            Else
                column.CurrentYPosition += RichLabels("text1").Height
            End If

            column.CurrentXPosition = column.PaddedLeft + column.Indent
        End If
    End Sub
#End Region

End Class
End Namespace
