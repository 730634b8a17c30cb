' Builds an answer-sheet entry that shows a question number beside two images of one diagram: one
' image hidden on the key and one shown only on the key, both at the same spot. The constructor
' loads both images, puts a 10×10 blank image in place of any missing one, and shrinks any image
' wider than TextWidth. It then reserves height for the taller image plus element spacing.
' SetLocation places the number through the base class, gives both pictures one top and left, and
' moves the column down by the taller image plus padding.
Namespace ZallaLor.ValraVo
Public Class AnswerSheetDiagram
    Inherits AnswerSheetItem

    Private Diagram As New Picture
    Private DiagramKey As New Picture
    ''' <summary>
    ''' Extra gap added below the pictures in SetLocation; it is not counted in Height.
    ''' </summary>
    Private m_imagePadding As Integer = 10

    Public Sub New(ByVal objDataItem As TestItem, ByVal properties As AnswerSheetProperties, ByVal columnWidth As Integer, ByVal numberingSpacing As Integer)
        Me.MyType = "Diagram"

        Me.NumberingSpacing = numberingSpacing
        Me.QuestionIndent = properties.QuestionItems.Indent

        Dim item As ItemDiagram = CType(objDataItem, ItemDiagram)
        ' Sets TextWidth from columnWidth minus NumberingSpacing and QuestionIndent, so both must
        ' be assigned first; the scaling checks below compare against it.
        SetupNewQuestion(item, columnWidth)

        If item.ModifiedImageDiagram Is Nothing Then
            ' The blank image keeps Image non-null, so the width and height comparisons below and
            ' in SetLocation never meet Nothing.
            Diagram.Image = ImageUtilities.GetBlankImageNoBorder(10, 10)
        Else
            Diagram.Image = item.ModifiedImageDiagram
        End If

        If item.ModifiedImageDiagramKey Is Nothing Then
            DiagramKey.Image = ImageUtilities.GetBlankImageNoBorder(10, 10)
        Else
            DiagramKey.Image = item.ModifiedImageDiagramKey
        End If

        Diagram.Alignment = item.PictureAlignment
        DiagramKey.Alignment = item.PictureAlignment

        ' Only images wider than the text area are scaled down; narrower ones keep their size.
        If Diagram.Image.Width > TextWidth Then
            Diagram.Image = ImageUtilities.ScaleImageToWidth(Diagram.Image, TextWidth)
        End If

        If DiagramKey.Image.Width > TextWidth Then
            DiagramKey.Image = ImageUtilities.ScaleImageToWidth(DiagramKey.Image, TextWidth)
        End If

        ' Both pictures share one slot, so only the taller adds height: a diagram 200 tall with a
        ' key 150 tall adds 200.
        If Diagram.Image.Height >= DiagramKey.Image.Height Then
            Me.Height += Diagram.Image.Height
        Else
            Me.Height += DiagramKey.Image.Height
        End If

        If Me.NumberLabel.Height > Me.Height Then Me.Height = Me.NumberLabel.Height

        Me.Height += properties.QuestionItems.ElementSpacing
    End Sub

    Public Overrides Function SetLocation(ByVal column As PageColumn, ByVal newColumnDelegate As DelegateNewAnswerSheetColumn) As PageColumn
        Dim firstElementHeight As Integer = Me.Elements.AcquireFirstElementHeight()
        column = SetNumberingLocation(column, newColumnDelegate, firstElementHeight)

        ' Only Diagram is aligned; the key copies its Left below, so the two share an x position
        ' even when their widths differ.
        AlignPicture(column, Diagram)

        ' Uses the same comparison as the constructor, so the advance matches the height reserved
        ' for the pictures.
        If Diagram.Image.Height >= DiagramKey.Image.Height Then
            Diagram.Top = column.CurrentYPosition
            DiagramKey.Top = Diagram.Top
            column.CurrentYPosition += Diagram.Image.Height
        Else
            DiagramKey.Top = column.CurrentYPosition
            Diagram.Top = DiagramKey.Top
            column.CurrentYPosition += DiagramKey.Image.Height
        End If

        ' Each image is flagged for one output only, so the two overlapping pictures never print
        ' together.
        Diagram.IsHideOnKey = True
        column.Particles.Add(Diagram)

        DiagramKey.Left = Diagram.Left
        DiagramKey.IsShowOnKey = True
        column.Particles.Add(DiagramKey)

        column.CurrentYPosition += m_imagePadding

        Return column
    End Function

    Private Shared Function AlignPicture(ByVal column As PageColumn, ByVal picture As Picture) As PageColumn
        If Not picture.Image Is Nothing Then
            Select Case picture.Alignment
                Case "Left", "Top Left"
                    picture.Left = column.CurrentXPosition

                Case "Center", "Top Center"
                    ' Centres within the indented width: with x 90, inner width 300, indent 40 and
                    ' an image 100 wide, Left = 90 + 130 − 50 = 170.
                    picture.Left = column.CurrentXPosition + (column.InnerWidth - column.Indent) \ 2 - picture.Image.Width \ 2

                Case "Right", "Top Right"
                    picture.Left = CType(column.PaddedRight - picture.Image.Width, Integer)
            End Select
        End If

        Return column
    End Function

End Class
End Namespace
