Imports System.Xml
Imports System.Xml.XPath
Imports Keyoti.RapidSpell
Imports ZallaLor.AYTRichTextBoxPrintControl


Namespace ZallaLor.ValraVo
''' <summary>
''' A true/false question whose answer options live in Choices. Its XML element holds the item's
''' attributes, the first text version as spans, and the choices. The second text version is not
''' written.
''' </summary>
<Serializable()> Public Class ItemTrueFalse
    Inherits TestQuestionItem

    ''' <summary>
    ''' Starts empty. Update always leaves exactly two choices, and legacy opening adds as many as
    ''' the file holds.
    ''' </summary>
    Private _choices As New ChoiceItemCollection
    Friend Property Choices() As ChoiceItemCollection
        Get
            Return _choices
        End Get
        Set(ByVal value As ChoiceItemCollection)
            _choices = value
        End Set
    End Property


    Public Sub New()

        MyBase.New()
        MyType = "True False" 'used in clone method to copy this

    End Sub
    Public Overrides Function WriteProperties(ByVal writer As Xml.XmlTextWriter) As XmlTextWriter

        ' With no writer, Exit Function returns Nothing, so a caller chaining the result gets
        ' Nothing back.
        If writer Is Nothing Then
            Exit Function
        End If

        ' Attributes are written straight after the start element and before any child, since
        ' XmlTextWriter cannot add attributes once a child element has begun.
        writer.WriteStartElement("TrueFalse", "http://www.zallalor.com")

        'write attributes
        writer = XmlUtilities.WriteProperties(writer, Me, String.Empty)

        'write rtf elements
        writer = Me.TextSpans1.WriteProperties(writer, "TextSpans1")

        'write choices
        writer = Me.Choices.WriteProperties(writer)

        writer.WriteEndElement()

        Return writer

    End Function
    Public Overrides Sub ReadProperties(ByVal iterator As XPathNodeIterator)
        ''read attributes, attribute properties prop of this class and inherited classes
        XmlUtilities.ReadProperties(iterator, CType(Me, Object))

        ''then read the two children under test item
        ''the choices
        Me.Choices.ReadProperties(iterator)

        ''and textSpans - which are actually whoe rtf text (e.g. not within any type)
        Me.TextSpans1.ReadProperties(iterator, "TextSpans1")


        ''create the text and textCharacters from the spans
        Me.TextCharacters1 = RichTextUtilities.RichTextSpansToCharacters(Me.TextSpans1)

    End Sub
    ''' <summary>
    ''' Reads the second legacy format: the item attributes Text, Marks and IsActive, then the child
    ''' elements Choices and QuestionImage. Any other attribute or element is dropped.
    ''' </summary>
    Public Overrides Sub OpenLegacyV2(ByVal iterator As XPathNodeIterator, ByVal textFont As Font, ByVal textColor As Color)
        'used in EssayFileConverter to open legacy data


        'legacy format now compliant with new sxema via this coding
        Dim itemChoice As ChoiceItem
        Dim i As Integer
        Dim itemName As String = String.Empty
        Dim iteratorChoices As XPathNodeIterator

        ''first get the attributes

        If iterator.Current.HasAttributes Then
            Dim iteratorAttributes As XPathNodeIterator
            iteratorAttributes = iterator.Current.SelectChildren(XPathNodeType.Element)

            iteratorAttributes.Current.MoveToFirstAttribute()

            'loops through the attributes
            Do While iteratorAttributes.Current.MoveToNextAttribute
                Select Case iteratorAttributes.Current.Name

                    Case "Text"
                        ' Legacy text is plain. It is turned into RTF with the given font and
                        ' color, and then spans and characters are built from that RTF, in this
                        ' order.
                        Me.TextString1 = iteratorAttributes.Current.Value
                        Me.TextRtf1 = RichTextUtilities.LegacyTextToRtf(Me.TextString1, textFont, textColor)
                        Me.TextSpans1 = New RichTextSpanCollection(Me.TextRtf1)
                        Me.TextCharacters1 = RichTextUtilities.RichTextSpansToCharacters(Me.TextSpans1)

                    Case "Marks"
                        Me.MarksValue = iteratorAttributes.Current.Value

                    Case "IsActive"
                        ' Boolean.Parse accepts only True or False, in any letter case. Anything
                        ' else throws FormatException and ends the import.
                        Me.IsActive = Boolean.Parse(iteratorAttributes.Current.Value)

                    Case Else
                        'skip over  
                        'any  element tag at item level
                        'should not have have one though
                End Select
            Loop

        End If

        ''now access the children elements - ie the choices etc
        If iterator.Current.HasChildren Then

            ' MoveNext advances the iterator the caller passed in, so it is left at its end when
            ' this returns.
            Do While iterator.MoveNext 'loops through children at this node element children of item
                itemName = iterator.Current.Name

                Select Case (itemName)
                    Case "Choices"
                        ''the legacy  choice collection is form as a group node with many choices nodes at the child level
                        iteratorChoices = iterator.Current.SelectChildren(XPathNodeType.Element)

                        ''loop until there are no more choice node for this one choices group node
                        Do While iteratorChoices.MoveNext
                            itemChoice = New ChoiceItem
                            ' Each choice node is read by position: its first attribute is the
                            ' text and the next is the selected flag. Attribute order in the file
                            ' therefore matters.
                            iteratorChoices.Current.MoveToFirstAttribute()

                            itemChoice.TextString = iteratorChoices.Current.Value
                            itemChoice.TextRtf = RichTextUtilities.LegacyTextToRtf(itemChoice.TextString, textFont, textColor)
                            itemChoice.TextSpans = New RichTextSpanCollection(itemChoice.TextRtf)
                            itemChoice.TextCharacters = RichTextUtilities.RichTextSpansToCharacters(itemChoice.TextSpans)

                            iteratorChoices.Current.MoveToNextAttribute()
                            itemChoice.SelectedKey = Boolean.Parse(iteratorChoices.Current.Value)

                            Me.Choices.Add(itemChoice)

                            ' Returns the navigator from the attribute to the choice element
                            ' before the next MoveNext.
                            iteratorChoices.Current.MoveToParent()
                            i = i + 1
                        Loop

                    Case "QuestionImage"
                        ' The element's text is a base64 image.
                        Me.PictureImage = ImageUtilities.ImageFromBase64String(iterator.Current.Value)


                    Case Else
                        ''this removes the unknown stuff and replaces it with nothing
                End Select


            Loop

        End If

    End Sub
    ''' <summary>
    ''' Reads the first legacy format. The root carries a 1-based answer number, so "2" becomes 1
    ''' here, and a non-number makes Integer.Parse throw FormatException. The question and choices
    ''' are sibling elements.
    ''' </summary>
    Public Overrides Sub OpenLegacyV1(ByVal iterator As XPathNodeIterator, ByVal textFont As Font, ByVal textColor As Color)
        'used in EssayFileConverter to open legacy data

        Dim itemChoice As ChoiceItem 'this is used under RootChoices to hild the Choice subclasses which have different properties
        'it is a root level item should be OK for conversion

        'legacy format - the legacy checked property converts to the RootCorrectAnswer property 
        'which the new Xml format handles more accurately with its selectecd property

        iterator.Current.MoveToNextAttribute() ' correctAnswerNumber) 'moves to root correcr Answer

        'returns property from legacy xml and subtracts 1 since in legacy xml count is from 1 
        'in the convert xml count is from zero but returns the correct value
        Dim selectedKeyNumber As Integer = Integer.Parse(iterator.Current.Value, System.Globalization.CultureInfo.CurrentCulture) - 1

        iterator.Current.MoveToParent() '(Essay)

        'testBankItems is wrapper - appears as text node when element
        'then element node as group of multipleChoice together
        iterator.Current.MoveToFirstChild() '(multiplechoice group)

        'for the iteratorcooc
        iterator = iterator.Current.SelectChildren(XPathNodeType.Element)

        Dim i As Integer
        Do While iterator.MoveNext()
            'textstring portion of question element in xml file
            iterator.Current.MoveToFirstAttribute() 'sets to key
            iterator.Current.MoveToNextAttribute() 'sets to RootText


            ' The first child element is the question, and every later one is a choice.
            If i = 0 Then
                ''the question
                Me.TextString1 = iterator.Current.Value
                Me.TextRtf1 = RichTextUtilities.LegacyTextToRtf(Me.TextString1, textFont, textColor)
                Me.TextSpans1 = New RichTextSpanCollection(Me.TextRtf1)
                Me.TextCharacters1 = RichTextUtilities.RichTextSpansToCharacters(Me.TextSpans1)

            Else
                ''all the others are choices
                If (iterator.Current.Value.Trim = String.Empty) Then
                    'do nothing
                Else

                    ' item. contatining different choices
                    itemChoice = New ChoiceItem


                    ' Blank choices are skipped, so later choices move up one place, and the
                    ' legacy answer number indexes this shorter list.
                    itemChoice.TextString = iterator.Current.Value
                    itemChoice.TextRtf = RichTextUtilities.LegacyTextToRtf(itemChoice.TextString, textFont, textColor)
                    itemChoice.TextSpans = New RichTextSpanCollection(itemChoice.TextRtf)
                    itemChoice.TextCharacters = RichTextUtilities.RichTextSpansToCharacters(itemChoice.TextSpans)

                    Me.Choices.Add(itemChoice)

                End If

            End If

            iterator.Current.MoveToParent() 'back to itemGroup
            i = i + 1
        Loop

        ' Mark all choices unselected
        Dim j As Integer
        ' All choices are cleared first so that only the legacy answer ends up selected; e.g.
        ' legacy "1" selects Choices(0).
        For j = 0 To Me.Choices.Count - 1
            Me.Choices.Item(j).SelectedKey = False
        Next
        ''now correct answers marked correct
        Me.Choices.Item(selectedKeyNumber).SelectedKey = True

    End Sub
    ''' <summary>
    ''' Copies the editor's state into the item. For a control of another type, the cast failure is
    ''' caught and the item is left unchanged.
    ''' </summary>
    Public Overrides Sub Update(ByVal objUTestItem As UTestItem)

        'updates when user makes change
        Dim objUItemTrueFalse As UItemTrueFalse

        Try
            objUItemTrueFalse = DirectCast(objUTestItem, UItemTrueFalse)
        Catch ex As InvalidCastException
            Exit Sub
        End Try


        'the question
        Me.TextRtf1 = objUItemTrueFalse.TextQuestion.Rtf
        Me.TextString1 = CType(objUItemTrueFalse.TextQuestion, AYTRichTextBox).Text.Trim
        Me.TextSpans1 = New RichTextSpanCollection(Me.TextRtf1)
        Me.TextCharacters1 = RichTextUtilities.RichTextSpansToCharacters(Me.TextSpans1)

        'numbering marking amd choices for all type except Inline object
        Me.MarksValue = CType(objUItemTrueFalse.TextMarks, AYTRichTextBox).Text
        ' Only the exact text "0" makes a sample. "00" or " 0" count as marked items.
        If Me.MarksValue = "0" Then
            Me.IsSample = True ' set to true it is a sampleg - used for 0 marks too
        Else
            Me.IsSample = False
        End If

        'numbering categotory, level but not style
        Me.Category = CType(objUItemTrueFalse.TextCategory, AYTRichTextBox).Text
        Me.Level = CType(objUItemTrueFalse.TextLevel, AYTRichTextBox).Text

        'the choices
        Dim objTextChoices() As RichTextBoxControl = {objUItemTrueFalse.TextChoice1, objUItemTrueFalse.TextChoice2}
        Dim objSelectOptions() As RadioButton = {objUItemTrueFalse.Option1, objUItemTrueFalse.Option2}

        Dim i As Integer

        Me.Choices.Clear()
        Dim aChoiceItemPrevious As ChoiceItem
        For i = 0 To objTextChoices.Length - 1

            aChoiceItemPrevious = New ChoiceItem

            ' Choice text is not trimmed, unlike the question text.
            aChoiceItemPrevious.TextString = CType(objTextChoices(i), AYTRichTextBox).Text
            aChoiceItemPrevious.TextRtf = objTextChoices(i).Rtf
            aChoiceItemPrevious.TextSpans = New RichTextSpanCollection(aChoiceItemPrevious.TextRtf)
            aChoiceItemPrevious.TextCharacters = RichTextUtilities.RichTextSpansToCharacters(aChoiceItemPrevious.TextSpans)
            aChoiceItemPrevious.SelectedKey = objSelectOptions(i).Checked
            Me.Choices.Add(aChoiceItemPrevious)

        Next

        'pictures
        If objUItemTrueFalse.QuestionImage IsNot Nothing Then
            Me.PictureImage = ImageUtilities.GetClonedImage(objUItemTrueFalse.QuestionImage)
        Else
            Me.PictureImage = Nothing
        End If

        Me.PictureAlignment = objUItemTrueFalse.ComboBoxAlignment.Text

        'spacing options
        Me.KeepTogether = objUItemTrueFalse.CheckBoxKeepTogether.Checked


    End Sub

    ''' <summary>
    ''' Returns True at the first string that needs checking. TextString1 and each choice's text are
    ''' checked, but TextString2 is not.
    ''' </summary>
    Public Overrides Function PreSpellCheck() As Boolean

        Dim j As Integer


        If SpellingUtilities.PreSpellCheck(Me.TextString1) Then
            Return True
        End If

        For j = 0 To Me.Choices.Count - 1
            If SpellingUtilities.PreSpellCheck(Me.Choices(j).TextString) Then
                Return True
            End If
        Next

        Return False

    End Function
    ''' <summary>
    ''' Same order and early exit as PreSpellCheck.
    ''' </summary>
    Public Overrides Function PreSearch(ByVal searchValue As String, ByVal searchOptions As System.Windows.Forms.RichTextBoxFinds) As Boolean

        Dim j As Integer

        If StringUtilities.PreSearch(searchValue, searchOptions, Me.TextString1) Then
            Return True
        End If

        For j = 0 To Me.Choices.Count - 1
            If StringUtilities.PreSearch(searchValue, searchOptions, Me.Choices.Item(j).TextString) Then
                Return True
            End If
        Next
        Return False

    End Function
    ''' <summary>
    ''' Replaces in the RTF of the question and of each choice, and sums the counts; e.g. 2 in the
    ''' question and 1 in each of two choices returns 4. The plain text is taken from each result so
    ''' that it matches the new RTF.
    ''' </summary>
    Public Overrides Function ReplaceAll(ByVal searchValue As String, ByVal replaceValue As String, ByVal searchOptions As RichTextBoxFinds) As Integer

        Dim replacementCount As Integer
        Dim replacementResult As ReplacementInfo = New ReplacementInfo

        Try
            'do them one at a time giving how many where replaced
            replacementResult = StringUtilities.ReplaceAll(searchValue, replaceValue, searchOptions, Me.TextRtf1)
            Me.TextRtf1 = replacementResult.RtfString
            Me.TextString1 = replacementResult.Text
            replacementCount = replacementCount + replacementResult.NumberOfReplacements

            Dim i As Integer
            For i = 0 To Me.Choices.Count - 1
                replacementResult = StringUtilities.ReplaceAll(searchValue, replaceValue, searchOptions, Me.Choices(i).TextRtf)
                Me.Choices(i).TextRtf = replacementResult.RtfString
                Me.Choices(i).TextString = replacementResult.Text
                replacementCount = replacementCount + replacementResult.NumberOfReplacements
            Next

            'return the total
            Return replacementCount

        Finally
            replacementResult = Nothing
        End Try

    End Function

    ''' <summary>
    ''' Text 1 and text 2 always get the change through the base. The choices get it only when the
    ''' change applies to questions.
    ''' </summary>
    Public Overrides Sub ApplyFontChangeToText(ByVal applyChangeTo As FormatChangeInfo, ByVal newFont As Font, ByVal newColor As Color)

        ''to itself 
        MyBase.ApplyFontChangeToText(applyChangeTo, newFont, newColor)

        Dim objChoice As ChoiceItem

        ''each of the subcomponents if called from TestDesignChoice or TestDesignQuestionResponse
        ''do not go to any sub components only to themselves or to to appropriate text blocks

        If applyChangeTo.Questions Then

            ''and within the type
            For Each objChoice In Me.Choices

                objChoice.TextSpans.ApplyFontChange(applyChangeTo, newFont, newColor)
                objChoice.TextRtf = RichTextUtilities.TextSpansToRtf(objChoice.TextSpans)
                objChoice.TextCharacters = RichTextUtilities.RichTextSpansToCharacters(objChoice.TextSpans)

            Next


        End If


    End Sub
    ''' <summary>
    ''' Also records the answer in HasPicture as a side effect.
    ''' </summary>
    Public Overrides Function ItemHasPicture() As String
        Dim hasPicture As String = "No"
        If Me.PictureImage IsNot Nothing Then
            hasPicture = "Yes"
        End If
        Me.HasPicture = hasPicture
        Return hasPicture
    End Function

    ''' <summary>
    ''' MemberwiseClone copies every field. TextCharacters1, TextSpans1 and Choices are then
    ''' replaced by their own copies. Every other reference field, fonts and picture included, still
    ''' points to the same object as in the original.
    ''' </summary>
    Public Overrides Function Clone() As Object
        ''make copy of Me
        Dim copyItem As ItemTrueFalse = CType(Me.MemberwiseClone, ItemTrueFalse)

        ''deep copy all reference types
        copyItem.TextCharacters1 = CType(Me.TextCharacters1.Clone, RichTextCharacterCollection)
        copyItem.TextSpans1 = CType(Me.TextSpans1.Clone, RichTextSpanCollection)
        copyItem.Choices = CType(Me.Choices.Clone, ChoiceItemCollection)

        'return copied copy
        Return copyItem
    End Function

    ' This code created by Microsoft Visual Studio 2005 to correctly implement the disposable pattern.

    ' To detect redundant calls
    Private disposedValue As Boolean

    ' IDisposable
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' This class keeps its own disposed flag, apart from the base's private one. The choices
        ' are disposed before the base frees the text collections and fonts.
        If Not Me.disposedValue Then
            If disposing Then
                ' free other state (managed objects).

                'dispose collections
                If Me._choices IsNot Nothing Then
                    Me._choices.Dispose()
                End If

                MyBase.Dispose(disposing)

            End If
        End If
        Me.disposedValue = True
    End Sub

End Class
End Namespace
