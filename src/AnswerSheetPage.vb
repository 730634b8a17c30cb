Imports System.Drawing
Imports System.Drawing.Text
Imports System.Drawing.Drawing2D
Imports C1.C1Pdf

Namespace ZallaLor.ValraVo
    ''' <summary>
    ''' One laid-out answer-sheet page: an optional header, title group (page 1 only) and footer,
    ''' plus one to four answer columns filling the space between them. Header and footer are laid
    ''' out and drawn by the document's DocumentHeader and DocumentFooter, without their line.
    ''' </summary>
    Public Class AnswerSheetPage
        Implements IDisposable

#Region "Class Members"
        Private _index As Integer
        Private _workArea As New PageDimensions
        Private _header As DocumentHeader
        Private _footer As DocumentFooter
        Private _titleGroup As AnswerSheetTitleGroup
        Private _columns As New PageColumnCollection
#End Region

#Region "Class Properties"
        ''' <summary>
        ''' The one-based page number given to the constructor.
        ''' </summary>
        Public Property Index() As Integer
            Get
                Return _index
            End Get
            Set(value As Integer)
                _index = value
            End Set
        End Property

        Public ReadOnly Property WorkArea() As PageDimensions
            Get
                Return _workArea
            End Get
        End Property

        Public ReadOnly Property Columns() As PageColumnCollection
            Get
                Return _columns
            End Get
        End Property
#End Region

#Region "Class Methods"
        ''' <summary>
        ''' pageNumber is one-based. Page 1 is the only page that can carry the title group. The
        ''' header and footer appear only from their own StartPage onward. The page dimensions are
        ''' shared with the sheet and are only read here.
        ''' </summary>
        Public Sub New(innerPageDimensions As PageDimensions, properties As AnswerSheetProperties, pageNumber As Integer)
            Me.Index = pageNumber
            Dim inner As PageDimensions = innerPageDimensions

            Dim headerHeight As Integer
            If pageNumber >= properties.HeaderProperties.StartPage Then
                _header = New DocumentHeader(inner.Left, inner.Top, inner.Width, AsDocumentHeader(properties.HeaderProperties), pageNumber)
                headerHeight = _header.Height
            End If

            Dim titleGroupHeight As Integer
            If pageNumber = 1 AndAlso properties.TitleGroupProperties.Visible Then
                _titleGroup = New AnswerSheetTitleGroup()
                _titleGroup.Build(inner.Left, inner.Top + headerHeight, inner.Width, properties.TitleGroupProperties)
                titleGroupHeight = _titleGroup.Height
            End If

            Dim footerHeight As Integer
            If pageNumber >= properties.FooterProperties.StartPage Then
                _footer = New DocumentFooter(inner.Left, inner.Top + inner.Height, inner.Width, AsDocumentFooter(properties.FooterProperties), pageNumber)
                footerHeight = _footer.Height
            End If

            With Me.WorkArea
                .Top = inner.Top + titleGroupHeight + headerHeight
                .Left = inner.Left
                .Width = inner.Width
                .Height = inner.Height - titleGroupHeight - headerHeight - footerHeight
            End With

            ' The layout enum is zero-based, so adding 1 gives the column count, kept within 1 to 4.
            ' Each column is as wide as AnswerSheet.GetInnerColumnWidth expects: its two margins
            ' add up to 14, 2 on the page's outer edges, 12 beside a column line (7 and 7 for a
            ' middle column). Every column but the last draws a line on its right edge.
            Dim numberColumns As Integer = Math.Max(1, Math.Min(4, properties.AnswerSheetLayout.Columns + 1))
            Dim desiredWidth As Integer = Me.WorkArea.Width \ numberColumns
            Const topPadding As Integer = 10
            Const bottomPadding As Integer = 5
            For index As Integer = 0 To numberColumns - 1
                Dim leftMargin As Integer = 12
                Dim rightMargin As Integer = 12
                If index = 0 Then leftMargin = 2
                If index = numberColumns - 1 Then rightMargin = 2
                If leftMargin + rightMargin = 24 Then
                    leftMargin = 7
                    rightMargin = 7
                End If
                Me.Columns.Add(New PageColumn(Me.WorkArea.Left + index * desiredWidth, Me.WorkArea.Top, desiredWidth, Me.WorkArea.Height, _
                                              leftMargin, rightMargin, topPadding, bottomPadding, index < numberColumns - 1, _
                                              properties.AnswerSheetLayout.ColumnLineColor, properties.QuestionItems.ElementSpacing, numberColumns))
            Next
        End Sub

        ''' <summary>
        ''' The answer-sheet header as document header settings. The fresh object's own default
        ''' font is disposed first; being disposed already, it never disposes the borrowed Fields.
        ''' </summary>
        Private Shared Function AsDocumentHeader(source As AnswerSheetHeaderProperties) As DocumentHeaderProperties
            Dim target As New DocumentHeaderProperties
            target.Dispose()
            target.Visible = source.Visible
            target.Padding = source.Padding
            target.Fields = source.Fields
            target.Line.Visible = False
            target.Line.LinePadding = 0
            Return target
        End Function

        ''' <summary>
        ''' The answer-sheet footer as document footer settings, borrowed as in AsDocumentHeader.
        ''' </summary>
        Private Shared Function AsDocumentFooter(source As AnswerSheetFooterProperties) As DocumentFooterProperties
            Dim target As New DocumentFooterProperties
            target.Dispose()
            target.Visible = source.Visible
            target.Padding = source.Padding
            target.Fields = source.Fields
            target.Line.Visible = False
            target.Line.LinePadding = 0
            Return target
        End Function

        ''' <summary>
        ''' Renders the whole page to a screen or printer Graphics. Key bubbles, key answers and the
        ''' title group's key indicator show only when drawKey is True.
        ''' </summary>
        Public Sub Draw(objGraphics As Graphics, zoom As Single, drawKey As Boolean, leftOffset As Integer, topOffset As Integer, drawToPrinter As Boolean)
            objGraphics.Clear(Color.White)
            objGraphics.TextRenderingHint = TextRenderingHint.AntiAlias
            objGraphics.SmoothingMode = SmoothingMode.HighQuality

            Dim myStringFormat As StringFormat = StringFormat.GenericDefault
            myStringFormat.FormatFlags = StringFormatFlags.NoClip
            myStringFormat.Alignment = StringAlignment.Near
            myStringFormat.LineAlignment = StringAlignment.Near

            If _header IsNot Nothing Then _header.Draw(objGraphics, zoom, leftOffset, topOffset, myStringFormat)
            If _titleGroup IsNot Nothing Then _titleGroup.Draw(objGraphics, zoom, leftOffset, topOffset, myStringFormat, drawKey)
            For Each column As PageColumn In Me.Columns
                column.Draw(objGraphics, zoom, leftOffset, topOffset, myStringFormat, drawKey, drawToPrinter)
            Next
            If _footer IsNot Nothing Then _footer.Draw(objGraphics, zoom, leftOffset, topOffset, myStringFormat)
            myStringFormat.Dispose()
        End Sub

        ''' <summary>
        ''' Renders the page into the current PDF page, as DocumentPage.DrawPdf does. The caller's
        ''' StringFormat is changed here.
        ''' </summary>
        Public Sub DrawPdf(pdf As C1PdfDocument, drawKey As Boolean, myStringFormat As StringFormat)
            myStringFormat.Alignment = StringAlignment.Near
            myStringFormat.LineAlignment = StringAlignment.Near

            ' The glyph is drawn in white at the page origin before any other content, as on the
            ' document pages, so it does not show on a white page.
            Dim brushWhite As New SolidBrush(Color.White)
            pdf.DrawString("Ω", FontUtilities.GetFullStyleSansSerifFont(3), brushWhite, New Point(0, 0))
            brushWhite.Dispose()

            If _header IsNot Nothing Then _header.DrawPdf(pdf, drawKey, myStringFormat)
            If _titleGroup IsNot Nothing Then _titleGroup.DrawPdf(pdf, drawKey, myStringFormat)
            For Each column As PageColumn In Me.Columns
                column.DrawPdf(pdf, drawKey, myStringFormat)
            Next
            If _footer IsNot Nothing Then _footer.DrawPdf(pdf, drawKey, myStringFormat)
        End Sub
#End Region

#Region "IDisposable Support"
        ' To detect redundant calls
        Private disposedValue As Boolean

        ' IDisposable
        Protected Overridable Sub Dispose(disposing As Boolean)
            If Not Me.disposedValue Then
                If disposing Then
                    If _workArea IsNot Nothing Then _workArea.Dispose()
                    If _header IsNot Nothing Then _header.Dispose()
                    If _footer IsNot Nothing Then _footer.Dispose()
                    If _titleGroup IsNot Nothing Then _titleGroup.Dispose()
                    If _columns IsNot Nothing Then _columns.Dispose()
                End If
            End If
            Me.disposedValue = True
        End Sub

        ' This code added by Visual Basic to correctly implement the disposable pattern.
        Public Sub Dispose() Implements IDisposable.Dispose
            ' Do not change this code.  Put cleanup code in Dispose(disposing As Boolean) above.
            Dispose(True)
            GC.SuppressFinalize(Me)
        End Sub
#End Region

    End Class
End Namespace
