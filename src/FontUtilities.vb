Imports System.Drawing
Imports DevComponents.DotNetBar.Rendering
Imports System.Globalization
Namespace ZallaLor.ValraVo
Module FontUtilities

    'create a non-visual textbox in order to have graphics object that has the same context as the final product
    Private MyTextBox As New Windows.Forms.TextBox
    ''' <summary>
    ''' GetHeight in GetFontBaselineOffset measures against this Graphics, so offsets follow the
    ''' hidden textbox's display context, not a printer's.
    ''' </summary>
    Private MyGraphics As Drawing.Graphics = MyTextBox.CreateGraphics

    ''' <summary>
    ''' This is created once when the module loads. GetInitialDefaultFont reuses its name and style
    ''' with a new size.
    ''' </summary>
    Private MyDefaultFont As Drawing.Font = GetFullStyleSansSerifFont(11.25)

    'Fonts
    Friend CurrentNumberingFont, CurrentMarksFont, CurrentQuestionsFont, CurrentInstructionsFont, CurrentSectionTitlesFont, CurrentPictureCaptionsFont, CurrentTextBlocksFont As Font
    Friend CurrentQuestionsColor, CurrentNumberingColor, CurrentMarksColor, CurrentInstructionsColor, CurrentTextBlocksColor, CurrentPictureCaptionsColor, CurrentSectionTitlesColor As Color

    Public Function GetTextStyleColor() As Color
        ' DirectCast throws InvalidCastException unless the global renderer is an
        ' Office2007Renderer.
        Dim colorTable As Office2007ColorTable = DirectCast(GlobalManager.Renderer, Office2007Renderer).ColorTable
        Dim tmpColor As Color = colorTable.CheckBoxItem.Default.Text
        Return tmpColor
    End Function

    Public Function GetFontBaselineOffset(ByVal myFont As Font) As Integer
        ' A missing font gives an offset of 0.
        If myFont Is Nothing Then
            Return 0
        End If

        Dim baselineOffset As Single
        Dim ascent As Integer

        Dim fontHeight As Single = myFont.GetHeight(MyGraphics)
        Dim lineSpacing As Integer = myFont.FontFamily.GetLineSpacing(myFont.Style)
        ascent = myFont.FontFamily.GetCellAscent(myFont.Style)
        ' The ratio converts the ascent from design units to the font's height on this device. For
        ' example, a height of 20, line spacing of 2000 and ascent of 1600 give 20 / 2000 * 1600 =
        ' 16 pixels from the top to the baseline.
        baselineOffset = fontHeight / lineSpacing * ascent
        ' CInt rounds to the nearest integer, with halves going to the even number.
        Return CInt(baselineOffset)
    End Function

    Public Sub CheckDefaultFonts()
        'Check the default fonts for the App
        'Change to a full style font if missing either Regular or Bold
        'Change to a full style font if Italic or Underline set on

        If Not FontNameExists(FormWorkspace.AppSettings.DefaultInterfaceFont.Name) Then
            ' The interface fallback is 8.25 pt. A missing font and a font lacking a full set of
            ' styles are treated alike.
            FormWorkspace.AppSettings.DefaultInterfaceFont = GetFullStyleSansSerifFont(8.25)
        ElseIf Not IsFontFullStyle(FormWorkspace.AppSettings.DefaultInterfaceFont.Name) Then
            FormWorkspace.AppSettings.DefaultInterfaceFont = GetFullStyleSansSerifFont(8.25)
        End If

        If Not FontNameExists(FormWorkspace.AppSettings.DefaultFont.Name) Then
            ' The document default fallback is 10 pt, separate from the 8.25 pt interface
            ' fallback.
            FormWorkspace.AppSettings.DefaultFont = GetFullStyleSansSerifFont(10)
        ElseIf Not IsFontFullStyle(FormWorkspace.AppSettings.DefaultFont.Name) Then
            FormWorkspace.AppSettings.DefaultFont = GetFullStyleSansSerifFont(10)
        End If
    End Sub
    Public Sub SetCurrentTestFontsAndColors()
        'in principle same as setting from data, but there are no parameters to passed (will be originally set from current workspace's default plus appsettings or datafile settings when accessed)
        CurrentNumberingFont = DirectCast(My.Forms.FormWorkspace.AppSettings.DefaultNumberingFont.Clone(), Font)
        CurrentMarksFont = DirectCast(My.Forms.FormWorkspace.AppSettings.DefaultMarksFont.Clone(), Font)
        CurrentQuestionsFont = DirectCast(My.Forms.FormWorkspace.AppSettings.DefaultQuestionsFont.Clone(), Font)
        CurrentInstructionsFont = DirectCast(My.Forms.FormWorkspace.AppSettings.DefaultInstructionsFont.Clone(), Font)
        CurrentSectionTitlesFont = DirectCast(My.Forms.FormWorkspace.AppSettings.DefaultSectionTitlesFont.Clone(), Font)
        CurrentPictureCaptionsFont = DirectCast(My.Forms.FormWorkspace.AppSettings.DefaultPictureCaptionsFont.Clone(), Font)
        CurrentTextBlocksFont = DirectCast(My.Forms.FormWorkspace.AppSettings.DefaultTextBlocksFont.Clone(), Font)

        ' Color is a structure, so each assignment copies the value.
        CurrentQuestionsColor = My.Forms.FormWorkspace.AppSettings.DefaultQuestionsColor
        CurrentNumberingColor = My.Forms.FormWorkspace.AppSettings.DefaultNumberingColor
        CurrentMarksColor = My.Forms.FormWorkspace.AppSettings.DefaultMarksColor
        CurrentInstructionsColor = My.Forms.FormWorkspace.AppSettings.DefaultInstructionsColor
        CurrentTextBlocksColor = My.Forms.FormWorkspace.AppSettings.DefaultTextBlocksColor
        CurrentPictureCaptionsColor = My.Forms.FormWorkspace.AppSettings.DefaultPictureCaptionsColor
        CurrentSectionTitlesColor = My.Forms.FormWorkspace.AppSettings.DefaultSectionTitlesColor
    End Sub


    ''' <summary>
    ''' Returns the first installed, full-style family in this order at the given size, always
    ''' Regular. The last resort is GetGenericFont, which can return Nothing.
    ''' </summary>
    Public Function GetFullStyleSansSerifFont(ByVal size As Single) As Font

        'check if font exists.  Check two possibilities.   We want one that is
        'bold, regular, italic and underline styles
        Dim fontName As String

        'first choice - Microsoft Sans Serif
        fontName = "Microsoft Sans Serif"
        If FontNameExists(fontName) AndAlso IsFontFullStyle(fontName) Then
            Return New Font(fontName, size, FontStyle.Regular)
        End If

        'second choice - Arial. (depending on the printer driver, Arial may be able to substitute Impact font, that Microsoft Sans Serif may not be able to.)
        fontName = "Arial"
        If FontNameExists(fontName) AndAlso IsFontFullStyle(fontName) Then
            Return New Font(fontName, size, FontStyle.Regular)
        End If

        'third choice - Verdana
        fontName = "Verdana"
        If FontNameExists(fontName) AndAlso IsFontFullStyle(fontName) Then
            Return New Font(fontName, size, FontStyle.Regular)
        End If

        'fourth choice - Tahoma
        fontName = "Tahoma"
        If FontNameExists(fontName) AndAlso IsFontFullStyle(fontName) Then
            Return New Font(fontName, size, FontStyle.Regular)
        End If

        'fifth choice - Lucida Sans
        fontName = "Lucida Sans"
        If FontNameExists(fontName) AndAlso IsFontFullStyle(fontName) Then
            Return New Font(fontName, size, FontStyle.Regular)
        End If

        'sixth choice Trebuchet MS
        fontName = "Trebuchet MS"
        If FontNameExists(fontName) AndAlso IsFontFullStyle(fontName) Then
            Return New Font(fontName, size, FontStyle.Regular)
        End If

        Return GetGenericFont(size)

    End Function


    ''' <summary>
    ''' Compares exactly and case-sensitively against every installed family on each call.
    ''' </summary>
    Public Function FontNameExists(ByVal fontName As String) As Boolean
        Dim fontFamily As FontFamily
        For Each fontFamily In FontFamily.Families
            If fontFamily.Name = fontName Then Return True
        Next
        Return False
    End Function


    Public Function GetGenericFont(ByVal size As Single) As Font
        Try
            Dim myFont As New Font(FontFamily.GenericSansSerif, size, FontStyle.Regular)
            Return myFont
        Catch ex As ArgumentException
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' The requested style is kept only for a full-style font. Every fallback is Regular at the
    ''' same size.
    ''' </summary>
    Public Function GetSafeFont(ByVal name As String, ByVal size As Single, ByVal style As FontStyle) As Font
        Try
            If FontNameExists(name) AndAlso IsFontFullStyle(name) Then
                Return New Font(name, size, style)
            Else
                Return GetFullStyleSansSerifFont(size)
            End If
        Catch ex As ArgumentException
            Return GetFullStyleSansSerifFont(size)
        End Try
    End Function

    Public Function GetInitialDefaultFont(ByVal size As Single) As Drawing.Font
        'cannot reference default font for FormatChangeInfo.defaultFont here, must have the fonts instantiated from external constants
        Try
            Dim myFont As New Drawing.Font(MyDefaultFont.Name, size, MyDefaultFont.Style)
            Return myFont
        Catch ex As ArgumentException
            Return GetFullStyleSansSerifFont(size)
        End Try

    End Function


    Public Function GetStringFromFont(ByVal objFont As Drawing.Font) As String
        Dim myString As String = String.Empty

        If objFont IsNot Nothing Then
            myString = objFont.Name.ToString
            ' InvariantCulture keeps "." as the decimal separator, so "Arial|11.25|Bold" reads
            ' back the same under any regional settings.
            myString &= "|" & objFont.Size.ToString(System.Globalization.CultureInfo.InvariantCulture)
            If objFont.Bold Then myString &= "|Bold"
            If objFont.Italic Then myString &= "|Italic"
            If objFont.Underline Then myString &= "|Underline"
        End If

        Return myString

    End Function


    Public Function GetFontFromString(ByVal strFont As String) As Drawing.Font
        ' A blank or whitespace-only string gives a 10 pt generic font, which is Nothing if
        ' GetGenericFont fails.
        If strFont.Trim = String.Empty Then Return GetGenericFont(10)

        Dim strName As String = String.Empty
        Dim sngSize As Single = 0

        Dim arrFont() As String = strFont.Split("|"c)

        strName = arrFont(0)
        ' An empty name uses the generic sans serif family's name.
        If strName = String.Empty Then strName = FontFamily.GenericSansSerif.Name

        ' The size is parsed with InvariantCulture to match GetStringFromFont. An unparsable size
        ' becomes 12, and a size below 3 becomes 9, not 3. For example, "Arial|2" gives 9 and
        ' "Arial|200" gives 145.
        If Not Single.TryParse(arrFont(1), Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, sngSize) Then sngSize = 12
        'keep within range
        If sngSize < 3 Then sngSize = 9
        If sngSize > 145 Then sngSize = 145

        Dim style As FontStyle

        ' Only the first style token assigns; later tokens add 1, 2 or 4, the values of Bold,
        ' Italic and Underline. "Arial|10|Bold|Underline" gives Bold + 4 = Bold Or Underline. This
        ' relies on GetStringFromFont writing each token at most once, in the order Bold, Italic,
        ' Underline.
        If arrFont.Length > 2 Then
            If arrFont(2) = "Bold" Then style = FontStyle.Bold
            If arrFont(2) = "Italic" Then style = FontStyle.Italic
            If arrFont(2) = "Underline" Then style = FontStyle.Underline
        End If
        If arrFont.Length > 3 Then
            If arrFont(3) = "Bold" Then style += 1
            If arrFont(3) = "Italic" Then style += 2
            If arrFont(3) = "Underline" Then style += 4
        End If
        If arrFont.Length > 4 Then
            If arrFont(4) = "Bold" Then style += 1
            If arrFont(4) = "Italic" Then style += 2
            If arrFont(4) = "Underline" Then style += 4
        End If

        'set the style to safe version (TypeParsed may be Bold, but want to set as style if Regular is not available, etc.)
        Try
            ' An ArgumentException here, such as from a name that is not installed, falls back to
            ' a 12 pt generic font rather than the parsed size.
            Dim myFont As Font = GetFontWithSafeStyle(strName, sngSize, style)
            Return myFont
        Catch ex As ArgumentException
            Dim myFont As Font = GetGenericFont(12)
            Return myFont
        End Try

    End Function

    ''' <summary>
    ''' True only when Regular, Bold, Italic and Bold Italic are all available. Underline is not
    ''' checked.
    ''' </summary>
    Public Function IsFontFullStyle(ByVal fontName As String) As Boolean

        Dim myReturn As Boolean
        Dim hasBold As Boolean
        Dim hasItalic As Boolean
        Dim hasBothItalicAndBold As Boolean

        ' The FontFamily constructor throws ArgumentException for a name that is not installed, so
        ' callers check FontNameExists first.
        Dim myFontFamily As New FontFamily(fontName)

        If myFontFamily.IsStyleAvailable(FontStyle.Regular) Then myReturn = True
        If myFontFamily.IsStyleAvailable(FontStyle.Bold) Then hasBold = True
        If myFontFamily.IsStyleAvailable(FontStyle.Italic) Then hasItalic = True
        If myFontFamily.IsStyleAvailable(FontStyle.Bold Or FontStyle.Italic) Then hasBothItalicAndBold = True
        myFontFamily.Dispose()

        If myReturn = True And hasBold = True And hasItalic = True And hasBothItalicAndBold = True Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Uses the requested style if the family has it. Otherwise it tries Regular, Bold, Italic,
    ''' then Bold Italic. If none is available, myStyle stays 0, which is Regular.
    ''' </summary>
    Public Function GetFontWithSafeStyle(ByVal fontName As String, ByVal size As Single, ByVal style As FontStyle) As Font

        Dim myFont As Font = Nothing

        Dim myFontFamily As New FontFamily(fontName)

        Dim myStyle As FontStyle
        Dim hasStyle As Boolean
        If myFontFamily.IsStyleAvailable(style) Then
            myStyle = style
        Else
            If myFontFamily.IsStyleAvailable(FontStyle.Regular) Then
                myStyle = FontStyle.Regular
                hasStyle = True
            End If
            If hasStyle = False AndAlso myFontFamily.IsStyleAvailable(FontStyle.Bold) Then
                myStyle = FontStyle.Bold
                hasStyle = True
            End If
            If hasStyle = False AndAlso myFontFamily.IsStyleAvailable(FontStyle.Italic) Then
                myStyle = FontStyle.Italic
                hasStyle = True
            End If

            If hasStyle = False AndAlso myFontFamily.IsStyleAvailable(FontStyle.Bold Or FontStyle.Italic) Then
                myStyle = FontStyle.Bold Or FontStyle.Italic
            End If
        End If

        'set class level formats (wouldn't close all files with all formats when Microsoft Sans Serif 8pt default with special formats such as Bold)

        myFontFamily.Dispose()
        myFont = New Font(fontName, size, myStyle)

        Return myFont

    End Function

    ''' <summary>
    ''' Each combination of the three Apply flags replaces only the parts it names. Face changes
    ''' keep the current style only if the new family supports it. Style changes keep the current
    ''' style if the current family lacks the new one. If no flag is set, the result is Nothing.
    ''' </summary>
    Public Function GetDefaultFont(ByVal applyChangeTo As FormatChangeInfo, ByVal newFont As Font, ByVal currentDefaultFont As Font) As Drawing.Font

        'get the current default font adjusted to combine with newFont (for new default font for file keeping font face, and style, etc.)
        'New default
        'current overridden if necessary
        Dim myFont As Drawing.Font = Nothing

        If applyChangeTo.ApplyFontFace AndAlso applyChangeTo.ApplyFontSize AndAlso applyChangeTo.ApplyFontStyle Then
            'set as new default font (with new size)
            myFont = New Font(newFont.FontFamily, newFont.Size, newFont.Style)
        End If
        If applyChangeTo.ApplyFontFace AndAlso Not applyChangeTo.ApplyFontSize AndAlso applyChangeTo.ApplyFontStyle Then
            'set as new default font
            myFont = New Font(newFont.FontFamily, currentDefaultFont.Size, newFont.Style)
        End If

        If applyChangeTo.ApplyFontFace AndAlso applyChangeTo.ApplyFontSize AndAlso Not applyChangeTo.ApplyFontStyle Then
            'set current default font face and size to new font face and size
            If newFont.FontFamily.IsStyleAvailable(currentDefaultFont.Style) Then
                'carry over current style
                myFont = New Font(newFont.FontFamily, newFont.Size, currentDefaultFont.Style)
            Else
                'new font replaces current styles
                myFont = New Font(newFont.FontFamily, newFont.Size, newFont.Style)
            End If
        End If
        If applyChangeTo.ApplyFontFace AndAlso Not applyChangeTo.ApplyFontSize AndAlso Not applyChangeTo.ApplyFontStyle Then
            'set current default font face to new font face
            If newFont.FontFamily.IsStyleAvailable(currentDefaultFont.Style) Then
                'carry over current style
                myFont = New Font(newFont.FontFamily, currentDefaultFont.Size, currentDefaultFont.Style)
            Else
                'new font replaces current styles
                myFont = New Font(newFont.FontFamily, currentDefaultFont.Size, newFont.Style)
            End If
        End If

        If Not applyChangeTo.ApplyFontFace AndAlso applyChangeTo.ApplyFontSize AndAlso applyChangeTo.ApplyFontStyle Then
            'set current default font size and style to new font
            If currentDefaultFont.FontFamily.IsStyleAvailable(newFont.Style) Then
                myFont = New Font(currentDefaultFont.FontFamily, newFont.Size, newFont.Style)
            Else
                myFont = New Font(currentDefaultFont.FontFamily, newFont.Size, currentDefaultFont.Style)
            End If
        End If
        If Not applyChangeTo.ApplyFontFace AndAlso Not applyChangeTo.ApplyFontSize AndAlso applyChangeTo.ApplyFontStyle Then
            'set current default style to new font style
            If currentDefaultFont.FontFamily.IsStyleAvailable(newFont.Style) Then
                myFont = New Font(currentDefaultFont.FontFamily, currentDefaultFont.Size, newFont.Style)
            Else
                myFont = New Font(currentDefaultFont.FontFamily, currentDefaultFont.Size, currentDefaultFont.Style)
            End If
        End If
        If Not applyChangeTo.ApplyFontFace AndAlso applyChangeTo.ApplyFontSize AndAlso Not applyChangeTo.ApplyFontStyle Then
            myFont = New Font(currentDefaultFont.FontFamily, newFont.Size, currentDefaultFont.Style)
        End If

        Return myFont

    End Function


    Public Function GetFontClone(ByVal originalFont As Font) As Font

        'If Font has a very small size (even if it existed, it could be a mistake)
        'Example, pocket PC style font
        'these cannot be cloned but must be evaluated for underlying FontStyle
        'if Font is Nothing source could not be located
        If originalFont Is Nothing Then
            ' A missing font becomes Microsoft Sans Serif 8.25 pt Regular. GetSafeFont substitutes
            ' another full-style font if that one is unavailable.
            Return GetSafeFont("Microsoft Sans Serif", 8.25, FontStyle.Regular)
        End If

        Dim myFont As Font = Nothing
        Try
            Return DirectCast(originalFont.Clone, Font)

        Catch ex As ArgumentException
            'if the clone worked, this error would appear on the clone.  Zero then there is no font or a very small font
            Dim newfontSize As Single

            ' A zero size becomes 9 pt. Otherwise the font is rebuilt from its name, size and
            ' style.
            If originalFont.Size = 0 Then newfontSize = 9 Else newfontSize = originalFont.Size

            myFont = New Font(originalFont.Name, newfontSize, originalFont.Style)
            Return DirectCast(myFont.Clone, Font)

        Finally
            ' This runs after either Return. It disposes only the temporary font built in the
            ' Catch, never the clone that is returned. On a successful first clone, myFont is
            ' still Nothing.
            If myFont IsNot Nothing Then myFont.Dispose()
        End Try


    End Function

End Module
End Namespace
