Option Strict On
Option Explicit On 

Imports System.Xml
Imports System.Xml.XPath
Imports ZallaLor.AYTRichTextBoxPrintControl
Imports Keyoti.RapidSpell
Imports Keyoti.Thesaurus.Windows

Namespace ZallaLor.ValraVo
''' <summary>
''' One matching question: a stem plus left items, right items and match letters. Row i of each
''' collection belongs together, and Update and the legacy import always add to all three at once.
''' </summary>
<Serializable()> _
Public Class ItemMatching
    Inherits TestQuestionItem

    Private _leftMatchItems As New LeftMatchItemCollection
    Friend Property LeftMatchItems() As LeftMatchItemCollection
        Get
            LeftMatchItems = Me._leftMatchItems
        End Get
        Set(ByVal Value As LeftMatchItemCollection)
            Me._leftMatchItems = Value
        End Set
    End Property

    ''' <summary>
    ''' Fixed letters a to z from the collection's constructor, where position k names right row k.
    ''' They are not written to XML, so a loaded item gets the same letters again from the field
    ''' initialiser.
    ''' </summary>
    Private _itemIndexes As New MyItemIndexCollection
    Friend Property ItemIndexes() As MyItemIndexCollection
        Get
            ItemIndexes = Me._itemIndexes
        End Get
        Set(ByVal Value As MyItemIndexCollection)
            Me._itemIndexes = Value
        End Set
    End Property

    Private _rightMatchItems As New RightMatchItemCollection
    Friend Property RightMatchItems() As RightMatchItemCollection
        Get
            RightMatchItems = Me._rightMatchItems
        End Get
        Set(ByVal Value As RightMatchItemCollection)
            Me._rightMatchItems = Value
        End Set
    End Property

    ''' <summary>
    ''' Row i holds the letter of the right row that answers left row i, so "c" points at right row
    ''' 2.
    ''' </summary>
    Private _matchIndexes As New MatchIndexCollection
    Friend Property MatchIndexes() As MatchIndexCollection
        Get
            MatchIndexes = Me._matchIndexes
        End Get
        Set(ByVal Value As MatchIndexCollection)
            Me._matchIndexes = Value
        End Set
    End Property

    Public Sub New()
        MyType = "Matching"
    End Sub

    ''' <summary>
    ''' Writes one Matching element holding the property attributes, then the left, right and match
    ''' collections and the stem spans as children. ReadProperties reads them back in this same
    ''' order, so the two must change together. A Nothing writer is returned unchanged.
    ''' </summary>
    Public Overrides Function WriteProperties(ByVal writer As XmlTextWriter) As XmlTextWriter
        If writer IsNot Nothing Then
            'start the element using namespace
            writer.WriteStartElement("Matching", "http://www.zallalor.com")

            'write properties to attributes
            writer = XmlUtilities.WriteProperties(writer, Me, String.Empty)

            'write objects in collections
            writer = Me.LeftMatchItems.WriteProperties(writer)
            writer = Me.RightMatchItems.WriteProperties(writer)
            writer = Me.MatchIndexes.WriteProperties(writer)
            writer = TextSpans1.WriteProperties(writer, "TextSpans1")

            'end element
            writer.WriteEndElement()
        End If

        Return writer
    End Function

    ''' <summary>
    ''' Attributes are read through a clone so the iterator position is left for the collection
    ''' readers that follow.
    ''' </summary>
    Public Overrides Sub ReadProperties(ByVal iterator As System.Xml.XPath.XPathNodeIterator)
        'read properties from attributes
        XmlUtilities.ReadProperties(iterator.Clone(), Me)

        ' Order must follow WriteProperties: left, right, match letters, then stem spans.
        LeftMatchItems.ReadProperties(iterator)
        RightMatchItems.ReadProperties(iterator)
        MatchIndexes.ReadProperties(iterator)
        TextSpans1.ReadProperties(iterator, "TextSpans1")
        ' Characters are derived from the loaded spans rather than read, so the two always agree.
        TextCharacters1 = RichTextUtilities.RichTextSpansToCharacters(TextSpans1)
    End Sub

    ''' <summary>
    ''' Imports the V2 layout. Item attributes are Text, Marks and IsActive. Each child of
    ''' MatchItems carries left text, match index and right text as its first three attributes, in
    ''' that order. QuestionImage is optional and base64. Plain legacy text becomes RTF in the given
    ''' font and colour, and spans and characters are built from that RTF.
    ''' </summary>
    Public Overrides Sub OpenLegacyV2(ByVal iterator As System.Xml.XPath.XPathNodeIterator, ByVal textFont As Font, ByVal textColor As Color)
        Dim itemNumber As Integer = 0

        'define local vars used to import old items
        Dim tempLeftMatchItem As LeftMatchItem
        Dim tempMatchIndex As MatchIndex
        Dim tempIntegerIndex As Integer
        Dim tempRightMatchItem As RightMatchItem

        Dim nodeName As String = String.Empty
        Dim newIterator As XPathNodeIterator

        If iterator.Current.HasAttributes Then
            newIterator = iterator.Current.SelectChildren(XPathNodeType.Element)

            newIterator.Current.MoveToFirstAttribute()
            Do While newIterator.Current.MoveToNextAttribute
                Select Case newIterator.Current.Name
                    Case "Text"
                        Me.TextString1 = newIterator.Current.Value
                        Me.TextRtf1 = RichTextUtilities.LegacyTextToRtf(Me.TextString1, textFont, textColor)
                        Me.TextSpans1 = New RichTextSpanCollection(Me.TextRtf1)
                        Me.TextCharacters1 = RichTextUtilities.RichTextSpansToCharacters(Me.TextSpans1)
                    Case "Marks"
                        Me.MarksValue = newIterator.Current.Value
                    Case "IsActive"
                        Me.IsActive = Boolean.Parse(newIterator.Current.Value)
                End Select
            Loop   'end Do
        End If
        '*****************************************************************

        If iterator.Current.HasChildren = True Then
            Do While iterator.MoveNext()
                nodeName = iterator.Current.Name

                Select Case nodeName
                    Case "MatchItems"
                        'select a node set using the child axis of XPath
                        newIterator = iterator.Current.SelectChildren(XPathNodeType.Element)

                        Do While newIterator.MoveNext()
                            newIterator.Current.MoveToFirstAttribute()
                            'get the image
                            tempLeftMatchItem = New LeftMatchItem
                            tempLeftMatchItem.TextString = newIterator.Current.Value
                            tempLeftMatchItem.TextRtf = RichTextUtilities.LegacyTextToRtf(tempLeftMatchItem.TextString, textFont, textColor)
                            tempLeftMatchItem.TextSpans = New RichTextSpanCollection(tempLeftMatchItem.TextRtf)
                            tempLeftMatchItem.TextCharacters = RichTextUtilities.RichTextSpansToCharacters(tempLeftMatchItem.TextSpans)
                            Me.LeftMatchItems.Add(tempLeftMatchItem)

                            'get the index
                            newIterator.Current.MoveToNextAttribute()
                            tempMatchIndex = New MatchIndex
                            ' Numeric indexes are turned into letters by GetLetterForNumber, and
                            ' anything else is kept as written.
                            If Integer.TryParse(newIterator.Current.Value, tempIntegerIndex) = True Then
                                tempMatchIndex.Index = StringUtilities.GetLetterForNumber(tempIntegerIndex)
                            Else
                                tempMatchIndex.Index = newIterator.Current.Value
                            End If
                            Me.MatchIndexes.Add(tempMatchIndex)

                            'get the text
                            newIterator.Current.MoveToNextAttribute()
                            tempRightMatchItem = New RightMatchItem
                            tempRightMatchItem.TextString = newIterator.Current.Value
                            tempRightMatchItem.TextRtf = RichTextUtilities.LegacyTextToRtf(tempRightMatchItem.TextString, textFont, textColor)
                            tempRightMatchItem.TextSpans = New RichTextSpanCollection(tempRightMatchItem.TextRtf)
                            tempRightMatchItem.TextCharacters = RichTextUtilities.RichTextSpansToCharacters(tempRightMatchItem.TextSpans)
                            Me.RightMatchItems.Add(tempRightMatchItem)

                            ' Step back from the attribute to the row element before the next
                            ' MoveNext.
                            newIterator.Current.MoveToParent()
                            itemNumber += 1
                        Loop
                    Case "QuestionImage"
                        Me.PictureImage = ImageUtilities.ImageFromBase64String(iterator.Current.Value)
                End Select
            Loop
        End If
    End Sub

    ''' <summary>
    ''' V1 files hold no matching items, so there is nothing to import.
    ''' </summary>
    Public Overrides Sub OpenLegacyV1(ByVal iterator As System.Xml.XPath.XPathNodeIterator, ByVal textFont As System.Drawing.Font, ByVal textColor As System.Drawing.Color)
        'do nothing because matching was added in V2
    End Sub

    ''' <summary>
    ''' Rebuilds the item from the editor form. Anything other than a UItemMatching makes CType
    ''' throw InvalidCastException, and the item is then left untouched.
    ''' </summary>
    Public Overrides Sub Update(ByVal objUTestItem As UTestItem)
        'Exit the sub if the parameter is not an ItemMatching 
        'we exit silently because this will generate so many errors
        'in trying to catch it up, that it would be useless to document
        'the goings on.
        Dim uItemMatching As UItemMatching = Nothing
        Try
            uItemMatching = CType(objUTestItem, UItemMatching)
        Catch ex As InvalidCastException
            Return
        End Try

        Me.ShowMore = objUTestItem.ShowMore

        'add item text
        Me.TextRtf1 = uItemMatching.TextQuestion.Rtf
        Me.TextString1 = uItemMatching.TextQuestion.Text
        Me.TextSpans1 = New RichTextSpanCollection(Me.TextRtf1)
        Me.TextCharacters1 = RichTextUtilities.RichTextSpansToCharacters(Me.TextSpans1)

        'add marks value
        Me.MarksValue = uItemMatching.TextMarks.Text
        ' This is an exact string test, so only "0" marks a sample, not "0.0" or " 0".
        If Me.MarksValue = "0" Then
            Me.IsSample = True
        Else
            Me.IsSample = False
        End If

        'add category
        Me.Category = uItemMatching.TextCategory.Text

        'add level
        Me.Level = uItemMatching.TextLevel.Text

        Dim leftControlsArray As RichTextBoxControl() = uItemMatching.GetLeftColumnArray
        Dim rightControlsArray As RichTextBoxControl() = uItemMatching.GetRightColumnArray
        Dim lettersControlsArray As Label() = uItemMatching.GetMatchIndexArray

        'create the MatchList
        Dim tempLeftMatchItem As LeftMatchItem
        Dim tempMatchIndex As MatchIndex
        Dim tempRightMatchItem As RightMatchItem

        ' Columns are rebuilt from scratch, so rows removed on the form do not survive.
        Me.LeftMatchItems.Clear()
        Me.RightMatchItems.Clear()
        Me.MatchIndexes.Clear()

        Dim i As Integer
        Dim keptRows As New List(Of Integer)
        For i = 0 To rightControlsArray.Length - 1
            ' A row is kept when its right box has non-blank text or it has an image. Left text
            ' alone does not keep a row. Kept rows are packed: with form rows 0 to 3 and row 1
            ' blank, the items come from form rows 0, 2 and 3.
            If (CType(rightControlsArray(i), AYTRichTextBox).Text.Trim = String.Empty AndAlso uItemMatching.ItemImages(i).Image Is Nothing) = False Then
                keptRows.Add(i)
                tempLeftMatchItem = New LeftMatchItem
                tempLeftMatchItem.TextString = CType(leftControlsArray(i), AYTRichTextBox).Text
                tempLeftMatchItem.TextRtf = leftControlsArray(i).Rtf
                tempLeftMatchItem.TextSpans = New RichTextSpanCollection(tempLeftMatchItem.TextRtf)
                tempLeftMatchItem.TextCharacters = RichTextUtilities.RichTextSpansToCharacters(tempLeftMatchItem.TextSpans)
                Me.LeftMatchItems.Add(tempLeftMatchItem)

                tempRightMatchItem = New RightMatchItem
                tempRightMatchItem.TextString = CType(rightControlsArray(i), AYTRichTextBox).Text
                tempRightMatchItem.TextRtf = rightControlsArray(i).Rtf
                tempRightMatchItem.TextSpans = New RichTextSpanCollection(tempRightMatchItem.TextRtf)
                tempRightMatchItem.TextCharacters = RichTextUtilities.RichTextSpansToCharacters(tempRightMatchItem.TextSpans)
                If uItemMatching.ItemImages(i).Image IsNot Nothing Then
                    tempRightMatchItem.Image = ImageUtilities.GetClonedImage(uItemMatching.ItemImages(i).Image)
                Else
                    tempRightMatchItem.Image = Nothing
                End If
                Me.RightMatchItems.Add(tempRightMatchItem)

                tempMatchIndex = New MatchIndex
                tempMatchIndex.Index = lettersControlsArray(i).Text
                Me.MatchIndexes.Add(tempMatchIndex)
            End If
        Next

        ' A letter names a form row of the right column; with the rows packed, it is moved to the
        ' packed place of that row, so "d" becomes "c" when row c was blank.
        Const letters As String = "abcdefghijklmnopqrstuvwxyz"
        For Each matchLetter As MatchIndex In Me.MatchIndexes
            Dim formRow As Integer = -1
            If matchLetter.Index.Trim.Length = 1 Then formRow = letters.IndexOf(matchLetter.Index.Trim)
            Dim packedRow As Integer = keptRows.IndexOf(formRow)
            If packedRow >= 0 Then matchLetter.Index = letters(packedRow)
        Next

        'add image
        If uItemMatching.QuestionImage IsNot Nothing Then
            Me.PictureImage = ImageUtilities.GetClonedImage(uItemMatching.QuestionImage)
        Else
            Me.PictureImage = Nothing
        End If

        'add PictureAlignment
        Me.PictureAlignment = uItemMatching.ComboBoxAlignment.Text

        'add KeepTogether
        Me.KeepTogether = uItemMatching.CheckBoxKeepTogether.Checked
    End Sub

    'this routine is called prior to spell checking
    Public Overrides Function PreSpellCheck() As Boolean
        'Return true if we have found a word to replace
        'this will stop further spell checking until the replacement
        'is made.

        'check the text
        If SpellingUtilities.PreSpellCheck(Me.TextString1) = True Then
            Return True
        End If

        'check the left items
        Dim i As Integer
        For i = 0 To Me.LeftMatchItems.Count - 1
            If SpellingUtilities.PreSpellCheck(Me.LeftMatchItems(i).TextString) = True Then
                Return True
            End If
        Next

        'check the right items
        For i = 0 To Me.RightMatchItems.Count - 1
            If SpellingUtilities.PreSpellCheck(Me.RightMatchItems(i).TextString) = True Then
                Return True
            End If
        Next

        'if we get this far, there is no bad speling
        Return False
    End Function

    Public Overrides Function PreSearch(ByVal searchValue As String, ByVal searchOptions As RichTextBoxFinds) As Boolean
        'Return true if we have found a match
        'this will stop further searching until the replacement
        'is made.

        'check the text
        If StringUtilities.PreSearch(searchValue, searchOptions, Me.TextString1) = True Then
            Return True
        End If

        'check the left column
        Dim i As Integer
        For i = 0 To Me.LeftMatchItems.Count - 1
            If StringUtilities.PreSearch(searchValue, searchOptions, Me.LeftMatchItems(i).TextString) = True Then
                Return True
            End If
        Next

        'check the right column
        For i = 0 To Me.RightMatchItems.Count - 1
            If StringUtilities.PreSearch(searchValue, searchOptions, Me.RightMatchItems(i).TextString) = True Then
                Return True
            End If
        Next

        'if we get this far, there is not search criteria
        Return False
    End Function

    Public Overrides Function ReplaceAll(ByVal searchValue As String, ByVal replaceValue As String, ByVal searchOptions As System.Windows.Forms.RichTextBoxFinds) As Integer
        'declare variables
        Dim replacements As Integer
        Dim replacementInfo As New ReplacementInfo

        'replace T	ext String
        Try
            replacementInfo = StringUtilities.ReplaceAll(searchValue, replaceValue, searchOptions, Me.TextRtf1)
            Me.TextRtf1 = replacementInfo.RtfString
            Me.TextString1 = replacementInfo.Text
            replacements += replacementInfo.NumberOfReplacements

            Dim i As Integer
            For i = 0 To Me.LeftMatchItems.Count - 1
                replacementInfo = StringUtilities.ReplaceAll(searchValue, replaceValue, searchOptions, Me.LeftMatchItems(i).TextRtf)
                Me.LeftMatchItems(i).TextRtf = replacementInfo.RtfString
                Me.LeftMatchItems(i).TextString = replacementInfo.Text
                replacements += replacementInfo.NumberOfReplacements
            Next
            For i = 0 To Me.RightMatchItems.Count - 1
                replacementInfo = StringUtilities.ReplaceAll(searchValue, replaceValue, searchOptions, Me.RightMatchItems(i).TextRtf)
                Me.RightMatchItems(i).TextRtf = replacementInfo.RtfString
                Me.RightMatchItems(i).TextString = replacementInfo.Text
                replacements += replacementInfo.NumberOfReplacements
            Next

            'return number of replacements
            Return replacements
        Finally
            replacementInfo = Nothing
        End Try

    End Function

    ''' <summary>
    ''' Shuffles the answer column and rewrites MatchIndexes so each left row still points at its
    ''' own answer. Right row k is named by ItemIndexes(k), so there are at most 26 rows, matching
    ''' the 26-slot arrays below.
    ''' </summary>
    Public Overrides Sub Randomize()
        'create variables
        Dim i As Integer
        Dim tempListBox As New ListBox
        Dim tempMatchColumn As RandomMatchingItem

        'loop setup
        Dim itemIndex As String = String.Empty
        Dim matchIndex As String = String.Empty

        'create arrays temporary arrays to hold the match column
        Dim keepColumnRtf(25) As String
        Dim keepImage(25) As Image

        'put contents of right column into array
        For i = 0 To Me.RightMatchItems.Count - 1
            keepColumnRtf(i) = Me.RightMatchItems(i).TextRtf
            keepImage(i) = Me.RightMatchItems(i).Image
        Next i
        ' First pass: row i takes the RTF and image of the row whose letter is MatchIndexes(i).
        ' For example, MatchIndexes(0) = "c" moves old row 2 into row 0, so afterwards left row
        ' i's answer sits in right row i.
        For i = 0 To Me.RightMatchItems.Count - 1
            'get the matchIndex of the current ItemMatch item
            matchIndex = MatchIndexes(i).Index

            'now search for matchIndex in Property ItemIndexes()
            For k As Integer = 0 To Me.ItemIndexes.Count - 1
                itemIndex = Me.ItemIndexes(k).Value

                'now diaply the right match items in the correct 
                'Match-Index order by looking for a match between
                'the LinkTag and itemIndex when found move the
                'contents of the Rich Textbox for the RightMatchItem
                'to the correct control.  This works because the
                'control cannot be randomized only the contents placed
                'in the control.
                If matchIndex = itemIndex Then
                    'populate the right column Boxes with their contents and color
                    Me.RightMatchItems(i).TextRtf = keepColumnRtf(k)
                    Me.RightMatchItems(i).Image = keepImage(k)
                    Exit For
                End If
            Next k
        Next i

        'now randomize
        For i = 0 To Me.RightMatchItems.Count - 1
            ' Rows with no text and no image stay out of the shuffle. Each kept row is tagged with
            ' its own letter, which after the first pass is also the letter of the left row it
            ' answers.
            If (Me.RightMatchItems(i).TextString.Trim = String.Empty AndAlso Me.RightMatchItems(i).Image Is Nothing) = False Then
                tempMatchColumn = New RandomMatchingItem
                tempMatchColumn.RichRightMatchItem = Me.RightMatchItems(i).TextRtf
                tempMatchColumn.Match = Me.ItemIndexes(i).Value
                tempMatchColumn.Image = Me.RightMatchItems(i).Image

                'add item to list
                tempListBox.Items.Add(tempMatchColumn)
            End If
        Next
        ' Only the item order of the returned list is used.
        tempListBox = Utilities.RandomizeObjects(tempListBox)

        'put new order back into right match column
        For i = 0 To tempListBox.Items.Count - 1
            tempMatchColumn = CType(tempListBox.Items(i), RandomMatchingItem)
            Me.RightMatchItems(i).TextRtf = tempMatchColumn.RichRightMatchItem
            Me.RightMatchItems(i).TextSpans = New RichTextSpanCollection(Me.RightMatchItems(i).TextRtf)
            Me.RightMatchItems(i).TextCharacters = RichTextUtilities.RichTextSpansToCharacters(Me.RightMatchItems(i).TextSpans)
            Me.RightMatchItems(i).Image = tempMatchColumn.Image

            'and put randomized match indexes back in order
            For i2 As Integer = 0 To Me.ItemIndexes.Count - 1
                If Me.ItemIndexes(i2).Value = tempMatchColumn.Match Then
                    Me.MatchIndexes(i2).Index = Me.ItemIndexes(i).Value
                    Exit For
                End If
            Next
        Next

        'dispose of items
        tempListBox = Nothing
    End Sub

    ''' <summary>
    ''' The base call handles the stem. Column items change only when the Questions option is set.
    ''' Spans are changed first, then RTF and characters are regenerated from them, so all three
    ''' stay in step.
    ''' </summary>
    Public Overrides Sub ApplyFontChangeToText(ByVal applyChangeTo As FormatChangeInfo, ByVal newFont As System.Drawing.Font, ByVal newColor As Color)
        'apply change to main item and cursor position for the item
        MyBase.ApplyFontChangeToText(applyChangeTo, newFont, newColor)

        If applyChangeTo.Questions = True Then
            'apply to left column
            For Each leftMatchItem As LeftMatchItem In Me.LeftMatchItems
                'apply formatting to spans
                leftMatchItem.TextSpans.ApplyFontChange(applyChangeTo, newFont, newColor)

                'apply spans to rtf
                leftMatchItem.TextRtf = RichTextUtilities.TextSpansToRtf(leftMatchItem.TextSpans)

                'update TextCharacters to match spans
                leftMatchItem.TextCharacters = RichTextUtilities.RichTextSpansToCharacters(leftMatchItem.TextSpans)
            Next

            'apply to right column
            For Each rightMatchItem As RightMatchItem In Me.RightMatchItems
                'apply formatting to spans
                rightMatchItem.TextSpans.ApplyFontChange(applyChangeTo, newFont, newColor)

                'apply spans to rtf
                rightMatchItem.TextRtf = RichTextUtilities.TextSpansToRtf(rightMatchItem.TextSpans)

                'update TextCharacters to match spans
                rightMatchItem.TextCharacters = RichTextUtilities.RichTextSpansToCharacters(rightMatchItem.TextSpans)
            Next
        End If

    End Sub

    ''' <summary>
    ''' Returns "Yes" when the stem or any right-column item has a picture, else "No", and stores
    ''' the result in HasPicture. Left items are not checked.
    ''' </summary>
    Public Overrides Function ItemHasPicture() As String
        Dim hasPictureModel As String = "No"
        If Me.PictureImage Is Nothing = False Then
            hasPictureModel = "Yes"
        End If

        For Each rightMatchItem As RightMatchItem In Me.RightMatchItems
            If Not rightMatchItem.Image Is Nothing Then
                hasPictureModel = "Yes"
            End If
        Next

        Me.HasPicture = hasPictureModel

        Return hasPictureModel
    End Function

    ''' <summary>
    ''' MemberwiseClone shares every reference field, so the stem text and all four collections are
    ''' replaced by their own clones to keep edits to the copy out of the original.
    ''' </summary>
    Public Overrides Function Clone() As Object
        Dim newItemMatching As ItemMatching = CType(Me.MemberwiseClone(), ItemMatching)

        'add value type properties manually
        newItemMatching.TextCharacters1 = CType(Me.TextCharacters1.Clone(), RichTextCharacterCollection)
        newItemMatching.TextSpans1 = CType(Me.TextSpans1.Clone(), RichTextSpanCollection)
        newItemMatching.LeftMatchItems = CType(Me.LeftMatchItems.Clone(), LeftMatchItemCollection)
        newItemMatching.RightMatchItems = CType(Me.RightMatchItems.Clone(), RightMatchItemCollection)
        newItemMatching.ItemIndexes = CType(Me.ItemIndexes.Clone(), MyItemIndexCollection)
        newItemMatching.MatchIndexes = CType(Me.MatchIndexes.Clone(), MatchIndexCollection)

        'return new item matching
        Return newItemMatching
    End Function

#Region " IDisposable Support "
    'implement dispose to release resources
    'do not make changes to this Dispose Sub. Put any special disposal code in 
    'Protected Overrides Sub Dispose(ByVal disposing As Boolean) instead.
    Private disposedValue As Boolean     'To detect redundant calls

    ''' <summary>
    ''' The four owned collections and then the base are disposed only on the first call with
    ''' disposing True.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
                'add code here to release the object references
                'Example: components.Dispose()
                If Me._leftMatchItems IsNot Nothing Then
                    Me._leftMatchItems.Dispose()
                End If
                If Me._rightMatchItems IsNot Nothing Then
                    Me._rightMatchItems.Dispose()
                End If
                If Me._matchIndexes IsNot Nothing Then
                    Me._matchIndexes.Dispose()
                End If
                If Me._itemIndexes IsNot Nothing Then
                    Me._itemIndexes.Dispose()
                End If

                'now dispose of the base class
                MyBase.Dispose(disposing)
            End If

            'add code here to release the unmanaged resources
            'Example: window.Close()
        End If
        ' This is set even when disposing is False, so a later Dispose(True) no longer releases
        ' the collections.
        Me.disposedValue = True
    End Sub
    'End of "do not make changes to this Dispose Sub. Put any special disposal code in "
#End Region
End Class

End Namespace
