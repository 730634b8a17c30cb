#Region " Namespaces "

Imports System.Windows.Forms
Imports System.Xml
Imports System.Globalization
Imports System.Collections.Generic
Imports DevComponents.DotNetBar
Imports System.Drawing
Imports Keyoti.RapidSpell
Imports ZallaLor.AYTRichTextBoxPrintControl

#End Region

Namespace ZallaLor.ValraVo

    ''' <summary>
    ''' Multiple-choice question. It holds the question text and a list of choices. Each choice has
    ''' its own text, image, correct-answer flag, and active and locked flags.
    ''' </summary>
    <Serializable()> Public Class ItemMultipleChoice
        Inherits TestQuestionItem

#Region "Fields"

        ''' <summary>
        ''' The collection is created with the item, so the loading and editing methods can add to
        ''' it at once. Dispose disposes it.
        ''' </summary>
        Private _choices As ChoiceItemCollection = New ChoiceItemCollection

        Friend Property Choices() As ChoiceItemCollection
            Get
                Return _choices
            End Get
            Set(ByVal value As ChoiceItemCollection)
                _choices = value
            End Set
        End Property

#End Region

#Region "Constructor"

        Public Sub New()
            MyType = "Multiple Choice"
        End Sub

#End Region

#Region "MetaData Methods"

        ''' <summary>
        ''' Writes the item as one MultipleChoice element in the zallalor namespace: properties,
        ''' then choices, then question spans. TextCharacters1 is not written, because
        ''' ReadProperties rebuilds it from the spans. A null writer is handed back unchanged.
        ''' </summary>
        Public Overrides Function WriteProperties(ByVal writer As XmlTextWriter) As XmlTextWriter
            ' Purpose: Persist the current test to xml file
            If writer IsNot Nothing Then
                ' Multiple Choice start element
                writer.WriteStartElement("MultipleChoice", "http://www.zallalor.com")

                ' Properties
                writer = XmlUtilities.WriteProperties(writer, Me, String.Empty)

                ' Choices collection
                writer = Choices.WriteProperties(writer)

                ' TextSpans collection
                writer = TextSpans1.WriteProperties(writer, "TextSpans1")

                ' End question item element
                writer.WriteEndElement()
            End If
            Return writer

        End Function

        ''' <summary>
        ''' Reads what WriteProperties wrote. The spans must be read before TextCharacters1 is
        ''' rebuilt from them.
        ''' </summary>
        Public Overrides Sub ReadProperties(ByVal iterator As XPath.XPathNodeIterator)
            ' Purpose: Read in properties from an xml file
            XmlUtilities.ReadProperties(iterator, Me)

            ' Choice collection
            Choices.ReadProperties(iterator)

            ' TextSpan collection
            TextSpans1.ReadProperties(iterator, "TextSpans1")

            ' TextCharacter collection is created from textspan collection
            TextCharacters1 = RichTextUtilities.RichTextSpansToCharacters(TextSpans1)
        End Sub

        ''' <summary>
        ''' Loads the 2.0 format. Rtf, spans and characters are all built from the file's plain
        ''' text, using the font and color passed in.
        ''' </summary>
        Public Overrides Sub OpenLegacyV2(ByVal iterator As System.Xml.XPath.XPathNodeIterator, ByVal textFont As System.Drawing.Font, ByVal textColor As System.Drawing.Color)
            ' Purpose: Open the 2.0 file version

            Dim choice As ChoiceItem
            Dim i As Integer
            Dim parentName As String = String.Empty
            Dim tnChildNodes As XPath.XPathNodeIterator

            ' Traverse each attribute and get values
            If iterator.Current.HasAttributes Then
                tnChildNodes = iterator.Current.SelectChildren(XPath.XPathNodeType.Element)
                tnChildNodes.Current.MoveToFirstAttribute()
                ' Each pass moves to the next attribute before the Select runs. The first
                ' attribute is therefore passed over, and only later ones are matched by name.
                Do While tnChildNodes.Current.MoveToNextAttribute()
                    Select Case tnChildNodes.Current.Name
                        Case "Text"
                            ' Question text
                            TextString1 = tnChildNodes.Current.Value
                            TextRtf1 = RichTextUtilities.LegacyTextToRtf(TextString1, textFont, textColor)
                            TextSpans1 = New RichTextSpanCollection(TextRtf1)
                            TextCharacters1 = RichTextUtilities.RichTextSpansToCharacters(TextSpans1)
                        Case "Marks"
                            ' Marks value
                            MarksValue = tnChildNodes.Current.Value
                        ' Boolean.Parse accepts only True or False, in any case and with outer
                        ' spaces allowed. It throws on anything else.
                        Case "IsActive"
                            ' Active
                            IsActive = Boolean.Parse(tnChildNodes.Current.Value)
                    End Select

                Loop
            End If

            ' Traverse each node and get values
            If iterator.Current.HasChildren Then
                ' Only Choices and QuestionImage nodes are read; any other node is passed over.
                Do While iterator.MoveNext()
                    ' Parent Node
                    parentName = iterator.Current.Name

                    ' Child Nodes
                    Select Case parentName
                        Case "Choices"
                            tnChildNodes = iterator.Current.SelectChildren(XPath.XPathNodeType.Element)
                            Do While tnChildNodes.MoveNext()
                                tnChildNodes.Current.MoveToFirstAttribute()
                                ' Within a choice element the first attribute is the text and the
                                ' next one is the correct flag. A choice with blank text is
                                ' skipped entirely, so its flag is never parsed.
                                If tnChildNodes.Current.Value.Trim() <> String.Empty Then
                                    ' Choice item
                                    choice = New ChoiceItem

                                    ' Choice text
                                    choice.TextString = tnChildNodes.Current.Value
                                    choice.TextRtf = RichTextUtilities.LegacyTextToRtf(choice.TextString, textFont, textColor)
                                    choice.TextSpans = New RichTextSpanCollection(choice.TextRtf)
                                    choice.TextCharacters = RichTextUtilities.RichTextSpansToCharacters(choice.TextSpans)

                                    ' Selected key
                                    tnChildNodes.Current.MoveToNextAttribute()
                                    choice.SelectedKey = Boolean.Parse(tnChildNodes.Current.Value)

                                    ' Add choice to collection
                                    Choices.Add(choice)
                                End If
                                ' Move back to parent
                                tnChildNodes.Current.MoveToParent()
                                i += 1
                            Loop
                        ' The image is stored as a base64 string in the node's value.
                        Case "QuestionImage"
                            ' Question image
                            PictureImage = ImageUtilities.ImageFromBase64String(iterator.Current.Value)
                    End Select
                Loop
            End If

        End Sub

        ''' <summary>
        ''' Loads the 1.0 format. The key attribute is read first. The first child element then
        ''' gives the question text, and each later one gives a choice.
        ''' </summary>
        Public Overrides Sub OpenLegacyV1(ByVal iterator As XPath.XPathNodeIterator, ByVal textFont As Font, ByVal textColor As Color)
            ' Purpose: Open 1.0 file version
            Dim choice As ChoiceItem
            Dim correctKey As Integer

            ' Get key
            iterator.Current.MoveToNextAttribute()
            ' The file stores the correct choice 1-based, so "3" becomes index 2. The invariant
            ' culture makes the number read the same in any locale. The index points into the
            ' choices actually added, after blank ones are skipped.
            correctKey = Int32.Parse(iterator.Current.Value, CultureInfo.InvariantCulture) - 1
            ' Move to child nodes
            iterator.Current.MoveToParent()
            iterator.Current.MoveToFirstChild()
            iterator = iterator.Current.SelectChildren(Xml.XPath.XPathNodeType.Element)

            ' Read each node
            Dim i As Integer
            Do While iterator.MoveNext
                iterator.Current.MoveToFirstAttribute()
                ' The text is in each element's second attribute.
                iterator.Current.MoveToNextAttribute()
                ' The first element is the question; every later one is a choice.
                If i = 0 Then
                    ' Question text
                    TextString1 = iterator.Current.Value
                    TextRtf1 = RichTextUtilities.LegacyTextToRtf(TextString1, textFont, textColor)
                    TextSpans1 = New RichTextSpanCollection(TextRtf1)
                    TextCharacters1 = RichTextUtilities.RichTextSpansToCharacters(TextSpans1)
                Else
                    If iterator.Current.Value.Trim <> String.Empty Then
                        ' Choice item
                        choice = New ChoiceItem

                        ' Choice text
                        choice.TextString = iterator.Current.Value
                        choice.TextRtf = RichTextUtilities.LegacyTextToRtf(choice.TextString, textFont, textColor)
                        choice.TextSpans = New RichTextSpanCollection(choice.TextRtf)
                        choice.TextCharacters = RichTextUtilities.RichTextSpansToCharacters(choice.TextSpans)

                        ' Add choice to collection
                        Choices.Add(choice)
                    End If
                End If

                ' Move back to parent
                iterator.Current.MoveToParent()
                i += 1
            Loop

            ' Change all in collection to false
            For i = 0 To Choices.Count - 1
                ' Every flag is cleared first, so exactly one choice, the one at correctKey, ends
                ' up marked correct.
                Choices(i).SelectedKey = False
            Next i

            ' Set correct key
            Choices(correctKey).SelectedKey = True

        End Sub

#End Region

#Region "Methods"

        ''' <summary>
        ''' Copies the editor's values into this item. If the editor is not a UItemMultipleChoice,
        ''' the item is left unchanged.
        ''' </summary>
        Public Overrides Sub Update(ByVal objUTestItem As UTestItem)
            '*****************************************************************************
            ' Procedure:        Update()
            ' Purpose:          Update the multiple choice item.
            '*****************************************************************************

            Dim newChoice As ChoiceItem
            Dim multipleChoice As UItemMultipleChoice

            Try
                multipleChoice = CType(objUTestItem, UItemMultipleChoice)
            Catch ex As InvalidCastException
                Exit Sub
            End Try

            ' Test
            ShowMore = objUTestItem.ShowMore

            ' Question Rtf
            TextRtf1 = multipleChoice.TextQuestion.Rtf

            ' Question Text
            TextString1 = CType(multipleChoice.TextQuestion, AYTRichTextBox).Text.Trim

            ' Question TextSpans collection
            TextSpans1 = New RichTextSpanCollection(TextRtf1)

            ' Question TextCharacters collection
            TextCharacters1 = RichTextUtilities.RichTextSpansToCharacters(TextSpans1)

            ' Marks value
            MarksValue = CType(multipleChoice.TextMarks, AYTRichTextBox).Text

            ' Sample item
            If MarksValue = "0" Then
                ' An item counts as a sample only when its marks text is exactly "0". Text such as
                ' "0.0" or " 0" counts as marked.
                IsSample = True
            Else
                IsSample = False
            End If

            ' Category
            Category = CType(multipleChoice.TextCategory, AYTRichTextBox).Text

            ' Level
            Level = CType(multipleChoice.TextLevel, AYTRichTextBox).Text

            ' Choices array
            Dim choicesArray() As RichTextBoxControl = multipleChoice.GetTextBoxChoicesArray
            ' These arrays and ChoiceImages are all read with the text box index, so each must be
            ' at least as long as the text box array. Active takes CInt of a Boolean, so a checked
            ' button gives -1 and an unchecked one gives 0.
            Dim answerArray() As ButtonX = multipleChoice.GetButtonAnswerArray
            Dim activeArray() As ButtonX = multipleChoice.GetButtonActiveArray
            Dim lockedArray() As ButtonX = multipleChoice.GetButtonLockedArray

            ' Clear Choices collection
            Choices.Clear()

            ' Transfer choices to array
            Dim i As Integer
            For i = 0 To choicesArray.Length - 1
                ' A choice is kept if it has text or an image. Blank ones are dropped and the
                ' collection indexes close up. For example, with only boxes 0 and 2 filled, box 2
                ' becomes Choices(1).
                If CType(choicesArray(i), AYTRichTextBox).Text.Trim <> String.Empty OrElse multipleChoice.ChoiceImages(i).Image IsNot Nothing Then
                    ' Choice item
                    newChoice = New ChoiceItem

                    ' Choice text
                    newChoice.TextString = CType(choicesArray(i), AYTRichTextBox).Text

                    ' Choice Rtf
                    newChoice.TextRtf = choicesArray(i).Rtf

                    ' Choice TextSpans collection
                    newChoice.TextSpans = New RichTextSpanCollection(newChoice.TextRtf)

                    ' Choice TextCharacters collection
                    newChoice.TextCharacters = RichTextUtilities.RichTextSpansToCharacters(newChoice.TextSpans)

                    ' Selected key
                    newChoice.SelectedKey = answerArray(i).Checked

                    ' Active
                    newChoice.Active = CInt(activeArray(i).Checked)

                    ' Locked
                    newChoice.Locked = lockedArray(i).Checked

                    ' Choice image 
                    If multipleChoice.ChoiceImages(i).Image IsNot Nothing Then
                        ' The image is cloned so the item does not share the picture the editor
                        ' shows.
                        newChoice.Image = ImageUtilities.GetClonedImage(multipleChoice.ChoiceImages(i).Image)
                    Else
                        newChoice.Image = Nothing
                    End If

                    ' Add choice to collection
                    Choices.Add(newChoice)
                End If
            Next i

            ' Question image
            If multipleChoice.QuestionImage IsNot Nothing Then
                ' Cloned for the same reason as the choice images.
                PictureImage = ImageUtilities.GetClonedImage(multipleChoice.QuestionImage)
            Else
                PictureImage = Nothing
            End If

            ' Alignment
            PictureAlignment = multipleChoice.ComboBoxAlignment.Text

            ' Keep together
            KeepTogether = multipleChoice.CheckBoxKeepTogether.Checked

        End Sub

        ''' <summary>
        ''' Returns True as soon as the question or any choice has text to check. False means spell
        ''' check should skip this item.
        ''' </summary>
        Public Overrides Function PreSpellCheck() As Boolean
            ' Purpose: Pre check to see if any text to spell check.
            '       This prevents errors from spell check when zero words in text.

            If SpellingUtilities.PreSpellCheck(TextString1) = True Then
                Return True
            End If

            ' Choices collection
            For i As Integer = 0 To Choices.Count - 1
                If SpellingUtilities.PreSpellCheck(Choices(i).TextString) = True Then
                    Return True
                End If
            Next i

            Return False

        End Function

        ''' <summary>
        ''' Stops at the first match. The question text is tried before the choices.
        ''' </summary>
        Public Overrides Function PreSearch(ByVal searchValue As String, ByVal searchOptions As System.Windows.Forms.RichTextBoxFinds) As Boolean
            ' Purpose: If return is true then search string found and should be shown

            ' Search question text
            If StringUtilities.PreSearch(searchValue, searchOptions, TextString1) = True Then
                Return True
            End If

            ' Search choices collection
            For i As Integer = 0 To Choices.Count - 1
                If StringUtilities.PreSearch(searchValue, searchOptions, Choices(i).TextString) = True Then
                    Return True
                End If
            Next i

            Return False

        End Function

        ''' <summary>
        ''' Replacement runs on the Rtf so formatting is kept, and the plain text is then taken from
        ''' the result. Returns the total count: 2 in the question and 1 in each of three choices
        ''' gives 5.
        ''' </summary>
        Public Overrides Function ReplaceAll(ByVal searchValue As String, ByVal replaceValue As String, ByVal searchOptions As System.Windows.Forms.RichTextBoxFinds) As Integer
            ' Purpose: Replaces all occurences of a string in the test item

            Dim iNumberOfReplacements As Integer
            Dim objReplacementInfo As New ReplacementInfo
            Try
                ' Replace all occurences of search string in question text
                objReplacementInfo = StringUtilities.ReplaceAll(searchValue, replaceValue, searchOptions, TextRtf1)
                TextRtf1 = objReplacementInfo.RtfString
                TextString1 = objReplacementInfo.Text
                iNumberOfReplacements += objReplacementInfo.NumberOfReplacements

                ' Replace all occurences of search string in Choices collection
                For i As Integer = 0 To Choices.Count - 1
                    objReplacementInfo = StringUtilities.ReplaceAll(searchValue, replaceValue, searchOptions, Choices(i).TextRtf)
                    Choices(i).TextRtf = objReplacementInfo.RtfString
                    Choices(i).TextString = objReplacementInfo.Text
                    iNumberOfReplacements += objReplacementInfo.NumberOfReplacements
                Next i

                ' Return replacement info object
                Return iNumberOfReplacements

            Finally
                objReplacementInfo = Nothing
            End Try

        End Function

        ''' <summary>
        ''' Shuffles only choices that have text or an image and are not locked. Each shuffled
        ''' choice lands in one of the positions the shuffled set came from, so locked and blank
        ''' choices keep their place. For example, with choice 0 locked, choices 1 to 3 are shuffled
        ''' among positions 1 to 3.
        ''' </summary>
        Public Overrides Sub Randomize()
            Dim tempChoice As ChoiceItem
            Dim lbxTemp As New ListBox
            Dim positions As New List(Of Integer)
            Dim j As Integer

            ' Put the choices in the collection into an object list box 
            For i As Integer = 0 To Choices.Count - 1
                If Choices(i).TextString.Trim <> String.Empty OrElse Choices(i).Image IsNot Nothing Then
                    If Not Choices(i).Locked Then
                        ' Clones go into the list box and clones come back out. The shuffled
                        ' entries are therefore not shared with the old ones.
                        tempChoice = CType(Choices(i).Clone, ChoiceItem)
                        lbxTemp.Items.Add(tempChoice)
                        positions.Add(i)
                    End If
                End If
            Next i

            ' Randomize listbox of items
            lbxTemp = Utilities.RandomizeObjects(lbxTemp)

            ' Put the items back into the positions they came from
            For i As Integer = 0 To lbxTemp.Items.Count - 1
                ' j always equals i here.
                tempChoice = CType(lbxTemp.Items(j), ChoiceItem)
                Me.Choices(positions(i)) = CType(tempChoice.Clone, ChoiceItem)
                j += 1
            Next i

            ' Discard temp listbox
            lbxTemp = Nothing

        End Sub

        ''' <summary>
        ''' For each choice the spans are changed first, then the Rtf and characters are rebuilt
        ''' from them, so this order must stay. Choices change only when the Questions option is
        ''' set.
        ''' </summary>
        Public Overrides Sub ApplyFontChangeToText(ByVal applyChangeTo As FormatChangeInfo, ByVal newFont As System.Drawing.Font, ByVal newColor As System.Drawing.Color)
            ' Purpose: Change font family, size, color to spans, RTF, and characters

            ' Call the base TestItem.ApplyFontChangeToText() to update the spans, RTF,
            ' and characters for all items' page header and footer.

            MyBase.ApplyFontChangeToText(applyChangeTo, newFont, newColor)

            ' Choices collection.
            If applyChangeTo.Questions Then
                For Each choice As ChoiceItem In Choices
                    ' TextSpans collection
                    choice.TextSpans.ApplyFontChange(applyChangeTo, newFont, newColor)
                    ' TextRtf
                    choice.TextRtf = RichTextUtilities.TextSpansToRtf(choice.TextSpans)
                    ' TextCharacters collection
                    choice.TextCharacters = RichTextUtilities.RichTextSpansToCharacters(choice.TextSpans)
                Next choice
            End If

        End Sub

        ''' <summary>
        ''' Returns "Yes" if the question or any choice has an image, else "No". The result is also
        ''' stored in HasPicture.
        ''' </summary>
        Public Overrides Function ItemHasPicture() As String
            Dim pictureResult As String = "No"

            ' Test if Picture property is assigned to.
            If Me.PictureImage IsNot Nothing Then
                pictureResult = "Yes"
            End If

            ' Test for Choices.Image property
            For Each choice As ChoiceItem In Choices
                If choice.Image IsNot Nothing Then
                    pictureResult = "Yes"
                End If
            Next

            ' Assign results to HasPicture property
            HasPicture = pictureResult

            ' Return string value
            Return pictureResult

        End Function

        ''' <summary>
        ''' MemberwiseClone copies references only. The text and choice collections are replaced
        ''' with their own clones so edits to the copy do not reach the original. Other reference
        ''' fields stay shared with the original.
        ''' </summary>
        Public Overrides Function Clone() As Object
            Dim item As ItemMultipleChoice = CType(Me.MemberwiseClone, ItemMultipleChoice)
            ' Create copy of TextCharacters collection.
            item.TextCharacters1 = CType(Me.TextCharacters1.Clone, RichTextCharacterCollection)
            ' Create copy of TextSpans collection.
            item.TextSpans1 = CType(Me.TextSpans1.Clone, RichTextSpanCollection)

            ' Create copy of Choices collection.
            item.Choices = CType(Me.Choices.Clone, ChoiceItemCollection)
            Return item
        End Function

#End Region

#Region "IDisposable Implementation"

        Private disposedValue As Boolean ' To detect redundant calls

        ' IDisposable
        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            ' Runs only once; later calls do nothing. The choices and the base are disposed only
            ' when disposing is True. Otherwise only the flag is set.
            If Not Me.disposedValue Then
                If disposing Then
                    If _choices IsNot Nothing Then
                        _choices.Dispose()
                    End If
                    MyBase.Dispose(disposing)
                End If
            End If
            Me.disposedValue = True
        End Sub

#End Region

    End Class

End Namespace
