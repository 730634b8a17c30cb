' Lays out one numbered test question for a column-based, paged document. Work happens in two
' phases. SetupNewQuestion creates the marks and number labels, the main rich text label and an
' optional picture, fixes the text widths and totals Height. SetLocation later gives these objects
' coordinates in a PageColumn, adds them to its Particles and moves the column's X and Y cursors.
' Labels are looked up by the keys "marks", "number" and "text1", so setup must run before any
' measuring or placing method, and column breaks go through a delegate whose new column receives
' the current indent.
Namespace ZallaLor.ValraVo
Public MustInherit Class DocumentItem
	Implements IDisposable
	''' <summary>
	''' Copied from the document layout in SetupNewQuestion; together with ExtraLineSpacing it is
	''' the line spacing handed to each rich text label built here.
	''' </summary>
	Private m_LineSpacing As Integer
	''' <summary>
	''' Gap between the numbering box and the question text; it is subtracted from InnerColumnWidth
	''' and added to the X cursor after the number, so both uses must stay equal.
	''' </summary>
	Private m_indent As Integer = 10

	Public ReadOnly Property Labels() As LabelCollection
		Get
			Return _labels
		End Get
	End Property

	Private _labels As New LabelCollection
	Public ReadOnly Property RichLabels() As MyRichLabelCollection
		Get
			Return _richLabels
		End Get
	End Property

	Private _richLabels As New MyRichLabelCollection
	Public Property Picture() As Picture
		Get
			Return _picture
		End Get
		Set(ByVal value As Picture)
			_picture = value
		End Set
	End Property

	''' <summary>
	''' Starts as an empty Picture rather than Nothing, which is why the layout code tests
	''' Picture.Image to find out whether there is an image.
	''' </summary>
	Private _picture As New Picture
	Public Property Font() As System.Drawing.Font
		Get
			Return _font
		End Get
		Set(ByVal value As System.Drawing.Font)
			_font = value
		End Set
	End Property

	''' <summary>
	''' Has no default; whatever font is assigned here is disposed by Dispose along with the item.
	''' </summary>
	Private _font As System.Drawing.Font

	Public Property MaxWidth() As Integer
		Get
			Return _maxWidth
		End Get
		Set(ByVal value As Integer)
			_maxWidth = value
		End Set
	End Property

	Private _maxWidth As Integer
	Public Property NumberingSpacing() As Integer
		Get
			Return _numberingSpacing
		End Get
		Set(ByVal value As Integer)
			_numberingSpacing = value
		End Set
	End Property

	Private _numberingSpacing As Integer
	Public Property MarksLine() As MyLine
		Get
			Return _marksLine
		End Get
		Set(ByVal value As MyLine)
			_marksLine = value
		End Set
	End Property

	Private _marksLine As New MyLine
	''' <summary>
	''' Width left for text and pictures once the numbering box, the indent and, with visible marks,
	''' the marks spacing are removed; computed in SetupNewQuestion.
	''' </summary>
	Public Property InnerColumnWidth() As Integer
		Get
			Return _innerColumnWidth
		End Get
		Set(ByVal value As Integer)
			_innerColumnWidth = value
		End Set
	End Property

	Private _innerColumnWidth As Integer
	Public Property IsPictureTextAligned() As Boolean
		Get
			Return _isPictureTextAligned
		End Get
		Set(ByVal value As Boolean)
			_isPictureTextAligned = value
		End Set
	End Property

	Private _isPictureTextAligned As Boolean
	Public Property QuestionPadding() As Integer
		Get
			Return _questionPadding
		End Get
		Set(ByVal value As Integer)
			_questionPadding = value
		End Set
	End Property

	Private _questionPadding As Integer
	Public Property ElementSpacing() As Integer
		Get
			Return _elementSpacing
		End Get
		Set(ByVal value As Integer)
			_elementSpacing = value
		End Set
	End Property

	Private _elementSpacing As Integer
	''' <summary>
	''' Width given to the "text1" label: InnerColumnWidth, minus the picture width and ImagePadding
	''' when the picture sits beside the text.
	''' </summary>
	Public Property PrimaryTextWidth() As Integer
		Get
			Return _primaryTextWidth
		End Get
		Set(ByVal value As Integer)
			_primaryTextWidth = value
		End Set
	End Property

	Private _primaryTextWidth As Integer
	Public ReadOnly Property Elements() As DocumentElementsCollection
		Get
			Return _elements
		End Get
	End Property

	Private _elements As New DocumentElementsCollection
	Public Property Layout() As Integer
		Get
			Return _layout
		End Get
		Set(ByVal value As Integer)
			_layout = value
		End Set
	End Property

	Private _layout As Integer
	Public Property ImagePadding() As Integer
		Get
			Return _imagePadding
		End Get
		Set(ByVal value As Integer)
			_imagePadding = value
		End Set
	End Property

	Private _imagePadding As Integer = 10
	Public Property Index() As Integer
		Get
			Return _index
		End Get
		Set(ByVal value As Integer)
			_index = value
		End Set
	End Property

	Private _index As Integer
	Public Property Key() As String
		Get
			Return _key
		End Get
		Set(ByVal value As String)
			_key = value
		End Set
	End Property

	Private _key As String = String.Empty
	Public Property MyType() As String
		Get
			Return _myType
		End Get
		Set(ByVal value As String)
			_myType = value
		End Set
	End Property

	Private _myType As String = String.Empty
	Public Property Height() As Integer
		Get
			Return _height
		End Get
		Set(ByVal value As Integer)
			_height = value
		End Set
	End Property

	Private _height As Integer
	Public Property StartNewPage() As Boolean
		Get
			Return _startnewpage
		End Get
		Set(ByVal value As Boolean)
			_startnewpage = value
		End Set
	End Property

	Private _startnewpage As Boolean
	Public Property KeepTogether() As Boolean
		Get
			Return _keepTogether
		End Get
		Set(ByVal value As Boolean)
			_keepTogether = value
		End Set
	End Property

	''' <summary>
	''' Defaults to True; the column-break checks in SetLocation, SetLocationBesideAnswerPicture and
	''' the list subclasses run only when it is False.
	''' </summary>
	Private _keepTogether As Boolean = True
	Public Property MarksProperties() As DocumentMarksProperties
		Get
			Return _marksProperties
		End Get
		Set(ByVal value As DocumentMarksProperties)
			_marksProperties = value
		End Set
	End Property

	Private _marksProperties As DocumentMarksProperties
	Public Property IsSample() As Boolean
		Get
			Return _isSample
		End Get
		Set(ByVal value As Boolean)
			_isSample = value
		End Set
	End Property

	Private _isSample As Boolean
	Public Property IsNonTextItem() As Boolean
		Get
			Return _isNonTextItem
		End Get
		Set(ByVal value As Boolean)
			_isNonTextItem = value
		End Set
	End Property

	Private _isNonTextItem As Boolean
	Public Property IsQuestion() As Boolean
		Get
			Return _isQuestion
		End Get
		Set(ByVal value As Boolean)
			_isQuestion = value
		End Set
	End Property

	Private _isQuestion As Boolean
	Public Property IsLimited() As Boolean
		Get
			Return _isLimited
		End Get
		Set(ByVal value As Boolean)
			_isLimited = value
		End Set
	End Property

	Private _isLimited As Boolean
	Public Property ExtraLineSpacing() As Integer
		Get
			Return _extraLineSpacing
		End Get
		Set(ByVal value As Integer)
			_extraLineSpacing = value
		End Set
	End Property

	Private _extraLineSpacing As Integer

	''' <summary>
	''' Does nothing; the subclasses set NumberingSpacing, QuestionPadding and the type flags before
	''' calling SetupNewQuestion, which depends on them.
	''' </summary>
	Protected Sub New()

	End Sub


	''' <summary>
	''' Measures the question without placing it. IsSample and MarksProperties are assigned before
	''' SetupMarks reads them, and NumberingSpacing must already be set, because the width below
	''' subtracts it.
	''' </summary>
	Public Sub SetupNewQuestion(ByVal item As TestQuestionItem, ByVal properties As DocumentProperties, ByVal columnWidth As Integer)
		IsSample = item.IsSample
		m_LineSpacing = properties.DocumentLayout.LineSpacing
		ElementSpacing = properties.QuestionItems.ElementSpacing
		MarksProperties = properties.DocumentLayout.Marks

		SetupMarks(item.MarksValue, item.MarksFont, item.MarksColor)
		SetupNumbering(item.QuestionNumber, item.NumberingFont, item.NumberingColor)

		' Example: column 400, NumberingSpacing 30 and indent 10 give 360; with visible marks and
		' Spacing 40 the width becomes 320.
		InnerColumnWidth = columnWidth - NumberingSpacing - m_indent
		If (MarksProperties.Visible) Then InnerColumnWidth = InnerColumnWidth - MarksProperties.Spacing
		PrimaryTextWidth = InnerColumnWidth

		' Runs before the rich label is created, so the label measures the processed characters.
		item.TextCharacters1.ProcessHiddenText(properties.DocumentLayout.KeyTextColor)

		' AddPicture returns the image height, or 0 when there is no image or the cloning step
		' throws, and that result picks the layout.
		If AddPicture(item.PictureImage, item.PictureAlignment) > 0 Then
			LayoutWithPicture(item)
		Else
			LayoutWithoutPicture(item)
		End If

		' SetLocation advances the Y cursor by the same QuestionPadding, so the measured height
		' and the placed height stay in step.
		Height = Height + QuestionPadding
	End Sub
	''' <summary>
	''' Adds the "marks" label in every case so that later lookups by key succeed. It then hides
	''' both label and line when marks are off, the value is empty or the item is a sample.
	''' </summary>
	Public Sub SetupMarks(ByVal value As String, ByVal font As Font, ByVal color As Color)
		Dim marksLabel As New MyLabel(value, font, color)
		Labels.Add(marksLabel, "marks")
		MarksLine.Color = color

		MarksLine.Visible = MarksProperties.Visible
		If Not MarksProperties.Visible OrElse (value = String.Empty OrElse IsSample) Then
			Labels("marks").Visible = False
			MarksLine.Visible = False
		End If
	End Sub
	''' <summary>
	''' Appends a period, so "3" becomes "3."; for samples the label is hidden but kept, and
	''' SetNumberingLocation still reserves its box.
	''' </summary>
	Public Sub SetupNumbering(ByVal number As String, ByVal font As Font, ByVal color As Color)
		Dim numberingText = number + "."
		Dim numberingLabel As New MyLabel(numberingText, font, color)
		Labels.Add(numberingLabel, "number")

		If IsSample Then Labels("number").Visible = False
	End Sub
#Region " Layout without picture "
	''' <summary>
	''' Height grows by the taller of the number label and the text; for example, number 15 and text
	''' 48 add 48.
	''' </summary>
	Private Sub LayoutWithoutPicture(ByVal item As TestQuestionItem)
		Dim text1 As New MyRichLabel(item.TextCharacters1, InnerColumnWidth, False, False, m_LineSpacing + ExtraLineSpacing)
		RichLabels.Add(text1, "text1")

		If Labels("number").Height > RichLabels("text1").Height Then
			Height = Height + Labels("number").Height
		Else
			Height = Height + RichLabels("text1").Height
		End If
	End Sub
#End Region

#Region " Layout with picture "
	''' <summary>
	''' Sizes the picture and text, then adds their combined height. An image wider than the inner
	''' width is scaled down to it first; for example, 500 becomes 320.
	''' </summary>
	Private Sub LayoutWithPicture(ByVal item As TestQuestionItem)
		' if the width of the picture is larger than the column width, scale image
		If Me.Picture.Image IsNot Nothing AndAlso Me.Picture.Image.Width > InnerColumnWidth Then
			Me.Picture.Image = ImageUtilities.ScaleImageToWidth(Me.Picture.Image, InnerColumnWidth)
		End If

		If IsPictureTextAligned Then
			' Example: inner width 320, image width 100 and padding 10 leave 210 for text beside
			' the picture.
			PrimaryTextWidth = (InnerColumnWidth - Me.Picture.Image.Width) - ImagePadding
		Else
			PrimaryTextWidth = InnerColumnWidth
		End If

		' create rich text object
		Dim text1 As New MyRichLabel(item.TextCharacters1, PrimaryTextWidth, False, False, m_LineSpacing + ExtraLineSpacing)
		RichLabels.Add(text1, "text1")

		If Labels("number").Height > RichLabels("text1").Height And Labels("number").Height > Me.Picture.Image.Height Then
			Height = Height + Labels("number").Height
		End If

		' Stacked picture and text add their heights; side-by-side ones use the taller of the two.
		If Not IsPictureTextAligned Then
			Height = Height + RichLabels("text1").Height
			Height = Height + Me.Picture.Image.Height
		End If
		If IsPictureTextAligned Then
			If RichLabels("text1").Height > Me.Picture.Image.Height Then
				Height = Height + RichLabels("text1").Height
			Else
				Height = Height + Me.Picture.Image.Height
			End If
		End If
	End Sub
#End Region

	''' <summary>
	''' Height of the first visual row: the tallest of the number column, the text's first line and,
	''' if the image sits on top or beside, the image. Example: number 15 plus marks 14 minus 3
	''' gives 26; a first line of 18 gives 26; a top image of 80 gives 80. Items flagged
	''' IsNonTextItem report 0.
	''' </summary>
	Public Overridable Function GetFirstLineHeight() As Integer
		' measure height elements
		If IsNonTextItem Then Return 0
		Dim numberHeight As Integer
		If IsQuestion Then
			If (Labels("marks").Visible) Then
				' The marks label overlaps the bottom of the number by 3, matching the top offset
				' used in SetMarksLocation.
				numberHeight = Labels("number").Height + Labels("marks").Height - 3
			Else
				numberHeight = Labels("number").Height
			End If
		End If
		Dim rowHeight As Integer = RichLabels("text1").AcquireFirstLineHeight
		Dim firstLineHeight As Integer
		If numberHeight > rowHeight Then
			firstLineHeight = numberHeight
		Else
			firstLineHeight = rowHeight
		End If

		Dim imageHeight As Integer
		If Me.Picture.Image IsNot Nothing Then
			' Bottom alignments are left out because those images come after the text, not on its
			' first row.
			If Me.Picture.Alignment = "Top Left" OrElse Me.Picture.Alignment = "Top Center" OrElse Me.Picture.Alignment = "Top Right" _
					OrElse Me.Picture.Alignment = "Left of Text" OrElse Me.Picture.Alignment = "Right of Text" Then
				imageHeight = Me.Picture.Image.Height
			End If
		End If
		If imageHeight > firstLineHeight Then
			Return imageHeight
		Else
			Return firstLineHeight
		End If
	End Function

	Public Overridable Function SetLocation(ByVal column As PageColumn, ByVal newColumnDelegate As DelegateNewDocumentColumn, ByVal previousColumnDelegate As DelegatePreviousDocumentColumn) As PageColumn
		Dim hasImage As String = "No"
		Dim imageHeight As Integer
		If (Me.Picture.Image IsNot Nothing) Then
			hasImage = "Yes"
			imageHeight = Me.Picture.Image.Height
		End If

		' if we want to keep text and picture on same page
		If Not KeepTogether AndAlso hasImage = "Yes" Then
			If IsPictureTextAligned Then ' if the picture and text are on the same line
				If RichLabels("text1").Height + imageHeight > column.SpaceRemaining Then
					column = GetNewColumn(column, newColumnDelegate, False)
				End If
			Else ' if the text is on bottom of picture (or picture is on bottom of text)
				If RichLabels("text1").Height > imageHeight Then ' if the text will overflow to second column
					If RichLabels("text1").Height > column.SpaceRemaining Then
						column = GetNewColumn(column, newColumnDelegate, False)
					End If
				Else ' if the picture will overflow to the second column
					If imageHeight > column.SpaceRemaining Then
						column = GetNewColumn(column, newColumnDelegate, False)
					End If
				End If
			End If
		End If
		' Order matters: marks set the starting X, numbering advances from it and records
		' column.Indent, and GetNewColumn and the picture methods rely on that Indent.
		column = SetMarksLocation(column)
		column = SetNumberingLocation(column)
		If hasImage = "Yes" Then
			column = SetLocationWithPicture(column, newColumnDelegate)
		Else
			column = SetLocationWithoutPicture(column, newColumnDelegate)
		End If

		column.CurrentYPosition += QuestionPadding

		Return column
	End Function

	''' <summary>
	''' Example for left alignment: PaddedLeft 50, LineWidth 40 and label width 20 put the line at
	''' 50 to 90 and the label at 50 + 10 - 1 = 59, and X moves to 50 + Spacing.
	''' </summary>
	Public Function SetMarksLocation(ByVal column As PageColumn) As PageColumn
		' set location of the marks line and text if it is visible
		If MarksProperties.Visible Then
			If MarksProperties.Alignment = Enumerations.AlignmentEnumeration.Left Then
				MarksProperties.Left = column.PaddedLeft
				MarksLine.X1 = MarksProperties.Left
				MarksLine.X2 = MarksProperties.Left + MarksProperties.LineWidth
				Labels("marks").Left = MarksProperties.Left + ((MarksProperties.LineWidth - Labels("marks").Width) \ 2) - 1
				column.CurrentXPosition = column.PaddedLeft + MarksProperties.Spacing
			Else
				MarksLine.X1 = (column.PaddedRight - MarksProperties.LineWidth)
				MarksLine.X2 = column.PaddedRight
				' Example: PaddedRight 500, LineWidth 40 and label width 20 give 500 - 30 - 1 =
				' 469, centred over the line from 460 to 500; X stays at PaddedLeft.
				Labels("marks").Left = (column.PaddedRight - (MarksProperties.LineWidth + Labels("marks").Width) \ 2) - 1
				column.CurrentXPosition = column.PaddedLeft
			End If

			' The label sits just under the line, which is drawn one unit higher at the number's
			' bottom less 4.
			Labels("marks").Top = column.CurrentYPosition + Labels("number").Height - 3
			column.Particles.Add(Labels("marks"))

			MarksLine.Y1 = column.CurrentYPosition + Labels("number").Height - 4
			MarksLine.Y2 = column.CurrentYPosition + Labels("number").Height - 4
			column.Particles.Add(MarksLine)
		Else
			column.CurrentXPosition = column.PaddedLeft
		End If

		Return column
	End Function

	''' <summary>
	''' Right-aligns the number in its box. Example: X 90, NumberingSpacing 30 and width 12 give
	''' Left 108. X then moves to 130, and Indent becomes 130 minus PaddedLeft.
	''' </summary>
	Public Function SetNumberingLocation(ByVal column As PageColumn) As PageColumn
		' set location of the number
		Labels("number").Left = column.CurrentXPosition + NumberingSpacing - Labels("number").Width
		Labels("number").Top = column.CurrentYPosition
		column.Particles.Add(Labels("number"))

		column.CurrentXPosition += NumberingSpacing + m_indent
		column.Indent = column.CurrentXPosition - column.PaddedLeft
		Return column
	End Function

	''' <summary>
	''' The rich label breaks columns itself through the delegate and returns the column where it
	''' ended.
	''' </summary>
	Public Function SetLocationWithoutPicture(ByVal column As PageColumn, ByVal newColumnDelegate As DelegateNewDocumentColumn) As PageColumn
		' set location for text and break columns
		column = RichLabels("text1").SetLocation(column, newColumnDelegate, KeepTogether, False, False)
		Return column
	End Function

	''' <summary>
	''' Stacked pictures go above or below the text, separated by ImagePadding. For pictures beside
	''' the text, both start at the same Y, and Y then moves past the taller of the two.
	''' </summary>
	Public Function SetLocationWithPicture(ByVal column As PageColumn, _
				 ByVal newColumnDelegate As DelegateNewDocumentColumn) As PageColumn
		If Not IsPictureTextAligned Then
			If (Me.Picture.Alignment = "Top Left" Or Me.Picture.Alignment = "Top Center" Or Me.Picture.Alignment = "Top Right") AndAlso Me.Picture.Image IsNot Nothing Then
				' set location for picture
				AlignPicture(column, Me.Picture, InnerColumnWidth)
				Me.Picture.Top = column.CurrentYPosition
				column.CurrentYPosition += Me.Picture.Image.Height
				column.Particles.Add(Me.Picture)
				column.CurrentYPosition += ImagePadding
			End If


			' set location for text and break columns
			column = RichLabels("text1").SetLocation(column, newColumnDelegate, KeepTogether, False, False)

			If Me.Picture.Alignment = "Bottom Left" Or Me.Picture.Alignment = "Bottom Center" Or Me.Picture.Alignment = "Bottom Right" Then
				column.CurrentYPosition += ImagePadding
				AlignPicture(column, Me.Picture, InnerColumnWidth)
				Me.Picture.Top = column.CurrentYPosition
				column.CurrentYPosition += Me.Picture.Image.Height
				column.Particles.Add(Me.Picture)
			End If
		End If
		If IsPictureTextAligned Then
			' Saved so the picture and the text start on the same row; the rich label moves Y as
			' it places itself.
			Dim currentY = column.CurrentYPosition
			If Me.Picture.Alignment = "Left of Text" Then
				AlignPicture(column, Me.Picture, InnerColumnWidth)
				Me.Picture.Top = column.CurrentYPosition
				column.Particles.Add(Me.Picture)
				' The text starts after the picture plus padding, inside PrimaryTextWidth.
				column.CurrentXPosition += Me.Picture.Image.Width + ImagePadding

				' set location for rich text object
				column = RichLabels("text1").SetLocation(column, newColumnDelegate, KeepTogether, False, False)
				column.CurrentYPosition = currentY
			End If
			If Me.Picture.Alignment = "Right of Text" Then

				' set location for rich text object
				column = RichLabels("text1").SetLocation(column, newColumnDelegate, KeepTogether, False, False)
				column.CurrentYPosition = currentY

				AlignPicture(column, Me.Picture, InnerColumnWidth)
				Me.Picture.Top = column.CurrentYPosition
				column.Particles.Add(Me.Picture)
			End If

			' A single advance by the taller of picture and text, from the Y restored above.
			If Me.Picture.Image.Height > RichLabels("text1").Height Then
				column.CurrentYPosition += Me.Picture.Image.Height
			Else
				column.CurrentYPosition += RichLabels("text1").Height
			End If

			' keep x position inside of indent
			column.CurrentXPosition = column.PaddedLeft + column.Indent
		End If
		Return column
	End Function
	''' <summary>
	''' Gets a fresh column from the delegate and copies the old Indent into it, shifting its X
	''' cursor so continued content lines up under the question text.
	''' </summary>
	Public Shared Function GetNewColumn(ByVal column As PageColumn, ByVal newColumnDelegate As DelegateNewDocumentColumn, ByVal pageBreak As Boolean) As PageColumn
		Dim indent = column.Indent
		column = newColumnDelegate.Invoke(pageBreak)
		column.Indent = indent
		column.CurrentXPosition += indent
		Return column
	End Function
	''' <summary>
	''' Returns the stored image's height, or 0. "Left of Text" and "Right of Text" switch on
	''' side-by-side layout. An ArgumentException or NullReferenceException inside the Try is
	''' swallowed, and the method then returns 0, which makes SetupNewQuestion use the text-only
	''' layout.
	''' </summary>
	Public Function AddPicture(ByVal itemImage As System.Drawing.Image, ByVal alignment As String) As Integer

		If itemImage IsNot Nothing Then
			' try to set alignment of image
			Try
				Me.Picture.Image = ImageUtilities.GetClonedImage(itemImage)
				Me.Picture.Alignment = alignment
				If alignment = "Left of Text" Or alignment = "Right of Text" Then
					IsPictureTextAligned = True
				End If
				Return Me.Picture.Image.Height
			Catch ex As ArgumentException
			Catch ex As NullReferenceException
			End Try
		End If
		Return 0
	End Function
	''' <summary>
	''' Sets only picture.Left and returns the column unchanged. Example for centre: X 130, inner
	''' width 320 and image width 100 give 130 + 160 - 50 = 240. Right alignment measures from
	''' PaddedRight less MarksPadding.
	''' </summary>
	Public Shared Function AlignPicture(ByVal column As PageColumn, ByVal picture As Picture, ByVal innerColumnWidth As Integer) As PageColumn
		If picture.Image IsNot Nothing Then
			Select Case picture.Alignment
				Case "Left", "Top Left", "Bottom Left", "Left of Text"
					picture.Left = column.CurrentXPosition

				Case "Center", "Top Center", "Bottom Center"
					picture.Left = column.CurrentXPosition + (innerColumnWidth \ 2) - (picture.Image.Width \ 2)

				Case "Right", "Top Right", "Bottom Right", "Right of Text"
					picture.Left = column.PaddedRight - column.MarksPadding - picture.Image.Width
			End Select
		End If

		Return column
	End Function
	''' <summary>
	''' Places an answer picture beside the answer label, both from the same row. The label starts
	''' after a picture on its left, and in the picture's column Y ends below the taller of the two.
	''' </summary>
	Protected Function SetLocationBesideAnswerPicture(ByVal column As PageColumn, ByVal newColumnDelegate As DelegateNewDocumentColumn, ByVal answerPicture As Picture, ByVal showLines As Boolean, ByVal waterMark As Boolean) As PageColumn
		' Looks up RichLabels("answer"), so a subclass must have added a label under that key.
		If Not KeepTogether AndAlso answerPicture.Image.Height > column.SpaceRemaining Then
			column = GetNewColumn(column, newColumnDelegate, False)
		End If

		AlignPicture(column, answerPicture, InnerColumnWidth)
		answerPicture.Top = column.CurrentYPosition
		column.Particles.Add(answerPicture)

		' PageColumn is compared with Is, so pictureColumn is the same object as column, and the X
		' shift below moves the text start.
		Dim pictureColumn As PageColumn = column
		Dim pictureBottom As Integer = column.CurrentYPosition + answerPicture.Image.Height
		Dim textOffset As Integer = 0
		If answerPicture.Alignment = "Left of Text" Then textOffset = answerPicture.Image.Width + ImagePadding
		pictureColumn.CurrentXPosition += textOffset
		column = RichLabels("answer").SetLocation(column, newColumnDelegate, KeepTogether, showLines, waterMark)
		' The shift is undone on the picture's column even when the text has moved on to a new
		' column.
		pictureColumn.CurrentXPosition -= textOffset

		' Y is pushed below the picture only when the text ended in the picture's column and above
		' its bottom.
		If column Is pictureColumn AndAlso column.CurrentYPosition < pictureBottom Then
			column.CurrentYPosition = pictureBottom
		End If
		Return column
	End Function
#Region "IDisposable Support"
  Private disposedValue As Boolean ' To detect redundant calls

  ' IDisposable
  Protected Overridable Sub Dispose(ByVal disposing As Boolean)
    ' Disposes each owned object once; disposedValue blocks repeat calls.
    If Not Me.disposedValue Then
      If disposing Then
				If _labels IsNot Nothing Then
					_labels.Dispose()
				End If
				If _richLabels IsNot Nothing Then
					_richLabels.Dispose()
				End If
				If _picture IsNot Nothing Then
					_picture.Dispose()
				End If
				If _font IsNot Nothing Then
					_font.Dispose()
				End If
				If _marksLine IsNot Nothing Then
					_marksLine.Dispose()
				End If
				If _elements IsNot Nothing Then
					_elements.Dispose()
				End If
      End If
    End If
    Me.disposedValue = True
  End Sub

#Region " IDisposable Support "
  ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
  Public Sub Dispose() Implements IDisposable.Dispose
    Dispose(True)
    GC.SuppressFinalize(Me)
  End Sub
#End Region
#End Region

End Class
End Namespace
