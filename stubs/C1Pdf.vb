' Small stand-in for the C1Pdf library, written from the project's callers: a PDF document whose
' drawing calls (points, origin at the top left of the page) are handed on to PDFsharp.
Imports System.Drawing.Printing
Imports System.IO
Imports PdfSharp
Imports PdfSharp.Drawing
Imports PdfSharp.Fonts
Imports PdfSharp.Pdf

Namespace C1.C1Pdf

    ''' <summary>
    ''' A PDF document that starts with one empty page; NewPage adds the next and Save writes the file.
    ''' </summary>
    Public Class C1PdfDocument
        Private ReadOnly _document As New PdfDocument
        Private ReadOnly _fonts As New Dictionary(Of String, XFont)
        Private _graphics As XGraphics

        Shared Sub New()
            ' Under Mono this PDFsharp build cannot read fonts through GDI, so fontconfig names the files.
            If Type.GetType("Mono.Runtime") IsNot Nothing AndAlso GlobalFontSettings.FontResolver Is Nothing Then
                GlobalFontSettings.FontResolver = New FontConfigResolver
            End If
        End Sub

        ''' <summary>
        ''' A Letter page, portrait.
        ''' </summary>
        Public Sub New()
            Me.New(PaperKind.Letter, False)
        End Sub

        ''' <summary>
        ''' Pages of a paper kind that PDFsharp knows by name (A0-A5, B0-B5, Letter, Legal, ...; Letter
        ''' otherwise), turned when landscape.
        ''' </summary>
        Public Sub New(ByVal paperKind As PaperKind, ByVal landscape As Boolean)
            Dim kind As PdfSharp.PageSize
            If Not [Enum].TryParse(paperKind.ToString(), kind) Then kind = PdfSharp.PageSize.Letter
            Dim size As XSize = PageSizeConverter.ToSize(kind)
            If landscape Then
                PageSize = New SizeF(CSng(size.Height), CSng(size.Width))
            Else
                PageSize = New SizeF(CSng(size.Width), CSng(size.Height))
            End If
        End Sub

        ''' <summary>
        ''' Page size in points, for the current page while nothing is drawn on it and for the pages after it.
        ''' </summary>
        Public Property PageSize As SizeF

        ''' <summary>
        ''' The drawing surface of the current page, which is opened by the first call.
        ''' </summary>
        Private Function Page() As XGraphics
            If _graphics Is Nothing Then
                Dim pdfPage As PdfPage = _document.AddPage()
                pdfPage.Width = XUnit.FromPoint(PageSize.Width)
                pdfPage.Height = XUnit.FromPoint(PageSize.Height)
                _graphics = XGraphics.FromPdfPage(pdfPage)
            End If
            Return _graphics
        End Function

        Public Sub NewPage()
            Page().Dispose()
            _graphics = Nothing
            Page()
        End Sub

        ''' <summary>
        ''' Writes the document; this ends the current page.
        ''' </summary>
        Public Sub Save(ByVal fileName As String)
            Page().Dispose()
            _graphics = Nothing
            _document.Save(fileName)
        End Sub

#Region " Drawing "

        ''' <summary>
        ''' Text whose top left corner is at the point.
        ''' </summary>
        Public Sub DrawString(ByVal text As String, ByVal font As Font, ByVal brush As Brush, ByVal point As PointF)
            DrawString(text, font, brush, point, New StringFormat())
        End Sub

        ''' <summary>
        ''' Text placed at the point as the format's alignments say, as in GDI+. Empty text draws
        ''' nothing (its font is not read).
        ''' </summary>
        Public Sub DrawString(ByVal text As String, ByVal font As Font, ByVal brush As Brush, ByVal point As PointF, ByVal format As StringFormat)
            If String.IsNullOrEmpty(text) Then Return
            Page().DrawString(text, ToXFont(font), ToXBrush(brush), point.X, point.Y, ToXFormat(format))
        End Sub

        ''' <summary>
        ''' Text in the rectangle. PDFsharp does not wrap, so text wider than the rectangle is broken
        ''' into lines at spaces (unless the format says NoWrap) and the block is aligned as in GDI+.
        ''' </summary>
        Public Sub DrawString(ByVal text As String, ByVal font As Font, ByVal brush As Brush, ByVal rect As RectangleF, ByVal format As StringFormat)
            If String.IsNullOrEmpty(text) Then Return
            Dim gfx As XGraphics = Page()
            Dim xfont As XFont = ToXFont(font)
            Dim xformat As XStringFormat = ToXFormat(format)
            Dim lines As New List(Of String)
            For Each paragraph As String In text.Replace(vbCrLf, vbLf).Split(ControlChars.Lf, ControlChars.Cr)
                If (format.FormatFlags And StringFormatFlags.NoWrap) <> 0 OrElse gfx.MeasureString(paragraph, xfont).Width <= rect.Width Then
                    lines.Add(paragraph)
                    Continue For
                End If
                Dim line As String = Nothing
                For Each word As String In paragraph.Split(" "c)
                    If line IsNot Nothing AndAlso gfx.MeasureString(line & " " & word, xfont).Width > rect.Width Then
                        lines.Add(line)
                        line = Nothing
                    End If
                    If line Is Nothing Then
                        line = word
                    Else
                        line = line & " " & word
                    End If
                Next
                lines.Add(line)
            Next
            If lines.Count = 1 Then
                gfx.DrawString(text, xfont, ToXBrush(brush), ToXRect(rect), xformat)
                Return
            End If
            ' StringAlignment Near, Center and Far are 0, 1 and 2: the block moves down by none, half or
            ' all of the room left in the rectangle.
            Dim lineHeight As Double = xfont.GetHeight()
            Dim top As Double = rect.Top + (rect.Height - lines.Count * lineHeight) * CInt(format.LineAlignment) / 2
            Dim lineFormat As New XStringFormat
            lineFormat.Alignment = xformat.Alignment
            lineFormat.LineAlignment = XLineAlignment.Near
            For i As Integer = 0 To lines.Count - 1
                gfx.DrawString(lines(i), xfont, ToXBrush(brush), New XRect(rect.Left, top + i * lineHeight, rect.Width, lineHeight), lineFormat)
            Next
        End Sub

        Public Sub DrawLine(ByVal pen As Pen, ByVal x1 As Single, ByVal y1 As Single, ByVal x2 As Single, ByVal y2 As Single)
            Page().DrawLine(ToXPen(pen), x1, y1, x2, y2)
        End Sub

        Public Sub DrawEllipse(ByVal pen As Pen, ByVal rect As RectangleF)
            Page().DrawEllipse(ToXPen(pen), ToXRect(rect))
        End Sub

        Public Sub FillEllipse(ByVal brush As Brush, ByVal rect As RectangleF)
            Page().DrawEllipse(ToXBrush(brush), ToXRect(rect))
        End Sub

        ''' <summary>
        ''' The image, as PNG, stretched over the rectangle.
        ''' </summary>
        Public Sub DrawImage(ByVal image As Image, ByVal rect As RectangleF)
            If image Is Nothing Then Throw New ArgumentNullException("image")
            Dim stream As New MemoryStream
            image.Save(stream, Imaging.ImageFormat.Png)
            stream.Position = 0
            Page().DrawImage(XImage.FromStream(stream), ToXRect(rect))
        End Sub

#End Region

#Region " Conversions "

        ''' <summary>
        ''' PDFsharp font of the same family, size and style, kept per font; Unicode encoding so
        ''' that any character (e.g. "Ω") is embedded.
        ''' </summary>
        Private Function ToXFont(ByVal font As Font) As XFont
            Dim key As String = font.FontFamily.Name & "|" & font.SizeInPoints & "|" & CInt(font.Style)
            If Not _fonts.ContainsKey(key) Then
                _fonts(key) = New XFont(font.FontFamily.Name, font.SizeInPoints, CType(CInt(font.Style), XFontStyle), New XPdfFontOptions(PdfFontEncoding.Unicode))
            End If
            Return _fonts(key)
        End Function

        Private Shared Function ToXColor(ByVal color As Color) As XColor
            Return XColor.FromArgb(color.A, color.R, color.G, color.B)
        End Function

        Private Shared Function ToXBrush(ByVal brush As Brush) As XBrush
            Dim solid As SolidBrush = TryCast(brush, SolidBrush)
            If solid Is Nothing Then Return New XSolidBrush(ToXColor(Color.Black))
            Return New XSolidBrush(ToXColor(solid.Color))
        End Function

        Private Shared Function ToXPen(ByVal pen As Pen) As XPen
            Return New XPen(ToXColor(pen.Color), pen.Width)
        End Function

        Private Shared Function ToXRect(ByVal rect As RectangleF) As XRect
            Return New XRect(rect.X, rect.Y, rect.Width, rect.Height)
        End Function

        Private Shared Function ToXFormat(ByVal format As StringFormat) As XStringFormat
            Dim result As New XStringFormat
            result.Alignment = CType(CInt(format.Alignment), XStringAlignment)
            result.LineAlignment = CType(CInt(format.LineAlignment), XLineAlignment)
            Return result
        End Function

#End Region

        ''' <summary>
        ''' Gives PDFsharp the font file that fontconfig picks for a family and style, preferring
        ''' TrueType outlines, which this PDFsharp can embed; bold or italic is simulated when the file
        ''' lacks it.
        ''' </summary>
        Private Class FontConfigResolver
            Implements IFontResolver

            Public Function ResolveTypeface(ByVal familyName As String, ByVal isBold As Boolean, ByVal isItalic As Boolean) As FontResolverInfo Implements IFontResolver.ResolveTypeface
                Dim pattern As String = familyName
                If isBold Then pattern &= ":bold"
                If isItalic Then pattern &= ":italic"
                pattern &= ":fontformat=TrueType"
                Dim info As New ProcessStartInfo("fc-match", "-f ""%{file}|%{weight}|%{slant}"" """ & pattern & """")
                info.UseShellExecute = False
                info.RedirectStandardOutput = True
                Dim fields As String()
                Using fcMatch As Process = Process.Start(info)
                    fields = fcMatch.StandardOutput.ReadToEnd().Split("|"c)
                    fcMatch.WaitForExit()
                End Using
                ' fontconfig weights: 80 regular, 200 bold; slant 0 is upright.
                Return New FontResolverInfo(fields(0), isBold AndAlso Val(fields(1)) < 200, isItalic AndAlso Val(fields(2)) = 0)
            End Function

            Public Function GetFont(ByVal faceName As String) As Byte() Implements IFontResolver.GetFont
                Return File.ReadAllBytes(faceName)
            End Function
        End Class
    End Class
End Namespace
