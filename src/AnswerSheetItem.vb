' Base class for answer-sheet entries. It holds the labels, shapes, elements and measurements that
' each question type fills in, and supplies the shared layout steps. SetupNewQuestion builds the
' number label and TextWidth from the column width. SetNumberingLocation places that label on a
' PageColumn and records the column's indent. GetNewColumn gets a fresh column from the caller's
' delegate and carries that indent over. Subclasses set NumberingSpacing and QuestionIndent, call
' SetupNewQuestion in their constructors, and override SetLocation to place their content after
' the number; Dispose releases each owned object that is not Nothing.
Imports System.ComponentModel

Namespace ZallaLor.ValraVo
Public MustInherit Class AnswerSheetItem
    Implements IDisposable

#Region " Declarations "
    Private _numberLabel As MyLabel
    Private _answerLabel As MyLabel
    Private _richAnswerLabel As MyRichLabel
    Private _lines As New LineCollection
    Private _ellipses As New EllipseCollection
    Private _ellipseSpacing As Integer
    Private _labels As New LabelCollection
    Private _textLabel As MyLabel
    Private _richTextLabel As MyRichLabel
    Private _width As Integer
    Private _elements As New AnswerSheetElementsCollection
    Private _textWidth As Integer
    Private _index As Integer
    Private _key As String = String.Empty
    Private _myType As String = String.Empty
    Private _height As Integer
    Private _numberingSpacing As Integer
    Private _questionIndent As Integer
    ''' <summary>
    ''' Defaults to True, so unless a caller clears it, neither SetNumberingLocation nor the
    ''' subclass loops start a new column.
    ''' </summary>
    Private _keepTogether As Boolean = True
    Private _isSample As Boolean
#End Region

#Region " Properties "
    Public Property NumberLabel() As MyLabel
        Get
            Return Me._numberLabel
        End Get
        Set(ByVal Value As MyLabel)
            Me._numberLabel = Value
        End Set
    End Property


    Public Property AnswerLabel() As MyLabel
        Get
            Return Me._answerLabel
        End Get
        Set(ByVal Value As MyLabel)
            Me._answerLabel = Value
        End Set
    End Property


    Public Property RichAnswerLabel() As MyRichLabel
        Get
            Return Me._richAnswerLabel
        End Get
        Set(ByVal Value As MyRichLabel)
            Me._richAnswerLabel = Value
        End Set
    End Property


    Public ReadOnly Property Lines() As LineCollection
        Get
            Return Me._lines
        End Get
    End Property


    Public ReadOnly Property Ellipses() As EllipseCollection
        Get
            Return Me._ellipses
        End Get
    End Property


    Public Property EllipseSpacing() As Integer
        Get
            Return Me._ellipseSpacing
        End Get
        Set(ByVal Value As Integer)
            Me._ellipseSpacing = Value
        End Set
    End Property

    Public ReadOnly Property Labels() As LabelCollection
        Get
            Return Me._labels
        End Get
    End Property

    Public Property TextLabel() As MyLabel
        Get
            Return Me._textLabel
        End Get
        Set(ByVal Value As MyLabel)
            Me._textLabel = Value
        End Set
    End Property


    Public Property RichTextLabel() As MyRichLabel
        Get
            Return Me._richTextLabel
        End Get
        Set(ByVal Value As MyRichLabel)
            Me._richTextLabel = Value
        End Set
    End Property


    Public Property Width() As Integer
        Get
            Return Me._width
        End Get
        Set(ByVal Value As Integer)
            Me._width = Value
        End Set
    End Property

    Public ReadOnly Property Elements() As AnswerSheetElementsCollection
        Get
            Return Me._elements
        End Get
    End Property


    Public Property TextWidth() As Integer
        Get
            Return Me._textWidth
        End Get
        Set(ByVal Value As Integer)
            Me._textWidth = Value
        End Set
    End Property

    Public Property Index() As Integer
        Get
            Return Me._index
        End Get
        Set(ByVal Value As Integer)
            Me._index = Value
        End Set
    End Property

    Public Property Key() As String
        Get
            Return Me._key
        End Get
        Set(ByVal Value As String)
            Me._key = Value
        End Set
    End Property

    Public Property MyType() As String
        Get
            Return Me._myType
        End Get
        Set(ByVal Value As String)
            Me._myType = Value
        End Set
    End Property

    ''' <summary>
    ''' Vertical space the item expects to use; subclass constructors add to it starting from 0.
    ''' </summary>
    Public Property Height() As Integer
        Get
            Return Me._height
        End Get
        Set(ByVal Value As Integer)
            Me._height = Value
        End Set
    End Property

    ''' <summary>
    ''' Horizontal room reserved for the question number; SetNumberingLocation right-aligns the
    ''' label inside it.
    ''' </summary>
    Public Property NumberingSpacing() As Integer
        Get
            Return Me._numberingSpacing
        End Get
        Set(ByVal Value As Integer)
            Me._numberingSpacing = Value
        End Set
    End Property

    ''' <summary>
    ''' Extra gap between the numbering area and the question's content, added to both the text
    ''' start and the width deduction.
    ''' </summary>
    Public Property QuestionIndent() As Integer
        Get
            Return Me._questionIndent
        End Get
        Set(ByVal Value As Integer)
            Me._questionIndent = Value
        End Set
    End Property


    Public Property KeepTogether() As Boolean
        Get
            Return Me._keepTogether
        End Get
        Set(ByVal Value As Boolean)
            Me._keepTogether = Value
        End Set
    End Property

    Public Property IsSample() As Boolean
        Get
            Return Me._isSample
        End Get
        Set(ByVal Value As Boolean)
            Me._isSample = Value
        End Set
    End Property
#End Region

#Region "Public Functions"


    ''' <summary>
    ''' Call only after NumberingSpacing and QuestionIndent are set: with a column of 300, spacing
    ''' 30 and indent 10, TextWidth becomes 260.
    ''' </summary>
    Public Sub SetupNewQuestion(ByVal item As TestItem, ByVal columnWidth As Integer)

        Me.IsSample = item.IsSample

        'if it is a sample then we don't want a number...but we still need to proess it to get its height
        'This decoivedly needs to be refctored...this is pretty fugly
        Dim questionNumber As String = item.QuestionNumber.ToString & "."
        ' The label is built even for samples, because subclasses compare their Height against its
        ' Height.
        Me.NumberLabel = New MyLabel(questionNumber, item.NumberingFont, item.NumberingColor)

        ' Hidden rather than left out, so a sample takes the same room as a numbered question.
        If Me.IsSample Then Me.NumberLabel.Visible = False

        Me.TextWidth = CType(columnWidth - Me.NumberingSpacing - Me.QuestionIndent, Integer)
    End Sub

    ''' <summary>
    ''' The base places nothing and returns the column unchanged; each subclass overrides this.
    ''' </summary>
    Public Overridable Function SetLocation(ByVal column As PageColumn, ByVal newColumnDelegate As DelegateNewAnswerSheetColumn) As PageColumn
        Return column
    End Function

    Public Function SetNumberingLocation(ByVal column As PageColumn, ByVal newColumnDelegate As DelegateNewAnswerSheetColumn, ByVal firstElementHeight As Integer) As PageColumn
        'it would be nice to keep the numbers and the texts with their first lines together unless there
        'is less than two lines below
        If Not Me.KeepTogether Then
            ' A break needs KeepTogether to be False and either the number or the first element
            ' not fitting, so the number never sits alone at a column's foot.
            If Me.NumberLabel.Height > column.SpaceRemaining OrElse firstElementHeight > column.SpaceRemaining Then
                column = AnswerSheetItem.GetNewColumn(column, newColumnDelegate)
            End If
        End If
        column.CurrentXPosition = column.PaddedLeft
        ' Right-aligns the number in its spacing: padded left 50, spacing 30 and label width 12
        ' give Left = 50 + 30 − 12 − 2 = 66.
        Me.NumberLabel.Left = column.CurrentXPosition + Me.NumberingSpacing - Me.NumberLabel.Width - 2 'the padd is for legibility
        Me.NumberLabel.Top = column.CurrentYPosition
        column.Particles.Add(Me.NumberLabel)
        ' The content starts after the numbering spacing and indent; continuing the example with
        ' indent 10, x becomes 90.
        column.CurrentXPosition += Me.NumberingSpacing + Me.QuestionIndent

        'puting this hear to make sure that it is corret.  otherwise we could just have a sep. variable that stores
        'the indent
        column.Indent = column.CurrentXPosition - column.PaddedLeft

        Return column
    End Function

    'this is for when you have a fresh column...don't pass the current column...it will lose it's 
    'original and current x position
    Public Shared Function GetNewColumn(ByVal column As PageColumn, ByVal newColumnDelegate As DelegateNewAnswerSheetColumn) As PageColumn
        ' Read before the variable is replaced, because after Invoke the column refers to the new
        ' one.
        Dim previousIndent As Integer = column.Indent

        column = newColumnDelegate.Invoke
        column.Indent = previousIndent
        ' Shifts the new column's start by the stored indent, so continued content lines up with
        ' the item's text, not its number.
        column.CurrentXPosition += previousIndent
        Return column
    End Function
#End Region

#Region " IDisposable "
    Private disposedValue As Boolean = False        ' To detect redundant calls
    ' IDisposable
    Protected Overridable Overloads Sub Dispose(ByVal disposing As Boolean)
        ' The flag makes repeated calls release nothing twice; it is set even when disposing is
        ' False.
        If Not Me.disposedValue Then
            If disposing Then
                If Not Me._labels Is Nothing Then Me._labels.Dispose()
                If Not Me._numberLabel Is Nothing Then
                    Me._numberLabel.Dispose()
                End If
                If Not Me._answerLabel Is Nothing Then
                    Me._answerLabel.Dispose()
                End If
                If Not Me._richAnswerLabel Is Nothing Then
                    Me._richAnswerLabel.Dispose()
                End If
                If Not Me._lines Is Nothing Then
                    Me._lines.Dispose()
                End If
                If Not Me._ellipses Is Nothing Then
                    Me._ellipses.Dispose()
                End If
                If Not Me._textLabel Is Nothing Then
                    Me._textLabel.Dispose()
                End If
                If Not Me._richTextLabel Is Nothing Then
                    Me._richTextLabel.Dispose()
                End If
                If Not Me._elements Is Nothing Then Me._elements.Dispose()
            End If
        End If
        Me.disposedValue = True
    End Sub

#Region " IDisposable Support "
    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Overloads Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
        Dispose(True)
        ' The managed objects are already released, so the finalizer is skipped.
        GC.SuppressFinalize(Me)
    End Sub
#End Region
#End Region


End Class
End Namespace
