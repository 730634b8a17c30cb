' Holds a block of rich text that has already been broken into lines, and places those lines into
' page columns for drawing on screen, on paper or in a PDF. The constructors build the line
' collection from a character collection and a target width, and they keep the height that the
' build returns. Each SetLocation overload walks the lines in order. It stamps each line with the
' column's current X and Y, adds it to the column's particle list, advances the column's Y, and
' can add a thin separator under each line. When a line does not fit, the wrapping overloads ask a
' delegate for another column and return the column they finished in, so callers must continue
' layout from the returned column.
Imports System.Drawing.Printing
Imports C1.C1Pdf
Imports System.ComponentModel

Namespace ZallaLor.ValraVo


   ''' <summary>
   ''' A RichTextLine containing Words and Characters
   ''' </summary>
   <Serializable()> _
   Public Class MyRichLabel : Implements IDisposable

#Region "Variables"
      ''' <summary>
      ''' Zero-based position assigned by MyRichLabelCollection.Add; the keyed Add overload leaves
      ''' it unchanged.
      ''' </summary>
      Private _index As Integer
      ''' <summary>
      ''' Matched by MyRichLabelCollection's key indexer, which returns the first label whose key is
      ''' equal.
      ''' </summary>
      Private _key As String = String.Empty
      ''' <summary>
      ''' Created with the instance and filled by the constructors; every SetLocation overload and
      ''' Dispose work on this collection.
      ''' </summary>
      Private _richTextLines As New RichTextLineCollection
      Private _left As Integer
      Private _width As Integer
      Private _height As Integer
      ''' <summary>
      ''' Colour of the separator lines; the shorter constructor never sets it, so its labels keep
      ''' gray.
      ''' </summary>
      Private _lineColor As Color = System.Drawing.Color.Gray
#End Region

#Region "Constructors"

      ''' <summary>
      ''' Height is the value CreateRichTextLines returns for this width, line spacing and extra
      ''' line count, after the characters pass through Utilities.DeepClone.
      ''' </summary>
      Public Sub New(ByVal characters As RichTextCharacterCollection, ByVal width As Integer, ByVal isShowOnKey As Boolean, ByVal isHideOnKey As Boolean, ByVal lineColor As Color, ByVal lineSpacing As Integer, ByVal extraLines As Integer)
         Me.LineColor = lineColor
         Me.Width = width
         Me.Height = Me.RichTextLines.CreateRichTextLines(CType(Utilities.DeepClone(characters), RichTextCharacterCollection), width, isShowOnKey, isHideOnKey, lineSpacing, extraLines)
      End Sub

      ''' <summary>
      ''' Same as the first constructor with no extra lines and the default gray separator colour.
      ''' </summary>
      Public Sub New(ByVal characters As RichTextCharacterCollection, ByVal width As Integer, ByVal isShowOnKey As Boolean, ByVal isHideOnKey As Boolean, ByVal lineSpacing As Integer)
         Me.Width = width
         Me.Height = Me.RichTextLines.CreateRichTextLines(CType(Utilities.DeepClone(characters), RichTextCharacterCollection), width, isShowOnKey, isHideOnKey, lineSpacing, 0)
      End Sub

#End Region

#Region "Methods"

#Region "Set Locations"

      ''' <summary>
      ''' Setting the location of a paragraph's words and RichTextLines.  
      ''' 
      ''' Used when drawing to screen and paper.
      ''' </summary>
      ''' <param name="column"></param>
      ''' <param name="newColumnDelegate"></param>
      ''' <param name="keepTogether"></param>
      ''' <param name="showLines"></param>
      ''' <param name="waterMark"></param>
      ''' <returns></returns>
      Public Function SetLocation(ByVal column As PageColumn, ByVal newColumnDelegate As DelegateNewDocumentColumn, ByVal keepTogether As Boolean, ByVal showLines As Boolean, ByVal waterMark As Boolean) As PageColumn
         ' Indent of the column being left, carried into each new column so wrapped lines keep the
         ' paragraph's indent.
         Dim savedIndent As Integer
         Dim separatorLine As MyLine
         ' Set when a wrap occurs; it stays set until the first line with no characters that is
         ' not an extra line, which is then skipped instead of being placed.
         Dim wrapped As Boolean
         For Each line As RichTextLine In RichTextLines
            ' Only the text part of a line must fit; its trailing spacing may run past the bottom.
            ' Example: Height 30 and LineSpacing 6 need 24, so the line wraps when SpaceRemaining
            ' is 20 and stays when it is 24. With keepTogether set, no line is moved, even if it
            ' overflows.
            If (line.Height - line.LineSpacing > column.SpaceRemaining) And keepTogether = False Then
               'the line will not fit on the page.  Thus, the line will have to wrap on to the next page.
               'we need to remember the indent
               savedIndent = column.Indent
               ' The variable is reassigned, so later lines and the return value refer to the
               ' column the delegate supplied.
               column = newColumnDelegate.Invoke(False)

               ' The indent is added to the new column's X here, whereas the page-counting
               ' overload only restores Indent.
               column.CurrentXPosition += savedIndent
               column.Indent = savedIndent
               wrapped = True
            End If

            ' A blank line that would open the new column is dropped so the column does not start
            ' with empty space; lines flagged IsExtraLine are still placed.
            If wrapped AndAlso (line.NumberOfCharacters = 0 And line.IsExtraLine = False) Then
               wrapped = False
            Else
               ' Each line is offset by the column X and given an absolute Y before it is added,
               ' so the column's particle list holds lines that are already positioned.
               line.IncrementX(column.CurrentXPosition)
               line.PositionY(column.CurrentYPosition)
               column.Particles.Add(line)
               ' Advancing Y through the property also recomputes SpaceRemaining, which the fit
               ' test reads on the next iteration.
               column.CurrentYPosition += line.Height
               'draw line here
               If showLines = True Then
                  ' The separator spans the label's width from the column X and sits where the
                  ' line's spacing begins. Example: Y reaching 100 after a line of height 30 with
                  ' spacing 6 puts it at 94.
                  separatorLine = New MyLine(column.CurrentXPosition, column.CurrentXPosition + Me.Width, column.CurrentYPosition - line.LineSpacing, column.CurrentYPosition - line.LineSpacing, 1, Me.LineColor)
                  ' With IsHideOnKey false, ParticleCollection does not restrict the separator to
                  ' drawing without the key.
                  separatorLine.IsHideOnKey = False
                  column.Particles.Add(separatorLine)
               End If
            End If
         Next

         ' Callers must continue layout from this column, which may differ from the one passed in.
         Return column
      End Function

      ''' <summary>
      ''' When determining a page total, we start on the first page in the column and line up each element.  
      ''' 
      ''' In this way, we know how many pages the document will be.
      ''' </summary>
      ''' <param name="column"></param>
      ''' <param name="previousColumnDelegate"></param>
      ''' <param name="keepTogether"></param>
      ''' <param name="showLines"></param>
      ''' <returns></returns>
      ''' <remarks>Used when determining the number of pages in the printed document.</remarks>
      Public Function SetLocation(ByVal column As PageColumn, ByVal previousColumnDelegate As DelegatePreviousDocumentColumn, ByVal keepTogether As Boolean, ByVal showLines As Boolean) As PageColumn
         ' Column and page indices are tracked locally because this overload asks the delegate for
         ' a column by position rather than for a new one.
         Dim columnIndex As Integer = column.Index
         Dim savedIndent As Integer
         Dim separatorLine As MyLine
         Dim pageIndex As Integer = column.PageIndex
         Dim wrapped As Boolean
         For Each line As RichTextLine In RichTextLines
            If (line.Height - line.LineSpacing) > column.SpaceRemaining And keepTogether = False Then
               'The line will not fit on the page.  Thus, the line will have to wrap on to the next page.
               'we need to remember the indent
               savedIndent = column.Indent
               ' Move right within the same page while columns remain; otherwise go to column 0 of
               ' the next page. Example: with 2 columns, a wrap from column 1 of page 3 requests
               ' page 4, column 0.
               If column.Index + 1 < column.NumberOfColumns Then
                  columnIndex += 1
                  pageIndex = column.PageIndex
                  column = previousColumnDelegate.Invoke(pageIndex, columnIndex)
               Else
                  columnIndex = 0
                  pageIndex += 1
                  column = previousColumnDelegate.Invoke(pageIndex, columnIndex)
               End If
               ' Setting Y to PaddedTop also resets SpaceRemaining to InnerHeight, so the fetched
               ' column is filled from its top.
               column.CurrentYPosition = column.PaddedTop
               ' Unlike the other wrapping overloads, X is not shifted by the indent here; only
               ' Indent is restored.
               column.Indent = savedIndent
               wrapped = True
            End If

            ' Uses the same blank-line rule as the screen overload, so both layouts skip the same
            ' lines.
            If wrapped AndAlso (line.NumberOfCharacters = 0 And line.IsExtraLine = False) Then
               wrapped = False
            Else
               line.IncrementX(column.CurrentXPosition)
               line.PositionY(column.CurrentYPosition)
               column.Particles.Add(line)
               column.CurrentYPosition += line.Height
               'draw line here
               If showLines = True Then
                  separatorLine = New MyLine(column.CurrentXPosition, column.CurrentXPosition + Me.Width, column.CurrentYPosition - line.LineSpacing, column.CurrentYPosition - line.LineSpacing, 1, Me.LineColor)
                  separatorLine.IsHideOnKey = False
                  column.Particles.Add(separatorLine)
               End If
            End If
         Next

         Return column
      End Function

      ''' <summary>
      ''' Used when setting the location of an answer sheet.
      ''' </summary>
      ''' <param name="column"></param>
      ''' <param name="newColumnDelegate"></param>
      ''' <param name="keepTogether"></param>
      ''' <param name="showLines"></param>
      ''' <returns></returns>
      Public Function SetLocation(ByVal column As PageColumn, ByVal newColumnDelegate As DelegateNewAnswerSheetColumn, ByVal keepTogether As Boolean, ByVal showLines As Boolean) As PageColumn
         Dim savedIndent As Integer
         Dim separatorLine As MyLine
         Dim wrapped As Boolean
         For Each line As RichTextLine In RichTextLines
            If (line.Height - line.LineSpacing > column.SpaceRemaining) And keepTogether = False Then
               'The line will not fit on the page.  Thus, the line will have to wrap on to the next page.
               'we need to remember the indent
               savedIndent = column.Indent
               ' The answer-sheet delegate takes no arguments; apart from that, this wrap path
               ' matches the first overload.
               column = newColumnDelegate.Invoke
               column.CurrentXPosition += savedIndent
               column.Indent = savedIndent
               wrapped = True
            End If

            If wrapped AndAlso (line.NumberOfCharacters = 0 And line.IsExtraLine = False) Then
               wrapped = False
            Else
               line.IncrementX(column.CurrentXPosition)
               line.PositionY(column.CurrentYPosition)
               column.Particles.Add(line)
               column.CurrentYPosition += line.Height
               'draw line here
               If showLines = True Then
                  separatorLine = New MyLine(column.CurrentXPosition, column.CurrentXPosition + Me.Width, column.CurrentYPosition - line.LineSpacing, column.CurrentYPosition - line.LineSpacing, 1, Me.LineColor)
                  separatorLine.IsHideOnKey = False
                  column.Particles.Add(separatorLine)
               End If
            End If
         Next

         Return column
      End Function

      ''' <summary>
      ''' Places lines with no fit test or wrapping, aligning each one within the column's inner
      ''' width; alignment is compared against StringAlignment values.
      ''' </summary>
      Public Function SetLocation(ByVal column As PageColumn, ByVal alignment As Integer) As PageColumn
         Dim x As Integer
         For Each line As RichTextLine In RichTextLines
            ' Any other alignment value leaves x at its previous value, which is 0 for the first
            ' line.
            Select Case alignment
               Case StringAlignment.Near
                  x = column.CurrentXPosition
               Case StringAlignment.Center
                  ' Centring halves the free width and then subtracts a fixed 10. Example: X 50,
                  ' InnerWidth 400 and line width 300 give 50 + 50 - 10 = 90. A line wider than
                  ' the column gives a negative offset.
                  x = column.CurrentXPosition + (column.InnerWidth - line.Width) \ 2 - 10
               Case StringAlignment.Far
                  ' Far alignment uses the whole free width minus the same 10; with the numbers
                  ' above, 50 + 100 - 10 = 140.
                  x = column.CurrentXPosition + (column.InnerWidth - line.Width) - 10
            End Select
            line.IncrementX(x)
            line.PositionY(column.CurrentYPosition)
            column.Particles.Add(line)
            column.CurrentYPosition += line.Height
         Next

         Return column
      End Function

      ''' <summary>
      ''' Same as the two-argument overload, with an optional separator under each line; the
      ''' separator starts at the column X, not at the aligned line X.
      ''' </summary>
      Public Function SetLocation(ByVal column As PageColumn, ByVal alignment As Integer, ByVal showLines As Boolean) As PageColumn
         Dim x As Integer
         Dim separatorLine As MyLine
         For Each line As RichTextLine In RichTextLines
            Select Case alignment
               Case StringAlignment.Near
                  x = column.CurrentXPosition
               Case StringAlignment.Center
                  x = column.CurrentXPosition + (column.InnerWidth - line.Width) \ 2 - 10
               Case StringAlignment.Far
                  x = column.CurrentXPosition + (column.InnerWidth - line.Width) - 10
            End Select
            line.IncrementX(x)
            line.PositionY(column.CurrentYPosition)
            column.Particles.Add(line)
            column.CurrentYPosition += line.Height
            If showLines = True Then
               separatorLine = New MyLine(column.CurrentXPosition, column.CurrentXPosition + Me.Width, column.CurrentYPosition - line.LineSpacing, column.CurrentYPosition - line.LineSpacing, 1, Me.LineColor)
               separatorLine.IsHideOnKey = False
               column.Particles.Add(separatorLine)
            End If
         Next

         Return column
      End Function

#End Region


      ''' <summary>
      ''' Returns 0 when there are no lines.
      ''' </summary>
      Public Function AcquireFirstLineHeight() As Integer
         If RichTextLines.Count > 0 Then
            Return RichTextLines(0).Height
         Else
            Return 0
         End If
      End Function

      ''' <summary>
      ''' Applies only to the text lines; separators added by SetLocation have IsHideOnKey cleared
      ''' when they are created.
      ''' </summary>
      Public Sub SetIsHideOnKey(ByVal isHideOnKey As Boolean)
         For Each line As RichTextLine In Me.RichTextLines
            line.IsHideOnKey = isHideOnKey
         Next
      End Sub

      ''' <summary>
      ''' Returns Nothing unless the first line's first word has at least one character; each level
      ''' is checked before indexing, so empty lines or words do not throw.
      ''' </summary>
      Public Function AcquireStartingFont() As Font
         Dim startFont As Font = Nothing
         If Me.RichTextLines.Count > 0 Then
            If Me.RichTextLines(0).Words.Count > 0 Then
               If Me.RichTextLines(0).Words(0).Characters.Count > 0 Then
                  startFont = Me.RichTextLines(0).Words(0).Characters(0).Font
               End If
            End If
         End If

         Return startFont
      End Function

#End Region

#Region "Class Properties"
      <Browsable(True)> _
      Public Property Index() As Integer
         Get
            Return (_index)
         End Get
         Set(ByVal Value As Integer)
            _index = Value
         End Set
      End Property

      <Browsable(True)> _
      Public Property Key() As String
         Get
            Return (_key)
         End Get
         Set(ByVal Value As String)
            _key = Value
         End Set
      End Property

      Public ReadOnly Property RichTextLines() As RichTextLineCollection
         Get
            Return (_richTextLines)
         End Get
      End Property

      <Browsable(True)> _
      Public Property Left() As Integer
         Get
            Return (_left)
         End Get
         Set(ByVal Value As Integer)
            _left = Value
         End Set
      End Property

      <Browsable(True)> _
      Public Property Width() As Integer
         Get
            Return (_width)
         End Get
         Set(ByVal Value As Integer)
            _width = Value
         End Set
      End Property

      <Browsable(True)> _
      Public Property Height() As Integer
         Get
            Return (_height)
         End Get
         Set(ByVal Value As Integer)
            _height = Value
         End Set
      End Property

      Public Property LineColor() As Color
         Get
            Return _lineColor
         End Get
         Set(ByVal Value As Color)
            _lineColor = Value
         End Set
      End Property
#End Region

#Region "Interfaces"

      ' IDisposable
#Region "IDisposable Support"
      Private disposedValue As Boolean = False        ' To detect redundant calls

      ' IDisposable
      Protected Overridable Sub Dispose(ByVal disposing As Boolean)
         ' The line collection is disposed only on the explicit path; the flag is set either way,
         ' so later calls do nothing.
         If Not Me.disposedValue Then
            If disposing Then
               If Not Me._richTextLines Is Nothing Then
                  Me._richTextLines.Dispose()
               End If
            End If
         End If
         Me.disposedValue = True
      End Sub

      ' This code added by Visual Basic to correctly implement the disposable pattern.
      Public Sub Dispose() Implements IDisposable.Dispose
         ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
         Dispose(True)
         GC.SuppressFinalize(Me)
      End Sub
#End Region

#End Region

   End Class
End Namespace
