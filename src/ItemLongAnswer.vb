' Represents an essay-style test question with a question text and a model answer text. Each text
' is held as RTF, a plain string, spans and characters, alongside optional question and answer
' pictures and a count of extra lines. The item is filled from XML by ReadProperties, from two
' older formats by OpenLegacyV1 and OpenLegacyV2, or from an editor control by Update, and it is
' written back by WriteProperties. Search, spell-check pre-checks and replace-all cover both
' texts, while font changes go only through the base class. Clone and ItemHasPicture handle the
' answer picture alongside the question picture.
Imports System.ComponentModel
Imports System.Xml
Imports System.Xml.XPath
Imports ZallaLor.AYTRichTextBoxPrintControl

Namespace ZallaLor.ValraVo

''' <summary>
''' The class has no collection of its own, so Dispose only defers to the base.
''' </summary>
<Serializable()> _
Public Class ItemLongAnswer
    Inherits TestQuestionItem

#Region " Private Variables "

    ''' <summary>
    ''' Number of extra lines, set from the editor's numeric box in Update.
    ''' </summary>
    Private _extraLines As Integer

    ' reader
    Private _answerPictureImage As Image
    ''' <summary>
    ''' This alignment is used until Update stores the editor's choice.
    ''' </summary>
    Private _answerPictureAlignment As String = "Top Left"

#End Region

#Region " Public Properties "

    <Browsable(True)> Public Property ExtraLines() As Integer
        Get
            Return Me._extraLines
        End Get
        Set(ByVal value As Integer)
            Me._extraLines = value
        End Set
    End Property

    <Browsable(True)> Public Property AnswerPictureImage() As Image
        Get
            Return Me._answerPictureImage
        End Get
        Set(ByVal Value As Image)
            Me._answerPictureImage = Value
        End Set
    End Property

    <Browsable(True)> Public Property AnswerPictureAlignment() As String
        Get
            Return Me._answerPictureAlignment
        End Get
        Set(ByVal Value As String)
            Me._answerPictureAlignment = Value
        End Set
    End Property

#End Region

#Region " New "

    Public Sub New()
        MyBase.New()
        ' KeepTogether starts as False for this item type.
        Me.MyType = "Long Answer"
        Me.KeepTogether = False
    End Sub

#End Region

#Region " File I/O "

    Public Overrides Function WriteProperties( _
                            ByVal writer As System.Xml.XmlTextWriter) _
                            As System.Xml.XmlTextWriter

        If Not writer Is Nothing Then
            ' Unlike the list item types, this element is written without a namespace URI. The
            ' order is properties, then TextSpans1, then TextSpans2.
            writer.WriteStartElement("LongAnswer")

            writer = XmlUtilities.WriteProperties(writer, Me, String.Empty)

            writer = Me.TextSpans1.WriteProperties(writer, "TextSpans1")
            writer = Me.TextSpans2.WriteProperties(writer, "TextSpans2")

            writer.WriteEndElement()
        End If

        Return writer

    End Function

    Public Overrides Sub ReadProperties(ByVal iterator As System.Xml.XPath.XPathNodeIterator)

        ' Scalar properties come first. Each span block is then read by name, and its characters
        ' are rebuilt from it.
        XmlUtilities.ReadProperties(iterator, Me)

        Me.TextSpans1.ReadProperties(iterator, "TextSpans1")
        Me.TextCharacters1 = RichTextUtilities.RichTextSpansToCharacters(Me.TextSpans1)

        Me.TextSpans2.ReadProperties(iterator, "TextSpans2")
        Me.TextCharacters2 = RichTextUtilities.RichTextSpansToCharacters(Me.TextSpans2)

    End Sub

    ''' <summary>
    ''' Loads the older format. The Text and Answer attributes become the question and answer texts,
    ''' converted to RTF with the given font and colour. A QuestionImage child supplies the picture.
    ''' </summary>
    Public Overrides Sub OpenLegacyV2(ByVal iterator As XPathNodeIterator, _
                                    ByVal textFont As Font, _
                                    ByVal textColor As Color)

        Dim strChildNode As String = String.Empty
        Dim AttributeString As String
        Dim myDataIterator As XPathNodeIterator

        ' read the attributes
        If iterator.Current.HasAttributes Then
            ' read the attributes for questions
            myDataIterator = iterator.Current.SelectChildren(XPathNodeType.Element)
            myDataIterator.Current.MoveToFirstAttribute()
            Do While myDataIterator.Current.MoveToNextAttribute
                AttributeString = myDataIterator.Current.Name
                Select Case AttributeString
                    Case "Text"
                        Me.TextString1 = myDataIterator.Current.Value
                        ' Plain legacy text is turned into RTF first, and then spans and
                        ' characters are derived from that RTF.
                        Me.TextRtf1 = RichTextUtilities.LegacyTextToRtf(Me.TextString1, textFont, textColor)
                        Me.TextSpans1 = New RichTextSpanCollection(Me.TextRtf1)
                        Me.TextCharacters1 = RichTextUtilities.RichTextSpansToCharacters(Me.TextSpans1)

                    Case "Answer"
                        Me.TextString2 = myDataIterator.Current.Value
                        Me.TextRtf2 = RichTextUtilities.LegacyTextToRtf(Me.TextString2, textFont, textColor)
                        Me.TextSpans2 = New RichTextSpanCollection(Me.TextRtf2)
                        Me.TextCharacters2 = RichTextUtilities.RichTextSpansToCharacters(Me.TextSpans2)

                    Case "Lines"
                        ' The legacy line count is skipped and does not set ExtraLines.
                        Continue Do

                    Case "Marks"
                        Me.MarksValue = myDataIterator.Current.Value

                    Case "IsActive"
                        ' Boolean.Parse throws FormatException for anything other than True or
                        ' False, which aborts the load.
                        Me.IsActive = Boolean.Parse(myDataIterator.Current.Value)

                    Case Else

                End Select
            Loop

        End If

        ' read the child nodes
        If iterator.Current.HasChildren Then
            ' Moves the caller's iterator forward. Child names other than QuestionImage are
            ' ignored.
            While iterator.MoveNext
                strChildNode = iterator.Current.Name

                Select Case strChildNode
                    Case "QuestionImage"
                        ' The node's text is decoded as base64 image data.
                        Me.PictureImage = ImageUtilities.ImageFromBase64String(iterator.Current.Value)

                    Case Else

                End Select
            End While
        End If

    End Sub

    ''' <summary>
    ''' Loads the oldest format purely by position. It expects the navigator to be on an attribute
    ''' and takes the next attribute's value as the answer. It then reads the question text from the
    ''' second attribute of the first element found by the child selection.
    ''' </summary>
    Public Overrides Sub OpenLegacyV1(ByVal iterator As XPathNodeIterator, _
                                    ByVal textFont As Font, _
                                    ByVal textColor As Color)

        ' skip to the answer attributes and process them
        iterator.Current.MoveToNextAttribute()
        ' Only the plain answer string is set here; TextRtf2, TextSpans2 and TextCharacters2 keep
        ' their values.
        Me.TextString2 = iterator.Current.Value
        iterator.Current.MoveToNextAttribute()
        ' move back to the parent 
        iterator.Current.MoveToParent()
        ' now let's move to the first child node
        iterator.Current.MoveToFirstChild()
        ' Reassigns only the local parameter. The loop below walks the element children of the
        ' node the navigator has reached.
        iterator = iterator.Current.SelectChildren(XPathNodeType.Element)
        Dim Counter As Integer
        Do While iterator.MoveNext()
            ' move to first attribute
            iterator.Current.MoveToFirstAttribute()
            ' skip to the text attributes and process them
            iterator.Current.MoveToNextAttribute()
            ' Only the first element supplies the question text; later ones are visited and passed
            ' over.
            If Counter = 0 Then
                Me.TextString1 = iterator.Current.Value
                Me.TextRtf1 = RichTextUtilities.LegacyTextToRtf(Me.TextString1, textFont, textColor)
                Me.TextSpans1 = New RichTextSpanCollection(Me.TextRtf1)
                Me.TextCharacters1 = RichTextUtilities.RichTextSpansToCharacters(Me.TextSpans1)
            End If
            ' Returns from the attribute to its element, so MoveNext continues among the siblings.
            iterator.Current.MoveToParent()
            Counter += 1
        Loop

    End Sub

#End Region

#Region " Update Item "

    ''' <summary>
    ''' Copies the editor's contents into this item. If the control is not a UItemLongAnswer, the
    ''' cast fails and the item is left unchanged.
    ''' </summary>
    Public Overrides Sub Update(ByVal objUTestItem As UTestItem)

        Dim DataGrid As UItemLongAnswer
        Try
            DataGrid = CType(objUTestItem, UItemLongAnswer)
        Catch ex As InvalidCastException
            Exit Sub
        End Try

        ' update this instance's variables with db values
        Me.TextRtf1 = DataGrid.RichTextBoxQuestion.Rtf
        Me.TextString1 = DataGrid.RichTextBoxQuestion.Text
        Me.TextSpans1 = New RichTextSpanCollection(Me.TextRtf1)
        Me.TextCharacters1 = RichTextUtilities.RichTextSpansToCharacters(Me.TextSpans1)
        Me.TextString2 = DataGrid.RichTextBoxAnswer.Text
        Me.TextRtf2 = DataGrid.RichTextBoxAnswer.Rtf
        Me.TextSpans2 = New RichTextSpanCollection(Me.TextRtf2)
        ' The answer text goes through the same RTF, spans and characters chain as the question.
        Me.TextCharacters2 = RichTextUtilities.RichTextSpansToCharacters(Me.TextSpans2)
        Me.MarksValue = DataGrid.TextMarks.Text
        ' Only a marks value of 0 makes the item a sample; any other value clears IsSample.
        If Me.MarksValue = "0" Then
            Me.IsSample = True
        Else
            Me.IsSample = False
        End If

        Me.Category = DataGrid.TextCategory.Text
        Me.Level = DataGrid.TextLevel.Text

        ' set the question and answer pictures
        If DataGrid.QuestionImage Is Nothing Then
            Me.PictureImage = Nothing
        Else
            ' Both pictures store the result of GetClonedImage rather than the control's image.
            Me.PictureImage = ImageUtilities.GetClonedImage(DataGrid.QuestionImage)
        End If
        Me.PictureAlignment = DataGrid.ComboBoxAlignment.Text
        If DataGrid.AnswerImage Is Nothing Then
            Me.AnswerPictureImage = Nothing
        Else
            Me.AnswerPictureImage = ImageUtilities.GetClonedImage(DataGrid.AnswerImage)
        End If
        Me.AnswerPictureAlignment = DataGrid.ComboBoxAlignmentAnswer.Text
        Me.KeepTogether = DataGrid.CheckBoxKeepTogether.Checked
        ' The control's Decimal value is converted with Convert.ToInt32, which rounds to the
        ' nearest integer with halves going to the even neighbour, so 2.5 gives 2. Values outside
        ' the Integer range throw OverflowException.
        Me.ExtraLines = Convert.ToInt32(DataGrid.NumericUpDownExtraLines.Value)

    End Sub

#End Region

    ''' <summary>
    ''' Returns True if the question text passes the pre-check; otherwise the answer text decides.
    ''' </summary>
    Public Overrides Function PreSpellCheck() As Boolean
        If SpellingUtilities.PreSpellCheck(Me.TextString1) Then
            Return True
        ElseIf SpellingUtilities.PreSpellCheck(Me.TextString2) Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' The question text is tried first, then the answer text.
    ''' </summary>
    Public Overrides Function PreSearch(ByVal searchValue As String, ByVal searchOptions As System.Windows.Forms.RichTextBoxFinds) As Boolean
        If StringUtilities.PreSearch(searchValue, searchOptions, Me.TextString1) Then
            Return True
        ElseIf StringUtilities.PreSearch(searchValue, searchOptions, Me.TextString2) Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Runs the replacement on the question RTF and then the answer RTF, storing the new RTF and
    ''' plain text for each. It returns the sum, so 1 plus 4 returns 5.
    ''' </summary>
    Public Overrides Function ReplaceAll( _
                        ByVal searchValue As String, _
                        ByVal replaceValue As String, _
                        ByVal searchOptions As System.Windows.Forms.RichTextBoxFinds) _
                        As Integer

        Dim ReplacementOccurences As Integer
        Dim myRtfInfo As New ReplacementInfo

        Try
            myRtfInfo = StringUtilities.ReplaceAll(searchValue, replaceValue, searchOptions, Me.TextRtf1)
            Me.TextRtf1 = myRtfInfo.RtfString
            Me.TextString1 = myRtfInfo.Text
            ReplacementOccurences += myRtfInfo.NumberOfReplacements
            myRtfInfo = StringUtilities.ReplaceAll(searchValue, replaceValue, searchOptions, Me.TextRtf2)
            Me.TextRtf2 = myRtfInfo.RtfString
            Me.TextString2 = myRtfInfo.Text
            ReplacementOccurences += myRtfInfo.NumberOfReplacements

            Return ReplacementOccurences

        Finally
            myRtfInfo = Nothing
        End Try

    End Function

    ''' <summary>
    ''' Only delegates to the base, since this item has no entry collection to update.
    ''' </summary>
    Public Overrides Sub ApplyFontChangeToText(ByVal applyChangeTo As FormatChangeInfo, ByVal newFont As System.Drawing.Font, ByVal newColor As Color)
        MyBase.ApplyFontChangeToText(applyChangeTo, newFont, newColor)
    End Sub

#Region " Item has Picture "

    ''' <summary>
    ''' Returns Yes when either the question picture or the answer picture is set. The result is
    ''' also cached in HasPicture.
    ''' </summary>
    Public Overrides Function ItemHasPicture() As String

        Dim strHasPicture As String = "No"

        If Not Me.PictureImage Is Nothing OrElse Not Me.AnswerPictureImage Is Nothing Then
            strHasPicture = "Yes"
        End If

        Me.HasPicture = strHasPicture

        Return strHasPicture

    End Function

#End Region

#Region " Clone Item "

    ''' <summary>
    ''' MemberwiseClone shares reference fields, so both the character and span collections are
    ''' cloned for the copy. The question and answer pictures stay shared with the original.
    ''' </summary>
    Public Overrides Function Clone() As Object

        Dim newTestItem As ItemLongAnswer

        ' first, create a new test item
        newTestItem = DirectCast(MyClass.MemberwiseClone, ItemLongAnswer)
        newTestItem.TextCharacters1 = DirectCast(Me.TextCharacters1.Clone, RichTextCharacterCollection)
        newTestItem.TextCharacters2 = DirectCast(Me.TextCharacters2.Clone, RichTextCharacterCollection)
        newTestItem.TextSpans1 = DirectCast(Me.TextSpans1.Clone, RichTextSpanCollection)
        newTestItem.TextSpans2 = DirectCast(Me.TextSpans2.Clone, RichTextSpanCollection)

        Return newTestItem

    End Function

#End Region

#Region "IDisposable Support"
    ''' <summary>
    ''' Set after the first call, so repeated Dispose calls do nothing.
    ''' </summary>
    Private disposedValue As Boolean     ' To detect redundant calls

    ' IDisposable
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then

                ' The class holds no disposable fields of its own, so disposal goes straight to
                ' the base.
                MyBase.Dispose(disposing)
            End If

        End If
        Me.disposedValue = True
    End Sub

#End Region

End Class
End Namespace
