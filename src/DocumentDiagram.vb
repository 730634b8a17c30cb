' Lays out a diagram question: question text followed by a question picture and an answer-key
' picture that share one position on the page. The constructor reserves width for numbering and
' marks, loads the picture through AddPicture and sums Height with one of the two Layout methods.
' SetLocation then places marks, numbering and text into a PageColumn. The m_HasPicture flag set
' during construction decides whether SetLocation also stacks both images.
Imports System.Drawing

Namespace ZallaLor.ValraVo
Public Class DocumentDiagram
    Inherits DocumentItem
    Private Diagram As New Picture
    Private DiagramKey As New Picture
    Private m_LineSpacing As Integer
    Private m_HasPicture As Boolean
    Private m_marksBuffer As Integer = 2

#Region " New "
    Public Sub New(ByVal objDataItem As TestItem, ByVal properties As DocumentProperties, ByVal columnWidth As Int32, ByVal numberingSpacing As Integer)

        'Set the basic properties
        MyType = "Diagram"
        IsQuestion = True
        IsLimited = True
        m_LineSpacing = properties.DocumentLayout.LineSpacing
        Me.NumberingSpacing = numberingSpacing
        QuestionPadding = properties.QuestionItems.QuestionPadding
        MaxWidth = columnWidth  'Maximun width used in wrapping graphics
        Dim objItem As ItemDiagram = CType(objDataItem, ItemDiagram)
        Me.IsSample = objItem.IsSample
        Me.ElementSpacing = properties.QuestionItems.ElementSpacing

        MarksProperties = properties.DocumentLayout.Marks

        SetupMarks(objItem.MarksValue, objItem.MarksFont, objItem.MarksColor)

        'Allocate space for the marks & Question numbers (including padding)
        SetupNumbering(objItem.QuestionNumber, objItem.NumberingFont, objItem.NumberingColor)
        ' The text width is the column minus the numbering and, when marks show, the marks spacing
        ' plus m_marksBuffer; e.g. column 400, numbering 30 and marks spacing 20 give 400 - 30 -
        ' 22 = 348.
        InnerColumnWidth = columnWidth - NumberingSpacing
        If MarksProperties.Visible Then
            InnerColumnWidth = InnerColumnWidth - (MarksProperties.Spacing + m_marksBuffer)
        End If

        objItem.TextCharacters1.ProcessHiddenText(properties.DocumentLayout.KeyTextColor)
        ' Blank 10x10 placeholders are used when the item supplies no image, so the Picture
        ' objects have an image to measure.
        If objItem.ModifiedImageDiagram Is Nothing Then Diagram.Image = ImageUtilities.GetBlankImageNoBorder(10, 10)
        If objItem.ModifiedImageDiagramKey Is Nothing Then DiagramKey.Image = ImageUtilities.GetBlankImageNoBorder(10, 10)

        'Add image to document if one is selected and is not hidden during the review
        If AddPicture(objItem.ModifiedImageDiagram, objItem.PictureAlignment) > 0 Then
            m_HasPicture = True
            DiagramKey.Image = objItem.ModifiedImageDiagramKey
            LayoutWithPicture(objItem)
        Else
            'No Picture
            LayoutWithoutPicture(objItem)
        End If

        ' This matches the QuestionPadding that SetLocation adds to the column after placing the
        ' item.
        Me.Height += QuestionPadding

    End Sub

    ''' <summary>
    ''' Returns the image's height, or 0 when the image is Nothing or assigning it raises one of the
    ''' caught exceptions, which are swallowed.
    ''' </summary>
    Public Function AddPicture(ByVal itemImage As System.Drawing.Image, ByVal alignment As String) As Integer
        If Not itemImage Is Nothing Then
            Try
                Diagram.Image = itemImage
                Diagram.Alignment = alignment
                Return Diagram.Image.Height
            Catch ex As ArgumentException
                'Error creating picture (this occured when opening a DSM created using .Net 1.1.  This image is not being saved properly in .Net 2
            Catch ex As NullReferenceException
                'If picture is improperly set, set image to Nothing.
            End Try
        End If
        Return 0
    End Function

    Private Sub LayoutWithoutPicture(ByVal item As ItemDiagram)

        Dim text1Label As New MyRichLabel(item.TextCharacters1, InnerColumnWidth, False, False, m_LineSpacing)
        RichLabels.Add(text1Label, "text1")
        ' Height grows by whichever is taller, the label keyed "number" or the text; the
        ' constructor calls this after SetupNumbering.
        If Labels("number").Height > RichLabels("text1").Height Then
            Height += Labels("number").Height
        Else
            Height += RichLabels("text1").Height
        End If

    End Sub
    Private Sub LayoutWithPicture(ByVal item As ItemDiagram)

        'Make sure the pictures can fit in the column
        If Not Diagram.Image Is Nothing AndAlso Diagram.Image.Width > Me.InnerColumnWidth Then Diagram.Image = ImageUtilities.ScaleImageToWidth(Diagram.Image, Me.InnerColumnWidth)
        If Not DiagramKey.Image Is Nothing AndAlso DiagramKey.Image.Width > Me.InnerColumnWidth Then DiagramKey.Image = ImageUtilities.ScaleImageToWidth(DiagramKey.Image, Me.InnerColumnWidth)

        Dim text1Label As New MyRichLabel(item.TextCharacters1, InnerColumnWidth, False, False, m_LineSpacing)
        RichLabels.Add(text1Label, "text1")
        Me.Height += RichLabels("text1").Height
        ' Both images are drawn at the same top, so only the taller one adds to Height; e.g.
        ' heights 120 and 150 add 150.
        If Diagram.Image.Height >= DiagramKey.Image.Height Then
            Height += Diagram.Image.Height
        Else
            Height += DiagramKey.Image.Height
        End If

    End Sub
#End Region

#Region " Set Location "
    Public Overrides Function SetLocation(ByVal column As PageColumn, ByVal newColumnDelegate As DelegateNewDocumentColumn, ByVal previousColumnDelegate As DelegatePreviousDocumentColumn) As PageColumn

        Dim Layout As String = "No"
        If m_HasPicture Then Layout = "Yes"

        ' Unless the item is kept together, text that won't fit moves the question to a new column
        ' before marks and numbering are placed, so they start with the text.
        If Not KeepTogether AndAlso RichLabels("text1").Height > column.SpaceRemaining Then
            column = GetNewColumn(column, newColumnDelegate, False)
        End If

        column = SetMarksLocation(column)
        column = SetNumberingLocation(column)

        Select Case Layout
            Case "Yes"
                column = SetLocationWithPicture(column, newColumnDelegate)
            Case Else
                column = SetLocationWithoutPicture(column)
        End Select

        column.CurrentYPosition += QuestionPadding
        Return column

    End Function

    Public Function SetLocationWithoutPicture(ByVal column As PageColumn) As PageColumn

        RichLabels("text1").SetLocation(column, 0)
        Return column

    End Function
    Public Function SetLocationWithPicture(ByVal column As PageColumn, ByVal newColumnDelegate As DelegateNewDocumentColumn) As PageColumn

        ' The question image is hidden in the answer key and DiagramKey is shown there, so the two
        ' can overlap at one spot.
        Diagram.IsHideOnKey = True

        column = RichLabels("text1").SetLocation(column, 0)
        column.CurrentYPosition += ImagePadding
        If Not KeepTogether AndAlso Diagram.Image.Height > column.SpaceRemaining Then
            column = GetNewColumn(column, newColumnDelegate, False)
        End If
        AlignPicture(column, Diagram, InnerColumnWidth)

        ' Both images get the same top and the cursor moves past the taller one; e.g. heights 120
        ' and 150 put both at Y and move Y down by 150.
        If Diagram.Image.Height >= DiagramKey.Image.Height Then
            Diagram.Top = column.CurrentYPosition
            column.CurrentYPosition += Diagram.Image.Height
            DiagramKey.Top = Diagram.Top
        Else
            DiagramKey.Top = column.CurrentYPosition
            column.CurrentYPosition += DiagramKey.Image.Height
            Diagram.Top = DiagramKey.Top
        End If

        'Set Location
        column.Particles.Add(Diagram)
        ' DiagramKey copies the left edge that AlignPicture gave Diagram, so the key image lines
        ' up over the question image.
        DiagramKey.Left = Diagram.Left
        DiagramKey.IsShowOnKey = True
        column.Particles.Add(DiagramKey)

        Return column

    End Function
#End Region

End Class
End Namespace
