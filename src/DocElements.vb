' Lays out the answer rows of a question on a page: a multiple-choice row, an ordering row and a
' true/false row, each a DocElement. Each constructor reads the document settings, clones and
' shrinks any image, builds the number label, bubble or blank, and rich text, then sets Height to
' the taller of text and image. SetLocation is meant to be called after construction. It places
' those parts left to right from the column's current position, adds them to the column's
' particles, moves the column's Y past the row and puts X back where the row began. The
' multiple-choice and true/false rows run the same code and differ only in which group of settings
' they read.
Imports System.Drawing.Printing
Imports ZallaLor.ValraVo
Imports ZallaLor.ValraVo.Enumerations
Imports ZallaLor.ValraVo.Design
Imports System.Drawing.Drawing2D
Imports System.Xml.XPath
Imports System.Security.Policy


Namespace ZallaLor.ValraVo
    ''' <summary>
    ''' Defines a multiple-choice answer.
    ''' </summary>
    Public Class DocMultipleChoiceElements
        Inherits DocElement

#Region " Variables "
        ''' <summary>
        ''' True when the answer number is drawn inside the bubble. False puts a smaller bubble
        ''' beside a number that ends in a period. Read from the multiple-choice settings here and
        ''' used again by SetLocation to pick the layout.
        ''' </summary>
        Private m_answersInCircles As Boolean
        ''' <summary>
        ''' Horizontal gap from the settings, added after the bubble and, when the number is
        ''' separate, after the number as well.
        ''' </summary>
        Private m_bubbleSpacing As Integer
        ''' <summary>
        ''' Gap kept between the image and the text. It is taken off the text width here and added
        ''' to X when placing.
        ''' </summary>
        Private m_imagePadding As Integer = 5
#End Region

#Region " Properties "
        ''' <summary>
        ''' Answer bubble. Its Diameter also drives the width taken from the text, the size of the
        ''' number square and the extra space added after a short row.
        ''' </summary>
        Public Property Ellipse As MyEllipse

        Public Property RichTextLabel As MyRichLabel

        Public Property MaxNumberWidth As Integer
#End Region

#Region " Constructors "
        ''' <summary>
        ''' Builds every part at its final size so Height is known before placement. width is the
        ''' whole row width available, and answer is passed to the ellipse together with the key
        ''' bubble color.
        ''' </summary>
        Public Sub New(ByVal properties As DocumentProperties, _
            ByVal number As String, _
            ByVal textCharacters As RichTextCharacterCollection, _
            ByVal width As Integer, _
            ByVal answer As Boolean, _
            ByVal image As Image, _
            ByVal numberingFont As Font, ByVal numberingColor As Color)

            m_answersInCircles = properties.QuestionItems.MultipleChoice.AnswerNumberingInCircles
            m_bubbleSpacing = properties.QuestionItems.MultipleChoice.AnswerCirclesSpacing

            ' Hidden text is processed with the key text color before the text label is built and
            ' measured from these characters.
            textCharacters.ProcessHiddenText(properties.DocumentLayout.KeyTextColor)

            If image IsNot Nothing Then
                ' The caller's image is cloned, so the scaling below replaces only this element's
                ' copy.
                Me.Picture.Image = ImageUtilities.GetClonedImage(image)
            End If

            Dim ellipseDiameter As Integer
            Dim bubbleHeight As Decimal

            ' Bubble size is a multiple of the width of "M" in the numbering font. Any unlisted
            ' size falls back to the medium multiple of 1.8.
            Select Case properties.QuestionItems.MultipleChoice.BubbleSize
                Case BubbleSizeEnumeration.Small
                    bubbleHeight = 1.6D
                Case BubbleSizeEnumeration.Medium
                    bubbleHeight = 1.8D
                Case BubbleSizeEnumeration.Large
                    bubbleHeight = 2D
                Case Else
                    bubbleHeight = 1.8D
            End Select
            ' A bubble beside the number is 0.6 smaller. With "M" 10 pixels wide, medium gives 18
            ' inside a circle but 12 beside one.
            If m_answersInCircles = False Then
                bubbleHeight -= 0.6D 'subtract margin for standard alternate bubble.
            End If
            ' The product becomes whole pixels through the conversion to Integer.
            ellipseDiameter = CType(StringUtilities.GetNonBufferedStringWidth("M", numberingFont) * bubbleHeight, Integer)

            Ellipse = New MyEllipse(ellipseDiameter, _
                                   numberingColor, _
                                   properties.DocumentLayout.KeyBubbleColor, _
                                   properties.QuestionItems.MultipleChoice.AnswerCirclesVisible, _
                                   answer)

            ' w tracks the width left for the text once the number, bubble and image are taken
            ' out.
            Dim w As Integer = width

            ' With an empty number no label is made, and the width goes entirely to the picture
            ' and text.
            If number <> String.Empty Then
                ' Beside the bubble, the label's own width plus the diameter plus 5 is removed.
                ' For example, width 400, label 14 and diameter 12 leave 369.
                If m_answersInCircles = False Then
                    number = number + "."
                    NumberLabel = New MyLabel(number, numberingFont, numberingColor)
                    w -= NumberLabel.Width + Ellipse.Diameter + 5
                Else
                    ' Inside the bubble, the label is a square the size of the ellipse with
                    ' centered text, so only the diameter plus 5 is removed.
                    NumberLabel = New MyLabel(number, ellipseDiameter, ellipseDiameter, numberingFont, numberingColor)
                    NumberLabel.DrawInRectangle = True
                    NumberLabel.Alignment = StringAlignment.Center
                    NumberLabel.LineAlignment = StringAlignment.Center
                    w -= Ellipse.Diameter + 5
                End If
            End If

            If Me.Picture.Image IsNot Nothing Then
                ' An image wider than the remaining width less padding is scaled down. With 369
                ' left, anything wider than 364 becomes 364 wide.
                If Me.Picture.Image IsNot Nothing AndAlso Me.Picture.Image.Width > w - m_imagePadding Then
                    Me.Picture.Image = ImageUtilities.ScaleImageToWidth(Me.Picture.Image, w - m_imagePadding)
                End If

                ' The text gets what the image and its padding leave. A 100-wide image on 369
                ' leaves 264.
                w -= Me.Picture.Image.Width + m_imagePadding

                RichTextLabel = New MyRichLabel(textCharacters, w, _
                                                 False, False, properties.DocumentLayout.LineSpacing)

                ' Row height is the taller of text and image, so the next row starts below both.
                If RichTextLabel.Height > Me.Picture.Image.Height Then
                    Me.Height = RichTextLabel.Height
                Else
                    Me.Height = Me.Picture.Image.Height
                End If
            Else
                RichTextLabel = New MyRichLabel(textCharacters, w, _
                                                 False, False, properties.DocumentLayout.LineSpacing)

                Me.Height = RichTextLabel.Height
            End If
        End Sub
#End Region

#Region " Methods "
        ''' <summary>
        ''' Places the parts in the order bubble, number, image, text, adding each to the column's
        ''' particles. Returns the same column with its position moved below the row.
        ''' </summary>
        Public Overrides Function SetLocation(column As PageColumn) As PageColumn

            Dim leftPosition As Integer = column.CurrentXPosition
            Dim y As Integer
            ' The row starts 2 pixels in from the column's current X.
            column.CurrentXPosition += 2

            If m_answersInCircles = False Then

                Ellipse.Left = column.CurrentXPosition
                Ellipse.Top = column.CurrentYPosition
                column.Particles.Add(Ellipse)

                column.CurrentXPosition += Ellipse.Diameter + m_bubbleSpacing

                ' Moves Y so the middle of the number sits on the middle of the bubble, one pixel
                ' lower. Diameter 12 and label height 16 give 6 - 8 + 1 = -1, and the picture and
                ' text then start from this shifted Y.
                column.CurrentYPosition += _
                    (Ellipse.Diameter \ 2) - _
                    (NumberLabel.Height \ 2) + 1

                NumberLabel.Left = column.CurrentXPosition
                NumberLabel.Top = column.CurrentYPosition
                column.Particles.Add(NumberLabel)

                column.CurrentXPosition += NumberLabel.Width + m_bubbleSpacing
            Else
                Ellipse.Left = column.CurrentXPosition
                ' The ellipse sits one pixel above the label, so the number square lies over it.
                Ellipse.Top = column.CurrentYPosition - 1
                column.Particles.Add(Ellipse)
                NumberLabel.Left = column.CurrentXPosition
                NumberLabel.Top = column.CurrentYPosition
                column.Particles.Add(NumberLabel)

                column.CurrentXPosition += Ellipse.Diameter + m_bubbleSpacing
                ' Text starts one pixel below the top of the shared square.
                column.CurrentYPosition = CType((NumberLabel.Top + 1), Integer)
            End If

            If Me.Picture.Image IsNot Nothing Then

                ' Picture and text both start at y. The second reset undoes whatever Y movement
                ' the text label's SetLocation made, and Y then moves by the taller of image and
                ' text.
                y = column.CurrentYPosition

                Me.Picture.Left = column.CurrentXPosition
                Me.Picture.Top = y
                column.Particles.Add(Me.Picture)
                column.CurrentXPosition += Me.Picture.Image.Width + m_imagePadding

                column.CurrentYPosition = y
                RichTextLabel.SetLocation(column, 0)
                column.CurrentYPosition = y

                If Me.Picture.Image.Height > RichTextLabel.Height Then
                    column.CurrentYPosition += Me.Picture.Image.Height
                Else
                    column.CurrentYPosition += RichTextLabel.Height
                End If
            Else
                RichTextLabel.SetLocation(column, 0)
            End If

            ' X returns to the row's start, so the next element begins at the same left edge.
            column.CurrentXPosition = leftPosition

            ' When the bubble is taller than the text, the difference is added so the next row
            ' clears the bubble. For example, diameter 20 and text height 16 add 4.
            If Ellipse.Diameter > RichTextLabel.Height Then
                column.CurrentYPosition += Ellipse.Diameter - RichTextLabel.Height
            End If

            Return column
        End Function

#End Region

#Region " Disposal "
        ''' <summary>
        ''' Set after the first call, so later calls release nothing a second time.
        ''' </summary>
        Private disposedValue As Boolean

        ''' <summary>
        ''' Base parts are released first, then the bubble, image and text label held by this
        ''' element.
        ''' </summary>
        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            MyBase.Dispose(disposing)

            If Me.disposedValue = False Then
                If disposing Then
                    If Ellipse IsNot Nothing Then
                        Ellipse.Dispose()
                    End If
                    If Me.Picture IsNot Nothing Then
                        Me.Picture.Dispose()
                    End If
                    If RichTextLabel IsNot Nothing Then
                        RichTextLabel.Dispose()
                    End If
                End If
            End If
            Me.disposedValue = True
        End Sub

#End Region
    End Class

    ''' <summary>
    ''' Ordering row: a number, a blank line with an order index label shown on the key, an optional
    ''' image, then the item text.
    ''' </summary>
    Public Class OrderElement
        Inherits DocElement

#Region " Variables "
        ''' <summary>
        ''' Line drawn under the order index blank. It takes the answer line color and gets its
        ''' coordinates in SetLocation.
        ''' </summary>
        Private m_answerLine As New MyLine
        ''' <summary>
        ''' Fixed number column as wide as "10." in the numbering font, so numbers up to two digits
        ''' line up from row to row.
        ''' </summary>
        Private m_numberWidth As Integer
        ''' <summary>
        ''' Width of the order index blank, supplied by the caller.
        ''' </summary>
        Private m_orderIndexWidth As Integer
        ''' <summary>
        ''' Gap placed after the number column and again after the order index blank.
        ''' </summary>
        Private m_indent As Integer = 6
        Private m_imagePadding As Integer = 5
#End Region

#Region " Constructors "
        Public Sub New(ByVal properties As DocumentProperties, _
            ByVal number As String, ByVal orderIndex As String, _
            ByVal itemCharacters As RichTextCharacterCollection, _
            ByVal width As Integer, ByVal orderIndexWidth As Integer, _
            ByVal image As Image, _
            ByVal numberingFont As Font, ByVal numberingColor As Color)

            If image IsNot Nothing Then
                Me.Picture.Image = ImageUtilities.GetClonedImage(image)
            End If

            itemCharacters.ProcessHiddenText(properties.DocumentLayout.KeyTextColor)

            NumberLabel = New MyLabel(number, numberingFont, numberingColor)
            m_numberWidth = CType(StringUtilities.GetNonBufferedStringWidth("10.", numberingFont), Integer)
            m_orderIndexWidth = orderIndexWidth
            m_answerLine.Color = properties.DocumentLayout.AnswerLineColor

            Dim lblOrderIndex As MyLabel = Nothing
            ' Drawn in the key text color and marked to show on the key. It is stored under
            ' "orderIndex" so SetLocation can find it.
            lblOrderIndex = New MyLabel(orderIndex, numberingFont, properties.DocumentLayout.KeyTextColor)
            lblOrderIndex.IsShowOnKey = True
            Labels.Add(lblOrderIndex, "orderIndex")

            Dim w As Integer
            Dim imageHeight As Integer
            If Me.Picture.Image IsNot Nothing Then
                ' Room for the image is the width less the number column, two indents, the blank
                ' and the padding. With width 400, a number column of 20 and a blank of 40, the
                ' limit is 323.
                If Me.Picture.Image.Width > width - m_numberWidth - m_indent - m_orderIndexWidth - m_indent - m_imagePadding Then
                    Me.Picture.Image = ImageUtilities.ScaleImageToWidth(Me.Picture.Image, width - m_numberWidth - m_indent - m_orderIndexWidth - m_indent - m_imagePadding)
                End If
                imageHeight = Me.Picture.Image.Height
                w = width - m_numberWidth - m_indent - m_orderIndexWidth - m_indent - Me.Picture.Image.Width - m_imagePadding
            Else
                ' Without an image, the text gets 400 - 20 - 6 - 40 - 6 = 328 in that example.
                w = width - m_numberWidth - m_indent - m_orderIndexWidth - m_indent
            End If

            Dim rt As MyRichLabel = New MyRichLabel(itemCharacters, w, _
                                          False, False, properties.DocumentLayout.LineSpacing)

            ' Stored under "item" for SetLocation and the height check below.
            RichLabels.Add(rt, "item")

            ' imageHeight stays 0 without an image, so the text height is used.
            If imageHeight > RichLabels("item").Height Then
                Me.Height = Me.Picture.Image.Height
            Else
                Me.Height = RichLabels("item").Height
            End If

        End Sub

#End Region

#Region " Method "
        Public Overrides Function SetLocation(column As PageColumn) As PageColumn
            Dim leftPosition As Integer = column.CurrentXPosition
            Dim y As Integer

            ' Centers the number within the fixed number column.
            NumberLabel.Left = column.CurrentXPosition + (m_numberWidth \ 2) - (NumberLabel.Width \ 2)
            NumberLabel.Top = column.CurrentYPosition
            column.Particles.Add(NumberLabel)

            column.CurrentXPosition += m_numberWidth + m_indent

            ' Centers the order index label over the blank, shifted two pixels left.
            Labels("orderIndex").Left = column.CurrentXPosition + (m_orderIndexWidth \ 2) - _
                (Labels("orderIndex").Width \ 2) - 2
            Labels("orderIndex").Top = column.CurrentYPosition
            column.Particles.Add(Labels("orderIndex"))

            m_answerLine.X1 = column.CurrentXPosition
            m_answerLine.X2 = column.CurrentXPosition + m_orderIndexWidth
            ' The line spans the blank at one number-label height below the row top.
            m_answerLine.Y1 = column.CurrentYPosition + NumberLabel.Height
            m_answerLine.Y2 = column.CurrentYPosition + NumberLabel.Height
            column.Particles.Add(m_answerLine)

            column.CurrentXPosition += m_orderIndexWidth + m_indent

            If Me.Picture.Image IsNot Nothing Then
                y = column.CurrentYPosition

                Me.Picture.Left = column.CurrentXPosition
                Me.Picture.Top = column.CurrentYPosition

                column.Particles.Add(Me.Picture)

                column.CurrentXPosition += Me.Picture.Image.Width + m_imagePadding

                ' Picture and text both start at y. The reset after placing the text lets Y
                ' advance by the taller of image and text.
                column.CurrentYPosition = y
                RichLabels("item").SetLocation(column, 0)
                column.CurrentYPosition = y

                If Me.Picture.Image.Height > RichLabels("item").Height Then
                    column.CurrentYPosition += Me.Picture.Image.Height
                Else
                    column.CurrentYPosition += RichLabels("item").Height
                End If
            Else
                ' Without an image, only the text label's SetLocation moves Y.
                RichLabels("item").SetLocation(column, 0)
            End If

            ' X returns to the row's start for the next element.
            column.CurrentXPosition = leftPosition

            Return column
        End Function
#End Region

    End Class

    ''' <summary>
    ''' Defines a true/false answer.
    ''' </summary>
    Public Class DocTrueFalseChoiceElements
        Inherits DocElement

#Region " Variables "
        ''' <summary>
        ''' Same role as in the multiple-choice row, but read from the true/false settings.
        ''' </summary>
        Private m_answersInCircles As Boolean
        Private m_bubbleSpacing As Integer
        Private m_imagePadding As Integer = 5
#End Region

#Region " Properties "
        Public Property Ellipse As MyEllipse

        Public Property RichTextLabel As MyRichLabel

        Public Property MaxNumberWidth As Integer
#End Region

#Region " Constructors "
        ''' <summary>
        ''' Built exactly like the multiple-choice row. Bubble size, numbering in circles, spacing
        ''' and bubble visibility come from the true/false settings.
        ''' </summary>
        Public Sub New(ByVal properties As DocumentProperties, _
            ByVal number As String, _
            ByVal textCharacters As RichTextCharacterCollection, _
            ByVal width As Integer, _
            ByVal answer As Boolean, _
            ByVal image As Image, _
            ByVal numberingFont As Font, ByVal numberingColor As Color)

            m_answersInCircles = properties.QuestionItems.TrueFalse.AnswerNumberingInCircles
            m_bubbleSpacing = properties.QuestionItems.TrueFalse.AnswerCirclesSpacing

            textCharacters.ProcessHiddenText(properties.DocumentLayout.KeyTextColor)

            If image IsNot Nothing Then
                Me.Picture.Image = ImageUtilities.GetClonedImage(image)
            End If

            Dim ellipseDiameter As Integer
            Dim bubbleHeight As Decimal

            ' Small, medium and large map to 1.6, 1.8 and 2.0 times the "M" width. Beside a number
            ' these become 1.0, 1.2 and 1.4.
            Select Case properties.QuestionItems.TrueFalse.BubbleSize
                Case BubbleSizeEnumeration.Small
                    bubbleHeight = 1.6D
                Case BubbleSizeEnumeration.Medium
                    bubbleHeight = 1.8D
                Case BubbleSizeEnumeration.Large
                    bubbleHeight = 2D
                Case Else
                    bubbleHeight = 1.8D
            End Select
            If m_answersInCircles = False Then
                bubbleHeight -= 0.6D 'subtract margin for standard alternate bubble.
            End If
            ellipseDiameter = CType(StringUtilities.GetNonBufferedStringWidth("M", numberingFont) * bubbleHeight, Integer)

            Ellipse = New MyEllipse(ellipseDiameter, _
                                   numberingColor, _
                                   properties.DocumentLayout.KeyBubbleColor, _
                                   properties.QuestionItems.TrueFalse.AnswerCirclesVisible, _
                                   answer)

            Dim w As Integer = width

            If number <> String.Empty Then
                If m_answersInCircles = False Then
                    number = number + "."
                    NumberLabel = New MyLabel(number, numberingFont, numberingColor)
                    ' For example, width 300, label 12 and diameter 10 leave 273 for the text.
                    w -= NumberLabel.Width + Ellipse.Diameter + 5
                Else
                    NumberLabel = New MyLabel(number, ellipseDiameter, ellipseDiameter, numberingFont, numberingColor)
                    NumberLabel.DrawInRectangle = True
                    NumberLabel.Alignment = StringAlignment.Center
                    NumberLabel.LineAlignment = StringAlignment.Center
                    w -= Ellipse.Diameter + 5
                End If
            End If

            If Me.Picture.Image IsNot Nothing Then
                ' An image wider than what is left less 5 pixels of padding is scaled to fit.
                If Me.Picture.Image IsNot Nothing AndAlso Me.Picture.Image.Width > w - m_imagePadding Then
                    Me.Picture.Image = ImageUtilities.ScaleImageToWidth(Me.Picture.Image, w - m_imagePadding)
                End If

                w -= Me.Picture.Image.Width + m_imagePadding

                RichTextLabel = New MyRichLabel(textCharacters, w, False, _
                                                   False, _
                                                   properties.DocumentLayout.LineSpacing)

                If RichTextLabel.Height > Me.Picture.Image.Height Then
                    Me.Height = RichTextLabel.Height
                Else
                    Me.Height = Me.Picture.Image.Height
                End If
            Else
                RichTextLabel = New MyRichLabel(textCharacters, w, _
                                                 False, False, properties.DocumentLayout.LineSpacing)

                Me.Height = RichTextLabel.Height
            End If
        End Sub
#End Region

#Region " Methods "
        ''' <summary>
        ''' Same placement as the multiple-choice row: bubble, number, optional image, then text,
        ''' with X restored at the end.
        ''' </summary>
        Public Overrides Function SetLocation(column As PageColumn) As PageColumn

            Dim leftPosition As Integer = column.CurrentXPosition
            Dim y As Integer
            column.CurrentXPosition += 2

            If m_answersInCircles = False Then

                Ellipse.Left = column.CurrentXPosition
                Ellipse.Top = column.CurrentYPosition
                column.Particles.Add(Ellipse)

                column.CurrentXPosition += Ellipse.Diameter + m_bubbleSpacing

                ' Centers the number on the bubble's middle, one pixel lower.
                column.CurrentYPosition += _
                    (Ellipse.Diameter \ 2) - _
                    (NumberLabel.Height \ 2) + 1

                NumberLabel.Left = column.CurrentXPosition
                NumberLabel.Top = column.CurrentYPosition
                column.Particles.Add(NumberLabel)

                column.CurrentXPosition += NumberLabel.Width + m_bubbleSpacing
            Else
                Ellipse.Left = column.CurrentXPosition
                Ellipse.Top = column.CurrentYPosition - 1
                column.Particles.Add(Ellipse)
                NumberLabel.Left = column.CurrentXPosition
                NumberLabel.Top = column.CurrentYPosition
                column.Particles.Add(NumberLabel)

                column.CurrentXPosition += Ellipse.Diameter + m_bubbleSpacing
                column.CurrentYPosition = CType((NumberLabel.Top + 1), Integer)
            End If

            If Me.Picture.Image IsNot Nothing Then

                y = column.CurrentYPosition

                Me.Picture.Left = column.CurrentXPosition
                Me.Picture.Top = y
                column.Particles.Add(Me.Picture)
                column.CurrentXPosition += Me.Picture.Image.Width + m_imagePadding

                column.CurrentYPosition = y
                RichTextLabel.SetLocation(column, 0)
                column.CurrentYPosition = y

                If Me.Picture.Image.Height > RichTextLabel.Height Then
                    column.CurrentYPosition += Me.Picture.Image.Height
                Else
                    column.CurrentYPosition += RichTextLabel.Height
                End If
            Else
                RichTextLabel.SetLocation(column, 0)
            End If

            column.CurrentXPosition = leftPosition

            ' Extra space after the row when the bubble is taller than the text.
            If Ellipse.Diameter > RichTextLabel.Height Then
                column.CurrentYPosition += Ellipse.Diameter - RichTextLabel.Height
            End If

            Return column
        End Function

#End Region

#Region " Disposal "
        Private disposedValue As Boolean

        ''' <summary>
        ''' Releases the base parts, then the bubble, image and text label, only on the first call.
        ''' </summary>
        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            MyBase.Dispose(disposing)

            If Me.disposedValue = False Then
                If disposing Then
                    If Ellipse IsNot Nothing Then
                        Ellipse.Dispose()
                    End If
                    If Me.Picture IsNot Nothing Then
                        Me.Picture.Dispose()
                    End If
                    If RichTextLabel IsNot Nothing Then
                        RichTextLabel.Dispose()
                    End If
                End If
            End If
            Me.disposedValue = True
        End Sub

#End Region
    End Class

End Namespace
