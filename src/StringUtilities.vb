' Text helpers for layout. They measure string sizes in pixels, search and replace inside rich
' text, turn item numbers into letters and back, and fill date, page and mark tags in label text.
' All measuring methods share one Graphics object from a hidden TextBox and set its rendering hint
' before each measure. Search and replace go through a RichTextBoxControl that is created and
' disposed on every call. Past the end of their alphabet, the number-to-letter methods repeat the
' letter, so with the full alphabet 27 gives AA.
Imports System.Text.RegularExpressions
Imports ZallaLor.AYTRichTextBoxPrintControl
Imports Keyoti.RapidSpell
Imports System.Globalization
Imports System.Text

Namespace ZallaLor.ValraVo
Friend Module StringUtilities
	''' <summary>
	''' One hidden TextBox supplies the Graphics that every measuring method reuses for the module's
	''' lifetime. Because it is shared, each method sets TextRenderingHint itself rather than
	''' relying on whatever the last caller left.
	''' </summary>
	Dim MyTextBox As TextBox = New TextBox()
	Dim MyGraphics As Graphics = MyTextBox.CreateGraphics()

	Public Function StripControlCharacters(ByVal value As String) As String
		' Keeps only ASCII letters and digits. Spaces, punctuation and accented letters are
		' removed too, so "a-b 1!" becomes "ab1".
		Dim strBuild As Regex = New Regex("[^a-zA-Z0-9]")
		Dim strFilteredValue As String = strBuild.Replace(value, "")

		Return strFilteredValue
	End Function

	Public Function PreSearch(ByVal searchValue As String, ByVal searchOptions As RichTextBoxFinds, ByVal text As String) As Boolean
		' Loads the plain text into a temporary control so its Find can apply the same
		' RichTextBoxFinds options as ReplaceAll. Find returns -1 when nothing matches, so any
		' index above -1 counts as found.
		Using MyRtb = New RichTextBoxControl
			MyRtb.Text = text
			If MyRtb.Find(searchValue, searchOptions) > -1 Then
				Return True
			Else
				Return False
			End If
		End Using
	End Function

	''' <summary>
	''' Replaces every match in an RTF string and returns the new RTF, its plain text and the
	''' replacement count.
	''' </summary>
	Public Function ReplaceAll(ByVal searchValue As String, ByVal replaceValue As String, ByVal searchOptions As RichTextBoxFinds, ByVal rtf As String) As ReplacementInfo
		Dim rtb As New RichTextBoxControl
		Dim index As Integer
		Dim count As Integer
		Dim replaceInfo As New ReplacementInfo

		Try
			rtb.Rtf = rtf
		Catch ex As ArgumentException
			replaceInfo.RtfString = rtf
			rtb.Dispose()
			Return replaceInfo
		End Try

		While index <> -1
			' Find starts searching at index. After each replacement, index moves past the
			' inserted text, so a replacement that itself contains searchValue is not matched
			' again. Example: replacing "a" with "aa" in "a b" gives "aa b" and a count of 1.
			index = rtb.Find(searchValue, index, searchOptions)
			If index <> -1 AndAlso rtb.SelectionLength <> 0 Then
				rtb.SelectedText = replaceValue
				count += 1
				index += Len(replaceValue)
			End If
		End While

		replaceInfo.NumberOfReplacements = count
		replaceInfo.RtfString = rtb.Rtf
		replaceInfo.Text = rtb.Text
		rtb.Dispose()

		Return replaceInfo
	End Function

	''' <summary>
	''' Returns the pixel height of text laid out from the origin with no width limit, so nothing
	''' wraps. A null font gives 0. If MeasureString throws an ArgumentException, it is swallowed
	''' and the empty size also gives 0.
	''' </summary>
	Public Function GetSingleLineStringHeight(ByVal strText As String, ByVal objFont As Font) As Integer
		If objFont Is Nothing Then Return 0

		Dim pointF As PointF = New PointF(0, 0)

		'NOTE: Removed 'Using hscStringFormat' from next 4 lines because it was producing a hanging indent.
		Dim hscStringFormat As System.Drawing.StringFormat = Nothing
		' The typographic format leaves out the padding GDI+ adds by default, so the measured size
		' sits closer to the glyphs.
		hscStringFormat = System.Drawing.StringFormat.GenericTypographic
		hscStringFormat.Alignment = StringAlignment.Near
		hscStringFormat.LineAlignment = StringAlignment.Near

		MyGraphics.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias

		Dim MySizeF As SizeF = New SizeF()
		Try
			MySizeF = MyGraphics.MeasureString(strText, objFont, pointF, hscStringFormat)
		Catch ex As ArgumentException

		End Try

		hscStringFormat.Dispose()
		' CInt rounds to the nearest pixel, so 14.6 becomes 15.
		Return CInt(MySizeF.Height)
	End Function

	''' <summary>
	''' Returns the pixel height of text wrapped to sngWidth, plus a 4% margin. The width is rounded
	''' to an integer and held in the variable named iHeight. Unlike the other measures, this one
	''' uses the system default rendering hint.
	''' </summary>
	Public Function GetMultiLineStringHeight(ByVal strText As String, ByVal objFont As Font, ByVal sngWidth As Single) As Integer
		MyGraphics.TextRenderingHint = Drawing.Text.TextRenderingHint.SystemDefault

		Dim sngHeight As Single
		Dim iHeight As Integer = CInt(sngWidth)

		'NOTE: Removed 'Using hscStringFormat' from next 3 lines because it was producing a hanging indent.
		Dim hscStringFormat As System.Drawing.StringFormat = Nothing
		hscStringFormat = System.Drawing.StringFormat.GenericTypographic

		Dim mySizeF As SizeF = MyGraphics.MeasureString(strText, objFont, iHeight, hscStringFormat)
		Dim overage As Single = mySizeF.Height * 0.04

		' Example: a measured height of 37.5 gets an overage of 1.5, giving 39.
		sngHeight = CInt(mySizeF.Height + overage)
		hscStringFormat.Dispose()

		Return sngHeight
	End Function

	''' <summary>
	''' Gets the height as an integer of a label.
	''' </summary>
	''' <param name="label"></param>
	''' <returns></returns>
	''' <remarks></remarks>
	Public Function GetLabelHeight(ByVal label As MyLabel) As Integer
		Dim strText As String = String.Empty
		Dim sngWidth As Integer
		Dim sngHeight As Single

		'First get the text of the label.
		strText = label.Text

		'Find the width of the region.
		sngWidth = label.Width

		MyGraphics.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias

		'NOTE: Removed 'Using hscStringFormat' from next 3 lines because it was producing a hanging indent.
		Dim hscStringFormat As System.Drawing.StringFormat = Nothing
		hscStringFormat = System.Drawing.StringFormat.GenericTypographic

		'Calculate the height of the text. The width and height are in the layout's hundredths of an
		'inch; the shared Graphics measures in screen pixels.
		Dim MySizeF As SizeF = MyGraphics.MeasureString(strText, label.MyFont, CInt(sngWidth * MyGraphics.DpiX / 100), hscStringFormat)
		' Example at 96 DPI: a label 200 units wide is measured at 192 pixels, and a measured
		' height of 48 pixels converts back to 50 units.
		sngHeight = CInt(MySizeF.Height * 100 / MyGraphics.DpiY)
		hscStringFormat.Dispose()

		Return sngHeight
	End Function

	''' <summary>
	''' Returns the pixel width of text on one line, because a layout width of 0 sets no wrap limit.
	''' A null font gives 0. If MeasureString throws an ArgumentException, the size keeps its
	''' default and the width is 0.
	''' </summary>
	Public Function GetNonBufferedStringWidth(ByVal strText As String, ByVal objFont As Font) As Integer
		If objFont Is Nothing Then Return 0

		Dim sngWidth As Single

		Dim hscStringFormat As System.Drawing.StringFormat = Nothing
		hscStringFormat = StringFormat.GenericTypographic
		hscStringFormat.FormatFlags = StringFormatFlags.NoClip
		hscStringFormat.Alignment = StringAlignment.Near
		hscStringFormat.LineAlignment = StringAlignment.Near

		MyGraphics.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias

		Dim MySizeF As SizeF
		Try
			MySizeF = MyGraphics.MeasureString(strText, objFont, 0, hscStringFormat)
		Catch ex As ArgumentException

		End Try

		hscStringFormat.Dispose()

		sngWidth = MySizeF.Width

		Return CInt(sngWidth)
	End Function

	''' <summary>
	''' Buffers string width by 3.2%. This is use to get, among other things, the formatting to look correct in MC problems
	''' when using the 'std' font.
	''' </summary>
	''' <param name="strText"></param>
	''' <param name="objFont"></param>
	''' <returns></returns>
	''' <remarks></remarks>
	Public Function GetBufferedStringWidth(ByVal strText As String, ByVal objFont As Font) As Integer
		' Measures exactly as GetNonBufferedStringWidth does, with the same null-font and
		' exception handling, and then widens the result.
		If objFont Is Nothing Then Return 0

		Dim sngWidth As Single

		Dim hscStringFormat As System.Drawing.StringFormat = Nothing

		hscStringFormat = StringFormat.GenericTypographic
		hscStringFormat.FormatFlags = StringFormatFlags.NoClip
		hscStringFormat.Alignment = StringAlignment.Near
		hscStringFormat.LineAlignment = StringAlignment.Near

		MyGraphics.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias

		Dim MySizeF As SizeF
		Try
			MySizeF = MyGraphics.MeasureString(strText, objFont, 0, hscStringFormat)
		Catch ex As ArgumentException

		End Try

		hscStringFormat.Dispose()
		' Example: a measured 250 pixels gets 8 more, so 258 is returned.
		Dim iOverage As Single = MySizeF.Width * 0.032

		sngWidth = MySizeF.Width + iOverage

		Return CInt(sngWidth)
	End Function

	''' <summary>
	''' Returns an element numbering (item letter) based on a numeric number and the style of numbering.
	''' </summary>
	''' <param name="number"></param>
	''' <param name="elementNumberingStyle"></param>
	''' <returns></returns>
	''' <remarks></remarks>
	Public Function GetElementNumberingFromNumber(ByVal number As Integer, ByVal elementNumberingStyle As Enumerations.NumberingStyleEnumeration) As String
		Const selectTable As String = "ABCDEFGHIJKLMNOPQRSTUVWXYZ"
		Dim s As Char() = selectTable.ToCharArray()

		' Numeric style returns the number itself, converted implicitly to a String.
		If elementNumberingStyle = Enumerations.NumberingStyleEnumeration.Numeric Then
			Return number
		End If

		Dim strRet = String.Empty
		' The table index is in range only for 1 to 78. From 1 to 26 a single letter is returned,
		' from 27 to 52 the letter is doubled, and from 53 to 78 it is tripled, so 28 gives BB and
		' 53 gives AAA.
		If number <= s.Length Then
			strRet = s(number - 1).ToString()
		Else

			If number > (s.Length * 2) Then
				strRet = s(number - (s.Length * 2) - 1).ToString()
				strRet = strRet & strRet & strRet
			Else
				strRet = s(number - s.Length - 1).ToString()
				strRet = strRet & strRet
			End If
		End If

		If elementNumberingStyle = Enumerations.NumberingStyleEnumeration.Lowercase Then
			Return strRet.ToLower(CultureInfo.CurrentCulture)
		End If

		' Any style other than Lowercase, Uppercase included, gives upper case.
		Return strRet.ToUpper(CultureInfo.CurrentCulture)
	End Function

	''' <summary>
	''' Gets a letter based on a file string (like A. or A or 1. or 1). COntains fix in it for when a lowercase A is used.
	''' </summary>
	''' <param name="letter"></param>
	''' <param name="elementNumberingStyle"></param>
	''' <returns></returns>
	''' <remarks></remarks>
	Public Function GetElementNumberingFromLetter(ByVal letter As String, ByVal elementNumberingStyle As Enumerations.NumberingStyleEnumeration) As String
		' Any input containing a dot loses its last character, so "A." becomes "A" and "1."
		' becomes "1".
		If letter.Contains(".") Then letter = letter.Substring(0, letter.Length - 1)

		' Lowercase and Uppercase styles only change case, so a digit passes through unchanged.
		If elementNumberingStyle = Enumerations.NumberingStyleEnumeration.Lowercase Then
			Return letter.ToLower(CultureInfo.CurrentCulture)
		ElseIf elementNumberingStyle = Enumerations.NumberingStyleEnumeration.Uppercase Then
			Return letter.ToUpper(CultureInfo.CurrentCulture)
		End If

		Dim strReturn = String.Empty
		Dim strLetter = letter.ToUpper(CultureInfo.CurrentCulture)

		' Numeric style maps a single letter of either case to its place in the alphabet, so "c."
		' gives "3". Anything else, such as a digit or "AA", gives an empty string.
		If strLetter = "A" Then
			strReturn = "1"
		ElseIf strLetter = "B" Then
			strReturn = "2"
		ElseIf strLetter = "C" Then
			strReturn = "3"
		ElseIf strLetter = "D" Then
			strReturn = "4"
		ElseIf strLetter = "E" Then
			strReturn = "5"
		ElseIf strLetter = "F" Then
			strReturn = "6"
		ElseIf strLetter = "G" Then
			strReturn = "7"
		ElseIf strLetter = "H" Then
			strReturn = "8"
		ElseIf strLetter = "I" Then
			strReturn = "9"
		ElseIf strLetter = "J" Then
			strReturn = "10"
		ElseIf strLetter = "K" Then
			strReturn = "11"
		ElseIf strLetter = "L" Then
			strReturn = "12"
		ElseIf strLetter = "M" Then
			strReturn = "13"
		ElseIf strLetter = "N" Then
			strReturn = "14"
		ElseIf strLetter = "O" Then
			strReturn = "15"
		ElseIf strLetter = "P" Then
			strReturn = "16"
		ElseIf strLetter = "Q" Then
			strReturn = "17"
		ElseIf strLetter = "R" Then
			strReturn = "18"
		ElseIf strLetter = "S" Then
			strReturn = "19"
		ElseIf strLetter = "T" Then
			strReturn = "20"
		ElseIf strLetter = "U" Then
			strReturn = "21"
		ElseIf strLetter = "V" Then
			strReturn = "22"
		ElseIf strLetter = "W" Then
			strReturn = "23"
		ElseIf strLetter = "X" Then
			strReturn = "24"
		ElseIf strLetter = "Y" Then
			strReturn = "25"
		ElseIf strLetter = "Z" Then
			strReturn = "26"
		End If

		Return strReturn
	End Function

	Public Function GetLetterForNumber(ByVal number As Integer) As String
		' Below 1 the result is "?". Otherwise the method subtracts 26 until the number is between
		' 1 and 26, and repeats that letter once more for each subtraction, with no upper limit.
		' So 26 gives Z, 28 gives BB and 53 gives AAA.
		If number < 1 Then Return "?"

		Dim s As String = "ABCDEFGHIJKLMNOPQRSTUVWXYZ"
		Dim strTemp As New StringBuilder
		Dim iDivide As Integer
		Dim i As Integer

		While number > 26
			number = number - 26
			iDivide += 1
		End While

		For i = 0 To iDivide
			Try
				strTemp.Append(s.Substring(number - 1, 1))
			Catch ex As ArgumentOutOfRangeException
				'Do nothing.
			End Try
		Next

		Return strTemp.ToString
	End Function

	''' <summary>
	''' Gets the lettering associated with a multiple choice element based on various multiple choice letteringing options.
	''' </summary>
	''' <param name="number"></param>
	''' <param name="options"></param>
	''' <returns></returns>
	''' <remarks></remarks>
	Public Function GetMCElementNumbering(ByVal number As Integer, ByVal options As MCLetteringOptions) As String
		' With alternate numbering, even items are shifted past the odd ones by MaxItems. For
		' example, with MaxItems 4, even item 2 becomes 6. The Numeric style also returns this
		' shifted number.
		If options.AlternateNumbering AndAlso options.EvenItem Then number = number + options.MaxItems

		If options.NumberingStyle = Enumerations.NumberingStyleEnumeration.Numeric Then
			Return number
		End If

		Dim strRet = String.Empty
		Dim s As Char()

		Select Case options.LetteringFormat
			Case Enumerations.MultipleChoiceLetteringFormatEnumeration.NoLetterI
				Const selectTable1 As String = "ABCDEFGHJKLMNOPQRSTUVWXYZ"
				s = selectTable1.ToCharArray()
			Case Enumerations.MultipleChoiceLetteringFormatEnumeration.NoLetterEorI
				Const selectTable2 As String = "ABCDFGHJKLMNOPQRSTUVWXYZ"
				s = selectTable2.ToCharArray()
			Case Else
				Const selectTable3 As String = "ABCDEFGHIJKLMNOPQRSTUVWXYZ"
				s = selectTable3.ToCharArray()
		End Select

		strRet = String.Empty
		If number <= s.Length Then
			strRet = s(number - 1)
		Else

			If number > (s.Length * 2) Then
				strRet = s(number - (s.Length * 2) - 1)
				strRet = strRet & strRet & strRet
			Else
				strRet = s(number - s.Length - 1)
				strRet = strRet & strRet
			End If

		End If

		' Every table is uppercase, so only the Lowercase style needs a conversion.
		If options.NumberingStyle = Enumerations.NumberingStyleEnumeration.Lowercase Then
			strRet = strRet.ToLower(CultureInfo.CurrentCulture)
		End If

		Return strRet
	End Function

	Public Sub InsertDate(ByVal dateFormat As String, ByVal dateTag As String, ByVal labels As LabelCollection)
		' Takes today's date with its time part dropped and formats it in the current culture. The
		' tag is used as a case-sensitive regular expression, so characters such as "." or "[" in
		' it act as pattern syntax.
		Dim dateString As String = Now.Date.ToString(dateFormat, CultureInfo.CurrentCulture)

		For Each label As MyLabel In labels
			label.Text = Regex.Replace(label.Text, dateTag, dateString)
		Next
	End Sub

	Public Sub InsertPageNumber(ByVal pageNumber As Integer, ByVal labels As LabelCollection)
		Dim strTag As String = "<P>"

		For Each label As MyLabel In labels
			' "<P>" is matched without regard to case, so "<p>" is replaced too.
			label.Text = Regex.Replace(label.Text, strTag, CStr(pageNumber), RegexOptions.IgnoreCase)
		Next
	End Sub

	Public Sub InsertMarks(ByVal totalMarks As String, ByVal labels As LabelCollection)
		Dim strTag As String = "<M>"

		For Each label As MyLabel In labels
			' Works like InsertPageNumber, but for the "<M>" tag, with the total marks text as the
			' replacement.
			label.Text = Regex.Replace(label.Text, strTag, totalMarks, RegexOptions.IgnoreCase)
		Next
	End Sub

End Module
End Namespace
