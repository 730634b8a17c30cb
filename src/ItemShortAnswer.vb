' Represents a short-answer question: a rich-text question with a rich-text answer, built on
' TestQuestionItem. Slot 1 (TextString1, TextRtf1, TextSpans1, TextCharacters1) holds the question
' and slot 2 holds the answer. Each slot is rebuilt in the order text or RTF, then spans, then
' characters. The item also holds marks, category, level, an optional picture for each side with
' its alignment, and a count of extra lines. Saving writes both span sets inside a ShortAnswer
' element and loading derives both character sets. Search, replace, spell check and picture
' detection cover both question and answer.
Imports System.Xml
Imports System.Xml.XPath
Imports System.Windows.Forms.RichTextBoxFinds
Imports ZallaLor.ValraVo.XmlUtilities
Imports ZallaLor.ValraVo.StringUtilities
Imports ZallaLor.ValraVo.SpellingUtilities
Imports ZallaLor.ValraVo.RichTextUtilities
Imports ZallaLor.ValraVo.DrawingUtilities
Imports ZallaLor.ValraVo.ImageUtilities
Imports ZallaLor.ValraVo.FileUtilities
Imports ZallaLor.ValraVo.TestDesignUtilities
Imports ZallaLor.ValraVo.TestAssemblyUtilities


Namespace ZallaLor.ValraVo
<Serializable()> Public Class ItemShortAnswer
    Inherits TestQuestionItem
#Region "Properties"
    ''' <summary>
    ''' Backing field of ExtraLines; it is 0 until Update copies the editor's value.
    ''' </summary>
    Private _extraLines As Integer
    <System.ComponentModel.Browsable(True)> _
    Public Property ExtraLines() As Integer
        Get
            Return _extraLines
        End Get
        Set(ByVal Value As Integer)
            _extraLines = Value
        End Set
    End Property
    ''' <summary>
    ''' Image shown with the answer. It is kept apart from PictureImage, which holds the question's
    ''' image.
    ''' </summary>
    Private _answerPictureImage As Image
    <System.ComponentModel.Browsable(True)> _
    Public Property AnswerPictureImage() As Image
        Get
            Return _answerPictureImage
        End Get
        Set(ByVal Value As Image)
            _answerPictureImage = Value
        End Set
    End Property
    ''' <summary>
    ''' Alignment text for the answer image. It starts as "Top Left" and is later replaced by
    ''' whatever the answer alignment combo box shows.
    ''' </summary>
    Private _answerPictureAlignment As String = "Top Left"
    <System.ComponentModel.Browsable(True)> _
    Public Property AnswerPictureAlignment() As String
        Get
            Return _answerPictureAlignment
        End Get
        Set(ByVal Value As String)
            _answerPictureAlignment = Value
        End Set
    End Property
#End Region
#Region "Methods"
#Region "Properties"
    Public Sub New()
        MyType = "Short Answer"
    End Sub
    Public Overrides Function WriteProperties(ByVal writer As XmlTextWriter) As XmlTextWriter
        ' A Nothing writer comes back unchanged with nothing written. Otherwise question spans and
        ' answer spans follow the general properties under the names ReadProperties expects.
        If Not writer Is Nothing Then
            writer.WriteStartElement("ShortAnswer")
            writer = XmlUtilities.WriteProperties(writer, Me, String.Empty)
            writer = Me.TextSpans1.WriteProperties(writer, "TextSpans1")
            writer = Me.TextSpans2.WriteProperties(writer, "TextSpans2")
            writer.WriteEndElement()
        End If
        Return writer
    End Function
    Public Overrides Sub ReadProperties(ByVal iterator As XPathNodeIterator)
        XmlUtilities.ReadProperties(iterator, Me)
        Me.TextSpans1.ReadProperties(iterator, "TextSpans1")
        ' Each slot's characters are rebuilt right after its spans are read, so both slots stay
        ' consistent.
        Me.TextCharacters1 = RichTextUtilities.RichTextSpansToCharacters(Me.TextSpans1)
        Me.TextSpans2.ReadProperties(iterator, "TextSpans2")
        Me.TextCharacters2 = RichTextUtilities.RichTextSpansToCharacters(Me.TextSpans2)
    End Sub
    ''' <summary>
    ''' Reads a Short Answer item of a legacy test: question, answer, marks and active from the
    ''' attributes after the first ("type"), the question picture from its child.
    ''' </summary>
    Public Overrides Sub OpenLegacyV2(ByVal iterator As XPathNodeIterator, ByVal textFont As Font, ByVal textColor As Color)
        If iterator.Current.HasAttributes Then
            Dim attributes As XPathNodeIterator = iterator.Current.SelectChildren(XPathNodeType.Element)
            ' MoveToFirstAttribute lands on the first attribute and the loop condition moves past
            ' it before the body runs, so that attribute is never matched.
            attributes.Current.MoveToFirstAttribute()
            Do While attributes.Current.MoveToNextAttribute
                Select Case attributes.Current.Name
                    Case "Text"
                        Me.TextString1 = attributes.Current.Value
                        ' Question and answer are both plain legacy text, turned into RTF with the
                        ' same font and colour before spans and characters are derived.
                        Me.TextRtf1 = RichTextUtilities.LegacyTextToRtf(Me.TextString1, textFont, textColor)
                        Me.TextSpans1 = New RichTextSpanCollection(Me.TextRtf1)
                        Me.TextCharacters1 = RichTextUtilities.RichTextSpansToCharacters(Me.TextSpans1)
                    Case "Answer"
                        Me.TextString2 = attributes.Current.Value
                        Me.TextRtf2 = RichTextUtilities.LegacyTextToRtf(Me.TextString2, textFont, textColor)
                        Me.TextSpans2 = New RichTextSpanCollection(Me.TextRtf2)
                        Me.TextCharacters2 = RichTextUtilities.RichTextSpansToCharacters(Me.TextSpans2)
                    Case "Marks"
                        ' Marks are stored as the raw attribute string, without parsing.
                        Me.MarksValue = attributes.Current.Value
                    Case "IsActive"
                        ' Boolean.Parse throws FormatException on anything but True or False.
                        Me.IsActive = Boolean.Parse(attributes.Current.Value)
                End Select
            Loop
        End If
        If iterator.Current.HasChildren Then
            While iterator.MoveNext
                ' Only a QuestionImage child is decoded from Base64 into the question picture;
                ' other children are passed over.
                If iterator.Current.Name = "QuestionImage" Then Me.PictureImage = ImageUtilities.ImageFromBase64String(iterator.Current.Value)
            End While
        End If
    End Sub
#End Region
#Region "Test Editors"
    Public Overrides Sub Update(ByVal objUTestItem As UTestItem)
        Dim objUItemShortAnswer As UItemShortAnswer
        Try
            ' An editor of another type makes the cast throw, and the item is left unchanged.
            objUItemShortAnswer = CType(objUTestItem, UItemShortAnswer)
        Catch ex As InvalidCastException
            Return
        End Try
        Me.TextRtf1 = objUItemShortAnswer.TextQuestion.Rtf
        Me.TextString1 = objUItemShortAnswer.TextQuestion.Text
        Me.TextSpans1 = New RichTextSpanCollection(Me.TextRtf1)
        Me.TextCharacters1 = RichTextUtilities.RichTextSpansToCharacters(Me.TextSpans1)
        Me.TextString2 = objUItemShortAnswer.TextAnswer.Text
        Me.TextRtf2 = objUItemShortAnswer.TextAnswer.Rtf
        Me.TextSpans2 = New RichTextSpanCollection(Me.TextRtf2)
        Me.TextCharacters2 = RichTextUtilities.RichTextSpansToCharacters(Me.TextSpans2)
        Me.MarksValue = objUItemShortAnswer.TextMarks.Text
        ' The comparison is an exact string match: "0" marks the item as a sample, while "00", "
        ' 0" or "" do not.
        If Me.MarksValue = "0" Then
            Me.IsSample = True
        Else
            Me.IsSample = False
        End If
        Me.Category = objUItemShortAnswer.TextCategory.Text
        Me.Level = objUItemShortAnswer.TextLevel.Text
        If Not objUItemShortAnswer.QuestionImage Is Nothing Then
            ' Each image is passed through GetClonedImage when present, and an empty editor image
            ' clears the matching picture.
            Me.PictureImage = ImageUtilities.GetClonedImage(objUItemShortAnswer.QuestionImage)
        Else
            Me.PictureImage = Nothing
        End If
        Me.PictureAlignment = objUItemShortAnswer.ComboBoxAlignment.Text
        If Not objUItemShortAnswer.AnswerImage Is Nothing Then
            Me.AnswerPictureImage = ImageUtilities.GetClonedImage(objUItemShortAnswer.AnswerImage)
        Else
            Me.AnswerPictureImage = Nothing
        End If
        Me.AnswerPictureAlignment = objUItemShortAnswer.ComboBoxAlignmentAnswer.Text
        Me.KeepTogether = objUItemShortAnswer.CheckBoxKeepTogether.Checked
        ' NumericUpDown.Value is a Decimal, and Convert.ToInt32 rounds it to the nearest integer
        ' with ties going to even, so 2.5 becomes 2 and 3.5 becomes 4.
        Me.ExtraLines = Convert.ToInt32(objUItemShortAnswer.NumericUpDownExtraLines.Value)
    End Sub
#End Region
#Region "Find Replace"
    Public Overrides Function PreSpellCheck() As Boolean
        ' The answer is checked only when the question does not already return True.
        If SpellingUtilities.PreSpellCheck(Me.TextString1) Then
            Return True
        ElseIf SpellingUtilities.PreSpellCheck(Me.TextString2) Then
            Return True
        End If
        Return False
    End Function
    Public Overrides Function PreSearch(ByVal searchValue As String, ByVal searchOptions As RichTextBoxFinds) As Boolean
        ' Stops at the question when it matches, and tries the answer only otherwise.
        If StringUtilities.PreSearch(searchValue, searchOptions, Me.TextString1) Then
            Return True
        ElseIf StringUtilities.PreSearch(searchValue, searchOptions, Me.TextString2) Then
            Return True
        End If
        Return False
    End Function
    Public Overrides Function ReplaceAll(ByVal searchValue As String, ByVal replaceValue As String, ByVal searchOptions As RichTextBoxFinds) As Integer
        Dim result As Integer
        Dim info As New ReplacementInfo
        Try
            ' Both slots are replaced in their RTF form and their plain text is taken from the
            ' same result. The counts are summed, so 2 hits in the question and 3 in the answer
            ' return 5.
            info = StringUtilities.ReplaceAll(searchValue, replaceValue, searchOptions, Me.TextRtf1)
            Me.TextRtf1 = info.RtfString
            Me.TextString1 = info.Text
            result += info.NumberOfReplacements
            info = StringUtilities.ReplaceAll(searchValue, replaceValue, searchOptions, Me.TextRtf2)
            Me.TextRtf2 = info.RtfString
            Me.TextString2 = info.Text
            result += info.NumberOfReplacements
            Return result 'return value
        Finally
            info = Nothing
        End Try
    End Function
    Public Overrides Sub ApplyFontChangeToText(ByVal applyChangeTo As FormatChangeInfo, ByVal newFont As Font, ByVal newColor As Color)
        MyBase.ApplyFontChangeToText(applyChangeTo, newFont, newColor)
    End Sub
#End Region
#Region "Test Creation"
    ''' <summary>
    ''' Either image alone makes the answer "Yes". The string is also stored in HasPicture before it
    ''' is returned.
    ''' </summary>
    Public Overrides Function ItemHasPicture() As String
        Dim HasPicture As String = "No"
        If Not Me.PictureImage Is Nothing Then HasPicture = "Yes"
        If Not Me.AnswerPictureImage Is Nothing Then HasPicture = "Yes"
        Me.HasPicture = HasPicture
        Return HasPicture
    End Function
#End Region
#End Region
#Region "Housekeeping"
    Public Overrides Function Clone() As Object
        ' After the shallow MemberwiseClone, all four text collections are cloned so the copy's
        ' question and answer can be edited on their own. Both images stay shared with the
        ' original.
        Dim clonedMe As ItemShortAnswer = DirectCast(Me.MemberwiseClone, ItemShortAnswer)
        clonedMe.TextCharacters1 = DirectCast(Me.TextCharacters1.Clone(), RichTextCharacterCollection)
        clonedMe.TextCharacters2 = DirectCast(Me.TextCharacters2.Clone(), RichTextCharacterCollection)
        clonedMe.TextSpans1 = DirectCast(Me.TextSpans1.Clone(), RichTextSpanCollection)
        clonedMe.TextSpans2 = DirectCast(Me.TextSpans2.Clone(), RichTextSpanCollection)
        Return clonedMe
    End Function
#Region "IDisposable Support"
    Private disposedValue As Boolean ' To detect redundant calls
    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposedValue is set on every call, so the base Dispose runs at most once, and only when
        ' disposing is True.
        If Not Me.disposedValue Then
            If disposing Then
                MyBase.Dispose(disposing)
            End If
        End If
        Me.disposedValue = True
    End Sub
#End Region
#End Region
End Class
End Namespace
