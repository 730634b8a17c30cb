Option Strict On
Imports C1.C1Pdf

Namespace ZallaLor.ValraVo

    ''' <summary>
    ''' represents a single rich text line
    ''' </summary>
    Public Class RichTextLine : Inherits Particle

#Region " Fields "

        ''' <summary>
        ''' Owned by the line and disposed with it.
        ''' </summary>
        Private _words As RichTextWordCollection
        ''' <summary>
        ''' CreateRichTextLines sets this to the tallest word height plus the line spacing.
        ''' </summary>
        Private _height As Integer
        ''' <summary>
        ''' Measured from the top of the cell. CreateRichTextLines places the first line at 0.
        ''' </summary>
        Private _top As Integer
        Private _baselineOffset As Integer
        Private _left As Integer
        Private _width As Integer
        ''' <summary>
        ''' The sum of the character counts of the words added by CreateRichTextLines.
        ''' </summary>
        Private _numberOfCharacters As Integer
        Private _lineSpacing As Integer
        ''' <summary>
        ''' Set on the blank lines that CreateRichTextLines appends after the text. These lines have
        ''' no words.
        ''' </summary>
        Private _isExtraLine As Boolean
        Private disposedValue As Boolean

#End Region

#Region " Properties "

        ''' <summary>
        ''' gets a collection of words
        ''' </summary>
        ReadOnly Property Words() As RichTextWordCollection
            Get
                Return _words
            End Get
        End Property

        ''' <summary>
        ''' gets and sets the height of a line of text
        ''' </summary>
        ''' <value>an integer</value>
        ''' <returns>an integer</returns>
        <ComponentModel.Browsable(True)> _
        Public Property Height() As Integer
            Get
                Return _height
            End Get
            Set(ByVal value As Integer)
                _height = value
            End Set
        End Property

        <ComponentModel.Browsable(True)> _
        Public Property Top() As Integer
            Get
                Return _top
            End Get
            Set(ByVal value As Integer)
                _top = value
            End Set
        End Property

        ''' <summary>
        ''' Get or set the Baseline offset for the line
        ''' </summary>
        Public Property BaselineOffset() As Integer
            Get
                Return _baselineOffset
            End Get
            Set(ByVal value As Integer)
                _baselineOffset = value
            End Set
        End Property

        <ComponentModel.Browsable(True)> _
        Public Property Left() As Integer
            Get
                Return _left
            End Get
            Set(ByVal value As Integer)
                _left = value
            End Set
        End Property

        ''' <summary>
        ''' get or set the width
        ''' </summary>
        <ComponentModel.Browsable(True)> _
        Public Property Width() As Integer
            Get
                Return _width
            End Get
            Set(ByVal value As Integer)
                _width = value
            End Set
        End Property

        ''' <summary>
        ''' get or set the number of characters in this line
        ''' </summary>
        Public Property NumberOfCharacters() As Integer
            Get
                Return _numberOfCharacters
            End Get
            Set(ByVal value As Integer)
                _numberOfCharacters = value
            End Set
        End Property

        ''' <summary>
        ''' Get or set the linespacing
        ''' </summary>
        Public Property LineSpacing() As Integer
            Get
                Return _lineSpacing
            End Get
            Set(ByVal value As Integer)
                _lineSpacing = value
            End Set
        End Property

        ''' <summary>
        ''' Gets or sets whether this line is an extra line
        ''' </summary>
        ''' <value>a boolean value</value>
        ''' <returns>a boolean value</returns>
        Public Property IsExtraLine() As Boolean
            Get
                Return _isExtraLine
            End Get
            Set(ByVal value As Boolean)
                _isExtraLine = value
            End Set
        End Property

#End Region

#Region "Methods"

        ''' <summary>
        ''' sets up this line
        ''' </summary>
        Public Sub New()
            ' Lines built through this constructor always have a word collection, even when they
            ' hold no words.
            _words = New RichTextWordCollection()
        End Sub

        ''' <summary>
        ''' increments the x position
        ''' </summary>
        ''' <param name="newLeft">last x position</param>
        Public Sub IncrementX(ByVal newLeft As Integer)
            ' Every word receives the same newLeft value.
            Me.Left = newLeft
            For Each w As RichTextWord In Me.Words
                w.IncrementX(newLeft)
            Next
        End Sub

        ''' <summary>
        ''' position all the characters
        ''' </summary>
        ''' <param name="newTop">last y position</param>
        Public Sub PositionY(ByVal newTop As Integer)
            Me.Top = newTop
            ' Starts at 0, so negative offsets never move the baseline above Top. A line with no
            ' characters puts its baseline at Top.
            Dim maxBaseline As Integer
            For Each w As RichTextWord In Me.Words
                For Each c As RichTextCharacter In w.Characters
                    ' Example: characters with offsets 3 and 7 on one line are all placed on Top +
                    ' 7, so smaller fonts share the baseline of the largest.
                    If c.BaselineOffset > maxBaseline Then
                        maxBaseline = c.BaselineOffset
                    End If
                Next
            Next
            For Each w As RichTextWord In Me.Words
                w.PositionYBaseline(Me.Top + maxBaseline)
            Next
        End Sub

        ''' <summary>
        ''' draws this object graphically
        ''' </summary>
        ''' <param name="myGraphics">a graphics object</param>
        ''' <param name="zoom">a zoom value</param>
        ''' <param name="leftOffset">a left offset value</param>
        ''' <param name="topOffset">a top offset value</param>
        ''' <param name="objStringFormat">a stringformat object</param>
        ''' <param name="key">a boolean value</param>
        ''' <param name="drawToPrinter">a boolean value that idicates if we are drawing to a printer</param>
        Public Overrides Sub Draw(ByVal myGraphics As Graphics, ByVal zoom As Single, ByVal leftOffset As Integer, ByVal topOffset As Integer, ByVal objStringFormat As StringFormat, ByVal key As Boolean, ByVal drawToPrinter As Boolean)
            ' drawToPrinter is not passed on. Words draw the same way for screen and printer.
            For Each w As RichTextWord In Words
                w.Draw(myGraphics, zoom, leftOffset, topOffset, objStringFormat, key)
            Next
        End Sub

        ''' <summary>
        ''' draws this object to a pdf document
        ''' </summary>
        ''' <param name="pdf">a C1PdfDocument object</param>
        ''' <param name="key">a boolean value</param>
        ''' <param name="objStringFormat">a stringformat object</param>
        Public Overrides Sub DrawPdf(ByVal pdf As C1PdfDocument, ByVal key As Boolean, ByVal objStringFormat As StringFormat)
            For Each w As RichTextWord In Me.Words
                w.DrawPdf(pdf, objStringFormat, key)
            Next
        End Sub

        ''' <summary>
        ''' Clean up any resources being used
        ''' </summary>
        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            ' Releases the owned words, and through them their characters and fonts.
            If Not Me.disposedValue Then
                If disposing Then
                    If _words IsNot Nothing Then
                        _words.Dispose()
                    End If
                End If
            End If
            Me.disposedValue = True
        End Sub

#End Region

    End Class

End Namespace
