' Lays out and renders the heading block of a document: four field labels in two rows, a title
' label, an instructions label, three underline rules, an optional picture and an answer-key check
' image. Build must run before Draw or DrawPdf. It reads a DocumentTitleGroupProperties and stores
' text, fonts, positions and visibility in the owned labels, lines and pictures, which the draw
' methods then render to the screen or to a PDF. Build also sets Height so the caller can place
' the next block below. Clone gives the copy its own collections and pictures, and Dispose
' releases all four owned objects.
Imports ZallaLor.ValraVo.EventArguments
Imports VisualHint.SmartPropertyGrid
Imports System.Windows.Forms

Namespace ZallaLor.ValraVo
<Serializable()>
Public Class TitleGroup
#Region "Members"
    Implements IDisposable, ICloneable

    ''' <summary>
    ''' Holds the seven labels created in New. Build picks each label's role from its Index (0-3
    ''' fields, 4 title, 6 instructions), but it reads the earlier rows by collection position (0,
    ''' 2, 4) when stacking later rows.
    ''' </summary>
    Private m_myLabels As New LabelCollection
    ''' <summary>
    ''' Holds three underline rules: under field row one, under field row two, and under the title,
    ''' in that order.
    ''' </summary>
    Private m_myLines As New LineCollection

    Public Property Picture() As Picture
        Get
            Return Me._picture
        End Get
        Set(ByVal Value As Picture)
            Me._picture = Value
        End Set
    End Property

    Public Property AnswerKeyImage() As Picture
        Get
            Return Me._answerKeyImage
        End Get
        Set(ByVal Value As Picture)
            Me._answerKeyImage = Value
        End Set
    End Property

    ''' <summary>
    ''' A negative stored height reads back as 0. The setter keeps the raw value, so only reads are
    ''' clamped.
    ''' </summary>
    Public Property Height() As Integer
        Get
            If Me._height < 0 Then
                Return 0
            End If
            Return CInt(Me._height)
        End Get
        Set(ByVal Value As Integer)
            Me._height = CInt(Value)
        End Set
    End Property

    ''' <summary>
    ''' Top is clamped the same way as Height: negative values are stored but read as 0.
    ''' </summary>
    Public Property Top() As Integer
        Get
            If Me._top < 0 Then
                Return 0
            End If
            Return CInt(Me._top)
        End Get
        Set(ByVal Value As Integer)
            Me._top = CInt(Value)
        End Set
    End Property

    Public Property Visible() As Boolean
        Get
            Return Me._visible
        End Get
        Set(ByVal Value As Boolean)
            Me._visible = Value
        End Set
    End Property

#End Region
    Public Sub New()
        'labels -- 0-3 are fields, 4=title, 5-6 instructions
        For i As Integer = 0 To 6
            Dim myLabel As New MyLabel
            m_myLabels.Add(myLabel)
        Next

        'now add 3 lines to collection
        For i As Integer = 0 To 2
            Dim myLine As New MyLine
            m_myLines.Add(myLine)
        Next
    End Sub
#Region "Building and Drawing"
    ''' <summary>
    ''' Lays out every part from left, top and width, and derives Height from the stacked rows. A
    ''' hidden group keeps its Top but gets Height 0 and no layout. It throws ArgumentNullException
    ''' when objProperties is Nothing.
    ''' </summary>
    Public Sub Build(ByVal left As Integer, ByVal top As Integer, _
                     ByVal width As Integer, ByVal objProperties As DocumentTitleGroupProperties)

        If objProperties Is Nothing Then
            Throw New ArgumentNullException("objProperties")
        End If
        ' Top is set before the visibility check, so a hidden group still reports where it sits.
        Me.Top = top
        If objProperties.Visible = False Then
            Visible = False
            Me.Height = 0
        Else
            Visible = True
            'make the copy fields
            Dim tempLabelTexts As New LabelCollection
            For i As Integer = 0 To 3
                Dim tempLabel As New MyLabel
                Select Case i
                    Case 0
                        tempLabel.Text = objProperties.Fields.Field1
                    Case 1
                        tempLabel.Text = objProperties.Fields.Field2
                    Case 2
                        tempLabel.Text = objProperties.Fields.Field3
                    Case 3
                        tempLabel.Text = objProperties.Fields.Field4
                End Select
                tempLabelTexts.Add(tempLabel)
            Next
            ' Substitution runs before the real labels are filled, so the replaced text, not the
            ' token, is what GetLabelHeight measures later.
            StringUtilities.InsertDate("D", "<D>", tempLabelTexts)
            StringUtilities.InsertDate("d", "<d>", tempLabelTexts)
            StringUtilities.InsertMarks(objProperties.TotalMarks, tempLabelTexts)
            'get the smileys first
            AnswerKeyImage.Visible = objProperties.AnswerKeyImage
            Picture.Visible = objProperties.Picture.PictureVisible
            ' blnPic becomes True only when the picture is visible and has an image. Otherwise
            ' intPicWidth and intPicHeight stay 0.
            Dim blnPic As Boolean = False
            Dim intPicWidth As Integer
            Dim intPicHeight As Integer
            If Picture.Visible = True Then
                Picture.Image = objProperties.Picture.Image
                If Picture.Image IsNot Nothing Then
                    blnPic = True
                    intPicWidth = Picture.Image.Width
                    intPicHeight = Picture.Image.Height
                    'create the alignment value
                    If objProperties.Picture.PictureAlign = ValraVo.Enumerations.AlignmentEnumeration.Right Then
                        Picture.Alignment = "Right"
                        ' Right alignment puts the picture flush with the right edge. For example,
                        ' left 50, width 500 and a 100-wide image give Picture.Left 450.
                        Me.Picture.Left = left + width - intPicWidth
                        Me.Picture.Top = top
                    Else
                        Picture.Alignment = "Left"
                        Me.Picture.Left = left
                        Me.Picture.Top = top
                    End If
                    Me.AnswerKeyImage.Image = My.Resources.answerkeycheck
                    ' Centres the check image over the picture. For a 100x80 picture at (50,20)
                    ' and a 40x40 check: Top = 20 + (80-40)/2 = 40 and Left = 50 + (100-40)/2 =
                    ' 80. CInt rounds .5 halves to the even value.
                    Me.AnswerKeyImage.Top = CInt(Me.Picture.Top + (intPicHeight - AnswerKeyImage.Image.Height) / 2)
                    Me.AnswerKeyImage.Left = CInt(Me.Picture.Left + (intPicWidth - AnswerKeyImage.Image.Width) / 2)
                End If
            End If
            ' With no picture, the check goes in the top-right corner. Its height takes the
            ' picture's place in the final Height comparison.
            If blnPic = False AndAlso Me.AnswerKeyImage.Visible Then
                Me.AnswerKeyImage.Image = My.Resources.answerkeycheck
                Me.AnswerKeyImage.Top = top
                Me.AnswerKeyImage.Left = left + width - AnswerKeyImage.Image.Width
                intPicHeight = Me.AnswerKeyImage.Image.Height
            End If
            ' the following array holds all the labels vertical values for the title group
            Dim myLabelHeights() As Integer
            ' Seven slots, but only 1-4 are ever written: 1 is field row one, 2 is row two, 3 is
            ' the title and 4 is the instructions. The others stay 0, so the sum below can include
            ' slot 5 harmlessly.
            ReDim myLabelHeights(6)
            Dim intFieldsWidth As Integer
            Dim intFieldsLeft As Integer
            ' The fields area gives up the image width plus a 10-unit gap. For example, width 500
            ' and a 100-wide left-aligned picture give width 390 starting at left+110. Right
            ' alignment keeps left and shrinks only the width.
            If blnPic Then
                intFieldsWidth = width - intPicWidth - 10
                If Picture.Alignment = "Left" Then
                    intFieldsLeft = left + intPicWidth + 10
                Else
                    intFieldsLeft = left
                End If
            Else
                intFieldsLeft = left
                If Me.AnswerKeyImage.Visible Then
                    intFieldsWidth = width - Me.AnswerKeyImage.Image.Width - 10
                Else
                    intFieldsWidth = width
                End If
            End If

            ' The line width is used both as the rule's stroke width and as extra vertical space
            ' after each underlined row.
            Dim tempLineSpacing As Integer = objProperties.Lines.LineWidth
            Dim myTempLabel As MyLabel
            ' Each font is built once and shared by every label of that role.
            Dim fieldsFont As New System.Drawing.Font(objProperties.Fields.FieldsFont.Name, _
                                                 objProperties.Fields.FieldsFont.Size, _
                                                 objProperties.Fields.FieldsFont.Style)
            Dim titleFont As New System.Drawing.Font(objProperties.Title.TitleFont.Name, _
                                                     objProperties.Title.TitleFont.Size, _
                                                     objProperties.Title.TitleFont.Style)
            Dim instructionsFont As New System.Drawing.Font(objProperties.Instructions.InstructionsFont.Name, _
                                                 objProperties.Instructions.InstructionsFont.Size, _
                                                 objProperties.Instructions.InstructionsFont.Style)
            ' Cases 1-4 and 6 read the Top and Height of labels 0, 2 and 4 that were set earlier
            ' in this same loop. Those labels must therefore be visited first, or the later rows
            ' stack on stale values.
            For Each myTempLabel In m_myLabels
                Select Case myTempLabel.Index
                    Case 0
                        myTempLabel.Text = tempLabelTexts(0).Text
                        myTempLabel.MyFont = fieldsFont
                        myTempLabel.Color = objProperties.Fields.FieldsColor
                        myTempLabel.Left = intFieldsLeft
                        ' Each field takes half the fields width. With 390, both labels are 195
                        ' wide and the second one starts 195 to the right.
                        myTempLabel.Width = CInt(intFieldsWidth / 2)
                        myTempLabel.DrawInRectangle = True
                        myTempLabel.Top = top
                        myTempLabel.Height = StringUtilities.GetLabelHeight(myTempLabel)
                        ' A row's height is label height + 2 + line spacing. For example, 14 + 2 +
                        ' 1 = 17.
                        myLabelHeights(1) = CInt(myTempLabel.Height + 2 + tempLineSpacing)
                    Case 1
                        myTempLabel.Text = tempLabelTexts(1).Text
                        myTempLabel.MyFont = fieldsFont
                        myTempLabel.Color = objProperties.Fields.FieldsColor
                        myTempLabel.Left = CInt(intFieldsLeft + intFieldsWidth / 2)
                        myTempLabel.Width = CInt(intFieldsWidth / 2)
                        myTempLabel.DrawInRectangle = True
                        myTempLabel.Top = top
                        myTempLabel.Height = StringUtilities.GetLabelHeight(myTempLabel)
                        ' The row takes the taller of its two labels, so a wrapped field pushes
                        ' the next row down.
                        If myTempLabel.Height > m_myLabels(0).Height Then
                            myLabelHeights(1) = CInt(myTempLabel.Height + 2 + tempLineSpacing)
                        End If
                    Case 2
                        myTempLabel.Text = tempLabelTexts(2).Text
                        myTempLabel.MyFont = fieldsFont
                        myTempLabel.Color = objProperties.Fields.FieldsColor
                        myTempLabel.Left = intFieldsLeft
                        myTempLabel.Width = CInt(intFieldsWidth / 2)
                        myTempLabel.DrawInRectangle = True
                        ' Row two starts where row one ends. For example, top 20 + 17 = 37.
                        myTempLabel.Top = m_myLabels(0).Top + _
                                          myLabelHeights(1)
                        myTempLabel.Height = StringUtilities.GetLabelHeight(myTempLabel)
                        myLabelHeights(2) = CInt(myTempLabel.Height + 2 + tempLineSpacing)
                    Case 3
                        myTempLabel.Text = tempLabelTexts(3).Text
                        myTempLabel.MyFont = fieldsFont
                        myTempLabel.Color = objProperties.Fields.FieldsColor
                        myTempLabel.Left = CInt(intFieldsLeft + intFieldsWidth / 2)
                        myTempLabel.Width = CInt(intFieldsWidth / 2)
                        myTempLabel.DrawInRectangle = True
                        myTempLabel.Top = m_myLabels(2).Top
                        myTempLabel.Height = StringUtilities.GetLabelHeight(myTempLabel)
                        If myTempLabel.Height > m_myLabels(2).Height Then
                            myLabelHeights(2) = CInt(myTempLabel.Height + 2 + tempLineSpacing)
                        End If
                    Case 4
                        myTempLabel.Text = objProperties.Title.TitleText
                        myTempLabel.MyFont = titleFont
                        myTempLabel.Color = objProperties.Title.TitleColor
                        myTempLabel.Left = intFieldsLeft
                        myTempLabel.Width = CInt(intFieldsWidth)
                        myTempLabel.DrawInRectangle = True
                        ' The title sits under row two and gets 4 units of padding instead of 2.
                        myTempLabel.Top = m_myLabels(2).Top + myLabelHeights(2)
                        myTempLabel.Height = StringUtilities.GetLabelHeight(myTempLabel)
                        myLabelHeights(3) = CInt(myTempLabel.Height + 4 + tempLineSpacing)
                    ' Hidden instructions still get measured, with empty text, and they get no
                    ' line spacing because no rule is drawn under them. Label 5 has no case, so
                    ' Build never changes it.
                    Case 6
                        If objProperties.Instructions.InstructionsVisible = False Then
                            myTempLabel.Text = String.Empty
                        Else
                            myTempLabel.Text = objProperties.Instructions.InstructionsText
                        End If

                        myTempLabel.MyFont = instructionsFont
                        myTempLabel.Color = objProperties.Instructions.InstructionsColor
                        myTempLabel.Left = intFieldsLeft
                        myTempLabel.Width = intFieldsWidth
                        myTempLabel.DrawInRectangle = True
                        myTempLabel.Top = m_myLabels(4).Top + myLabelHeights(3)
                        myTempLabel.Height = StringUtilities.GetLabelHeight(myTempLabel)
                        myLabelHeights(4) = CInt(myTempLabel.Height + 2)

                End Select
            Next
            ' All three rules first get the shared visibility, width and colour. The blocks below
            ' hide a rule whose labels are empty, so a rule shows only when LineVisible is set and
            ' its row has text.
            For i As Integer = 0 To m_myLines.Count - 1
                If objProperties.Lines.LineVisible = True Then
                    m_myLines(i).Visible = True
                Else
                    m_myLines(i).Visible = False
                End If
                m_myLines(i).Width = tempLineSpacing
                m_myLines(i).Color = objProperties.Lines.LineColor
            Next
            'draw the lines
            If m_myLabels(0).Text <> String.Empty Or _
                m_myLabels(1).Text <> String.Empty Then
                'then we draw a line under the labels
                m_myLines(0).X1 = intFieldsLeft
                m_myLines(0).X2 = intFieldsLeft + intFieldsWidth
                'now figure out which has the lastest Text - indicating it has the largest height
                If m_myLabels(0).Height >= m_myLabels(1).Height Then
                    ' The rule sits half its stroke below the taller label's bottom, so its upper
                    ' edge touches the text box. For example, top 20, height 14 and width 2 give Y
                    ' 35.
                    m_myLines(0).Y1 = CInt(m_myLabels(0).Top + m_myLabels(0).Height + m_myLines(0).Width / 2)
                    m_myLines(0).Y2 = CInt(m_myLabels(0).Top + m_myLabels(0).Height + m_myLines(0).Width / 2)
                Else
                    m_myLines(0).Y1 = CInt(m_myLabels(1).Top + m_myLabels(1).Height + m_myLines(0).Width / 2)
                    m_myLines(0).Y2 = CInt(m_myLabels(1).Top + m_myLabels(1).Height + m_myLines(0).Width / 2)
                End If
            Else
                ' Empty fields still keep their row height in myLabelHeights; only the rule is
                ' dropped.
                m_myLines(0).Visible = False
            End If

            If m_myLabels(2).Text <> String.Empty Or _
                m_myLabels(3).Text <> String.Empty Then
                'then we draw a line under the labels
                m_myLines(1).X1 = intFieldsLeft
                m_myLines(1).X2 = intFieldsLeft + intFieldsWidth
                'now figure out which has the lastest Text - indicating it has the largest height
                If m_myLabels(2).Height >= m_myLabels(3).Height Then
                    m_myLines(1).Y1 = CInt(m_myLabels(2).Top + m_myLabels(2).Height + m_myLines(1).Width / 2)
                    m_myLines(1).Y2 = CInt(m_myLabels(2).Top + m_myLabels(2).Height + m_myLines(1).Width / 2)
                Else
                    m_myLines(1).Y1 = CInt(m_myLabels(3).Top + m_myLabels(3).Height + m_myLines(1).Width / 2)
                    m_myLines(1).Y2 = CInt(m_myLabels(3).Top + m_myLabels(3).Height + m_myLines(1).Width / 2)
                End If
            Else
                m_myLines(1).Visible = False
            End If

            If m_myLabels(4).Text <> String.Empty Then
                'draw the line under the title
                m_myLines(2).X1 = intFieldsLeft
                m_myLines(2).X2 = intFieldsLeft + intFieldsWidth
                ' The title rule is placed the same way, under the title label's own bottom.
                m_myLines(2).Y1 = CInt(m_myLabels(4).Top + m_myLabels(4).Height + m_myLines(2).Width / 2)
                m_myLines(2).Y2 = CInt(m_myLabels(4).Top + m_myLabels(4).Height + m_myLines(2).Width / 2)
            Else
                m_myLines(2).Visible = False
            End If

            ' Adds up rows one and two, the title and the instructions. For example, 17 + 17 + 24
            ' + 16 = 74.
            Dim heightsTotal As Integer
            For i As Integer = 1 To 5
                heightsTotal += myLabelHeights(i)
            Next
            ' A taller picture or check image sets the height on its own; the labels are not
            ' stretched to match. For example, an 80-high picture against 74 gives Height 80
            ' before BottomPadding.
            If intPicHeight > heightsTotal Then
                Me.Height = intPicHeight
            Else
                Me.Height = heightsTotal
            End If
            Me.Height += objProperties.BottomPadding
        End If

    End Sub

    ''' <summary>
    ''' Draws nothing while hidden. The rules are drawn first, so labels, the picture and finally
    ''' the check image paint over them. The check image is drawn only when key is True.
    ''' </summary>
    Public Sub Draw(ByVal myGraphics As System.Drawing.Graphics, _
                    ByVal zoom As Single, _
                    ByVal leftOffset As Integer, _
                    ByVal topOffset As Integer, _
                    ByVal myStringFormat As System.Drawing.StringFormat, _
                    ByVal key As Boolean)
        If Visible = True Then
            For Each myLine As MyLine In m_myLines
                myLine.Draw(myGraphics, zoom, leftOffset, topOffset)
            Next
            For Each myLabel As MyLabel In m_myLabels
                myLabel.Draw(myGraphics, zoom, leftOffset, topOffset, myStringFormat)
            Next
            Me.Picture.Draw(myGraphics, zoom, leftOffset, topOffset)
            If key Then
                Me.AnswerKeyImage.Draw(myGraphics, zoom, leftOffset, topOffset)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Follows the same order as Draw and passes drawKey and the string format through to each
    ''' part. The check image is skipped unless drawKey is True.
    ''' </summary>
    Public Sub DrawPdf(ByVal pdf As C1.C1Pdf.C1PdfDocument, _
                    ByVal drawKey As Boolean, _
                    ByVal myStringFormat As System.Drawing.StringFormat)
        If Visible = True Then
            For Each myLine As MyLine In m_myLines
                myLine.DrawPdf(pdf, drawKey, myStringFormat)
            Next
            For Each myLabel As MyLabel In m_myLabels
                myLabel.DrawPdf(pdf, drawKey, myStringFormat)
            Next
            Me.Picture.DrawPdf(pdf, drawKey, myStringFormat)
            If drawKey Then
                Me.AnswerKeyImage.DrawPdf(pdf, drawKey, myStringFormat)
            End If
        End If
    End Sub

#End Region
#Region "Dispose Methods"

    Private disposedValue As Boolean = False        ' To detect redundant calls

    ''' <summary>
    ''' Owned objects are disposed only when disposing is True. After the first call the flag is
    ''' set, so later calls do nothing.
    ''' </summary>
    Protected Overridable Overloads Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
                If m_myLabels IsNot Nothing Then
                    m_myLabels.Dispose()
                End If
                If m_myLines IsNot Nothing Then
                    m_myLines.Dispose()
                End If
                If Me._picture IsNot Nothing Then
                    Me._picture.Dispose()
                End If
                If Me._answerKeyImage IsNot Nothing Then
                    Me._answerKeyImage.Dispose()
                End If
            End If
        End If
        Me.disposedValue = True
    End Sub

#Region " IDisposable Support "
    ' Do not change or add Overridable to these methods.
    ' Put cleanup code in Dispose(ByVal disposing As Boolean).
    Public Overloads Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

#End Region
#End Region
#Region "ICloneable"
    ''' <summary>
    ''' MemberwiseClone copies Height, Top, Visible and the disposed flag. The collections and both
    ''' pictures are then replaced with cloned objects, so the copy does not hold the original's
    ''' references.
    ''' </summary>
    Public Function Clone() As Object Implements System.ICloneable.Clone
        Dim myClone As TitleGroup = CType(MemberwiseClone, TitleGroup)
        myClone.m_myLabels = CType(Utilities.DeepClone(m_myLabels), LabelCollection)
        myClone.m_myLines = CType(Utilities.DeepClone(m_myLines), LineCollection)
        myClone.Picture = CType(Me.Picture.Clone(), Picture)
        myClone.AnswerKeyImage = CType(Me.AnswerKeyImage.Clone(), Picture)
        Return myClone
    End Function
#End Region
#Region "Fields"
    ''' <summary>
    ''' These are created with the instance, so Build and the draw methods can use Picture and
    ''' AnswerKeyImage without null checks unless a caller assigns Nothing.
    ''' </summary>
    Private _picture As New Picture
    Private _answerKeyImage As New Picture
    Private _height As Integer
    Private _top As Integer
    Private _visible As Boolean
#End Region
End Class
End Namespace
