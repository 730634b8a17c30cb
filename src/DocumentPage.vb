' Lays out and draws one page of a document. The constructor places an optional header, a title
' group on page one only, and an optional footer inside the inner page bounds. It takes the
' remaining space as the work area and splits that into one or two PageColumn objects, according
' to the layout settings. Draw renders the parts to a GDI+ Graphics and DrawPdf renders them to a
' C1PdfDocument, both in the order header, title group, columns, footer. Dispose releases every
' part the page holds.
Imports System.Drawing
Imports System.Drawing.Text
Imports System.Drawing.Drawing2D
Imports C1.C1Pdf

Namespace ZallaLor.ValraVo
    Public Class DocumentPage
        Implements IDisposable

#Region "Class Members"
        ''' <summary>
        ''' Zero-based position of the page in DocumentPageCollection, set by that collection's Add.
        ''' </summary>
        Private _intIndex As Integer

        Private _strKey As String = String.Empty

        ''' <summary>
        ''' The constructor replaces this with the dimensions it is given, and Dispose later
        ''' disposes that object, so the caller's PageDimensions instance belongs to the page
        ''' afterwards.
        ''' </summary>
        Private _innerPageDimensions As New PageDimensions
        ''' <summary>
        ''' Read-only. The constructor fills in this instance's fields rather than replacing it,
        ''' giving the space left over after the header, title group and footer.
        ''' </summary>
        Private _workArea As New PageDimensions

        Private _header As DocumentHeader

        Private _footer As DocumentFooter

        Private _titleGroup As TitleGroup

        ''' <summary>
        ''' Holds one entry for a one-column layout or two for a two-column layout, in left-to-right
        ''' order.
        ''' </summary>
        Private _columns As New PageColumnCollection

        ''' <summary>
        ''' This class neither sets nor reads it, so it stays 0 unless other code assigns it.
        ''' </summary>
        Private _currentColumn As Integer
#End Region

#Region "Class Properties"
        Public Property Index() As Integer
            Get
                Return _intIndex
            End Get
            Set(value As Integer)
                _intIndex = value
            End Set
        End Property

        Public Property Key() As String
            Get
                Return _strKey
            End Get
            Set(value As String)
                _strKey = value
            End Set
        End Property

        Public Property InnerPageDimensions() As PageDimensions
            Get
                Return _innerPageDimensions
            End Get
            Set(value As PageDimensions)
                _innerPageDimensions = value
            End Set
        End Property

        Public ReadOnly Property WorkArea() As PageDimensions
            Get
                Return _workArea
            End Get
        End Property

        Public Property Header() As DocumentHeader
            Get
                Return _header
            End Get
            Set(value As DocumentHeader)
                _header = value
            End Set
        End Property

        Public Property Footer() As DocumentFooter
            Get
                Return _footer
            End Get
            Set(value As DocumentFooter)
                _footer = value
            End Set
        End Property

        Public Property TitleGroup() As TitleGroup
            Get
                Return _titleGroup
            End Get
            Set(value As TitleGroup)
                _titleGroup = value
            End Set
        End Property

        Public ReadOnly Property Columns() As PageColumnCollection
            Get
                Return _columns
            End Get
        End Property

        Public Property CurrentColumn() As Integer
            Get
                Return _currentColumn
            End Get
            Set(value As Integer)
                _currentColumn = value
            End Set
        End Property
#End Region

#Region "Class Methods"
        ''' <summary>
        ''' Builds the page in vertical order: header at the inner top, title group below it,
        ''' footer, then the work area and its columns. The properties object is read here but not
        ''' kept.
        ''' </summary>
        Public Sub New(innerPageDimensions As PageDimensions, properties As DocumentProperties, pageNumber As Integer)

            ' Set the inner page dimensions.
            Me.InnerPageDimensions = innerPageDimensions


            ' Setup the page header.
            Dim headerHeight As Integer
            ' The header appears from StartPage onward. On earlier pages Header stays Nothing and
            ' headerHeight stays 0, so no space is reserved for it.
            If pageNumber >= properties.HeaderProperties.StartPage Then
                Me.Header = New DocumentHeader(Me.InnerPageDimensions.Left, Me.InnerPageDimensions.Top, Me.InnerPageDimensions.Width, properties.HeaderProperties, pageNumber)
                headerHeight = Me.Header.Height
            End If

            ' Setup the title group.
            Dim titleGroupHeight As Integer
            ' Only page 1 can have a title group. It is placed directly under the header, or at
            ' the inner top when there is no header.
            If pageNumber = 1 AndAlso properties.TitleGroupProperties.Visible Then
                Me.TitleGroup = New TitleGroup()
                Me.TitleGroup.Build(Me.InnerPageDimensions.Left, Me.InnerPageDimensions.Top + headerHeight, Me.InnerPageDimensions.Width, properties.TitleGroupProperties)
                titleGroupHeight = Me.TitleGroup.Height
            End If

            ' Setup the page footer.
            Dim footerHeight As Integer
            If pageNumber >= properties.FooterProperties.StartPage Then
                ' The footer is anchored where Top plus Height lands, the bottom edge of the inner
                ' bounds, and its height is still subtracted from the work area below.
                Dim footerTop As Integer = Me.InnerPageDimensions.Top + Me.InnerPageDimensions.Height

                Me.Footer = New DocumentFooter(Me.InnerPageDimensions.Left, footerTop, Me.InnerPageDimensions.Width, properties.FooterProperties, pageNumber)
                footerHeight = Me.Footer.Height
            End If


            ' Get the page work area.
            With Me.WorkArea
                ' Example: inner top 100 and height 1000, with a header of 50, a title group of 80
                ' and a footer of 40, gives a work area top of 230 and height of 830. Any part
                ' that is absent adds 0.
                .Top = Me.InnerPageDimensions.Top + titleGroupHeight + headerHeight
                .Left = Me.InnerPageDimensions.Left
                .Width = Me.InnerPageDimensions.Width
                .Height = Me.InnerPageDimensions.Height - titleGroupHeight - headerHeight - footerHeight
            End With

            ' The enum value plus one is the column count, so the first enum value gives one
            ' column and the second gives two. Any other value matches neither block below, and
            ' the page gets no columns.
            Dim numberColumns As Integer = properties.DocumentLayout.Columns + 1
            Dim column As PageColumn = Nothing
            Dim desiredWidth As Integer
            ' Indents are the same for every column; only the margins, the line flag and the left
            ' position differ between columns.
            Dim leftIndent As Integer = 10
            Dim rightIndent As Integer = 5
            If numberColumns = 1 Then
                desiredWidth = Me.WorkArea.Width
                Dim leftMargin As Integer = 2
                Dim rightMargin As Integer = 2
                Dim lineFlag As Boolean = False
                column = New PageColumn(Me.WorkArea.Left, Me.WorkArea.Top, desiredWidth, Me.WorkArea.Height, leftMargin, rightMargin, leftIndent, rightIndent, lineFlag, _
                                        properties.DocumentLayout.ColumnLineColor, properties.QuestionItems.ElementSpacing, numberColumns)
                Me.Columns.Add(column)
            End If

            If numberColumns = 2 Then
                ' Integer division, so an odd width drops one unit: a width of 751 gives two
                ' columns of 375, with the second starting at Left plus 375.
                desiredWidth = Me.WorkArea.Width \ 2
                Dim index As Integer
                For index = 0 To numberColumns - 1
                    Dim leftMargin As Integer
                    Dim rightMargin As Integer

                    Select Case index
                        Case 0
                            ' Only the left column gets the line flag set, and both columns
                            ' receive the column line color. The left column's right margin of 12
                            ' plus the right column's left margin of 12 leave a 24-unit gap at the
                            ' split, against 2-unit outer margins.
                            Dim lineFlag As Boolean = True
                            leftMargin = 2
                            rightMargin = 12
                            column = New PageColumn(Me.WorkArea.Left, Me.WorkArea.Top, desiredWidth, Me.WorkArea.Height, leftMargin, rightMargin, leftIndent, rightIndent, lineFlag, _
                                    properties.DocumentLayout.ColumnLineColor, properties.QuestionItems.ElementSpacing, numberColumns)

                        Case 1
                            Dim lineFlag As Boolean = False
                            leftMargin = 12
                            rightMargin = 2
                            column = New PageColumn(Me.WorkArea.Left + desiredWidth, Me.WorkArea.Top, desiredWidth, Me.WorkArea.Height, leftMargin, rightMargin, leftIndent, rightIndent, lineFlag, _
                                        properties.DocumentLayout.ColumnLineColor, properties.QuestionItems.ElementSpacing, numberColumns)

                    End Select

                    ' Runs for both indexes, adding the left column first so Columns keeps
                    ' left-to-right order.
                    Me.Columns.Add(column)

                Next
            End If

        End Sub

        ''' <summary>
        ''' Clears the surface to white, then draws the header, title group, columns and footer in
        ''' that order with one shared StringFormat. zoom and the offsets go unchanged to every
        ''' part; drawKey goes only to the title group and the columns, and drawToPrinter only to
        ''' the columns.
        ''' </summary>
        Public Sub Draw(objGraphics As Graphics, zoom As Single, drawKey As Boolean, leftOffset As Integer, topOffset As Integer, drawToPrinter As Boolean)
            Dim myStringFormat As StringFormat

            ' Erase the old screen.
            objGraphics.Clear(Color.White)

            ' Set the GDI plus graphics options depending on what
            ' we are drawing to.
            If drawToPrinter Then
                myStringFormat = StringFormat.GenericDefault
                myStringFormat.FormatFlags = StringFormatFlags.NoClip

                objGraphics.TextRenderingHint = TextRenderingHint.AntiAlias
                objGraphics.SmoothingMode = SmoothingMode.HighQuality
            Else
                myStringFormat = StringFormat.GenericDefault
                myStringFormat.FormatFlags = StringFormatFlags.NoClip

                objGraphics.TextRenderingHint = TextRenderingHint.AntiAlias
                objGraphics.SmoothingMode = SmoothingMode.HighQuality
            End If

            ' Near alignment on both axes anchors text at the top-left of its layout rectangle for
            ' every part drawn below.
            myStringFormat.Alignment = StringAlignment.Near
            myStringFormat.LineAlignment = StringAlignment.Near

            If Me.Header IsNot Nothing Then
                Me.Header.Draw(objGraphics, zoom, leftOffset, topOffset, myStringFormat)
            End If

            ' Draw the title group.
            If Me.TitleGroup IsNot Nothing Then
                Me.TitleGroup.Draw(objGraphics, zoom, leftOffset, topOffset, myStringFormat, drawKey)
            End If

            ' Draw the page columns.
            Dim column As PageColumn
            For Each column In Me.Columns
                column.Draw(objGraphics, zoom, leftOffset, topOffset, myStringFormat, drawKey, drawToPrinter)
            Next

            If Me.Footer IsNot Nothing Then
                Me.Footer.Draw(objGraphics, zoom, leftOffset, topOffset, myStringFormat)
            End If

            ' The format is disposed here, after all parts have drawn, so no part may keep it
            ' beyond its own Draw call.
            myStringFormat.Dispose()

        End Sub

        ''' <summary>
        ''' Unlike Draw, the caller supplies and keeps the StringFormat. This method only sets its
        ''' alignment, which stays changed after it returns. drawKey is passed to every part,
        ''' including the header and footer.
        ''' </summary>
        Public Sub DrawPdf(pdf As C1PdfDocument, drawKey As Boolean, myStringFormat As StringFormat)

            myStringFormat.Alignment = StringAlignment.Near
            myStringFormat.LineAlignment = StringAlignment.Near

            Dim brushWhite As SolidBrush = New SolidBrush(Color.White)
            Dim fontWhite As Drawing.Font = FontUtilities.GetFullStyleSansSerifFont(3)
            Dim pointWhite As Point = New Point(0, 0)
            ' Draws one white glyph at the page origin in a size-3 sans-serif font before any
            ' other part. It is drawn on every page, whatever drawKey is.
            pdf.DrawString("Ω", fontWhite, brushWhite, pointWhite)
            brushWhite.Dispose()

            If Me.Header IsNot Nothing Then
                Me.Header.DrawPdf(pdf, drawKey, myStringFormat)
            End If

            ' Draw the title group.
            If Me.TitleGroup IsNot Nothing Then
                Me.TitleGroup.DrawPdf(pdf, drawKey, myStringFormat)
            End If

            ' Draw the page columns.
            Dim column As PageColumn
            For Each column In Me.Columns
                column.DrawPdf(pdf, drawKey, myStringFormat)
            Next

            If Me.Footer IsNot Nothing Then
                Me.Footer.DrawPdf(pdf, drawKey, myStringFormat)
            End If

        End Sub
#End Region

#Region "IDisposable Support"
        ' To detect redundant calls
        Private disposedValue As Boolean

        ' IDisposable
        Protected Overridable Sub Dispose(disposing As Boolean)
            ' Disposes every part the page holds, including the inner dimensions passed to the
            ' constructor, and each column through the collection's own Dispose. Repeat calls do
            ' nothing.
            If Not Me.disposedValue Then
                If disposing Then
                    If _innerPageDimensions IsNot Nothing Then
                        _innerPageDimensions.Dispose()
                    End If

                    If _workArea IsNot Nothing Then
                        _workArea.Dispose()
                    End If

                    If _header IsNot Nothing Then
                        _header.Dispose()
                    End If

                    If _footer IsNot Nothing Then
                        _footer.Dispose()
                    End If

                    If _titleGroup IsNot Nothing Then
                        _titleGroup.Dispose()
                    End If

                    If _columns IsNot Nothing Then
                        _columns.Dispose()
                    End If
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
