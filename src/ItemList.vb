' Represents a test question whose answer is a list of rich-text entries, held in a
' ListItemCollection beside the question text inherited from TestQuestionItem. Content arrives
' three ways: from the current XML format through ReadProperties, from an older format through
' OpenLegacyV2, and from an editor control through Update. WriteProperties writes the current
' format back out. Each path that sets an RTF string also rebuilds the matching span and character
' collections from it, so the representations stay in step. Search, spell-check pre-checks,
' replace-all and font changes each handle the question text first and then every list entry in
' index order.
Imports System.ComponentModel
Imports System.Xml
Imports System.Xml.XPath
Imports ZallaLor.AYTRichTextBoxPrintControl

Namespace ZallaLor.ValraVo

''' <summary>
''' The item owns its entry collection: Clone gives a copy its own collection, and Dispose disposes
''' it.
''' </summary>
<Serializable()> _
Public Class ItemList
    Inherits TestQuestionItem

#Region " Private Variables "

    ''' <summary>
    ''' Backing store for ListItems. It is created in the constructor, replaced on the copy by
    ''' Clone, and disposed in Dispose.
    ''' </summary>
    Private _listItems As ListItemCollection

#End Region

#Region " Public Properties "

    Friend Property ListItems() As ListItemCollection
        Get
            Return Me._listItems
        End Get
        Set(ByVal value As ListItemCollection)
            Me._listItems = value
        End Set
    End Property

#End Region

#Region " New "

    Public Sub New()
        MyBase.new()
        ' The collection is created here so the read, update and search paths can use ListItems
        ' without a null check.
        Me.ListItems = New ListItemCollection
        Me.MyType = "List"
    End Sub

#End Region

#Region " File I/O "

    Public Overrides Function WriteProperties( _
                            ByVal writer As System.Xml.XmlTextWriter) _
                            As System.Xml.XmlTextWriter

        ' When writer is Nothing, nothing is written and Nothing is returned to the caller.
        If Not writer Is Nothing Then
            ' Inside the List element the order is the item's own properties, then the ListItems
            ' block, then TextSpans1. ReadProperties looks these blocks up by the same names, so
            ' renaming one side breaks loading.
            writer.WriteStartElement("List", "http://www.testbuilder.example")

            writer = XmlUtilities.WriteProperties(writer, Me, String.Empty)

            writer = Me.ListItems.WriteProperties(writer, "ListItems")

            writer = Me.TextSpans1.WriteProperties(writer, "TextSpans1")

            writer.WriteEndElement()
        End If

        Return writer

    End Function

    Public Overrides Sub ReadProperties(ByVal iterator As System.Xml.XPath.XPathNodeIterator)

        ' Scalar properties are filled from the current node before the named collection blocks
        ' are read.
        XmlUtilities.ReadProperties(iterator, Me)

        Me.ListItems.ReadProperties(iterator, "ListItems")

        Me.TextSpans1.ReadProperties(iterator, "TextSpans1")

        ' Characters are rebuilt from the spans just loaded, so they match the stored formatting
        ' rather than any earlier state.
        Me.TextCharacters1 = RichTextUtilities.RichTextSpansToCharacters(Me.TextSpans1)

    End Sub

    ''' <summary>
    ''' Loads the older format. Question text, marks and the active flag come from attributes, and
    ''' the text is turned into RTF with the supplied font and colour. List entries and a base64
    ''' picture come from child nodes.
    ''' </summary>
    Public Overrides Sub OpenLegacyV2(ByVal iterator As XPathNodeIterator, _
                                    ByVal textFont As Font, _
                                    ByVal textColor As Color)

        Dim intRowCounter As Integer = 0
        Dim ChildString As String = String.Empty
        Dim myListItem As ListItem
        Dim myListItemIterator As XPathNodeIterator
        Dim AttributeString As String
        Dim myPromptIterator As XPathNodeIterator

        ' read the attributes
        If iterator.Current.HasAttributes Then
            myPromptIterator = iterator.Current.SelectChildren(XPathNodeType.Element)
            myPromptIterator.Current.MoveToFirstAttribute()
            Do While myPromptIterator.Current.MoveToNextAttribute
                AttributeString = myPromptIterator.Current.Name
                Select Case AttributeString
                    Case "Text"
                        Me.TextString1 = myPromptIterator.Current.Value
                        ' Legacy text is plain, so RTF is built from textFont and textColor first,
                        ' and then spans and characters are derived from that RTF in turn.
                        Me.TextRtf1 = RichTextUtilities.LegacyTextToRtf(Me.TextString1, textFont, textColor)
                        Me.TextSpans1 = New RichTextSpanCollection(Me.TextRtf1)
                        Me.TextCharacters1 = RichTextUtilities.RichTextSpansToCharacters(Me.TextSpans1)

                    Case "Marks"
                        Me.MarksValue = myPromptIterator.Current.Value

                    Case "IsActive"
                        ' Boolean.Parse accepts only True or False, in any case and with
                        ' surrounding spaces allowed. Anything else throws FormatException, which
                        ' aborts the load.
                        Me.IsActive = Boolean.Parse(myPromptIterator.Current.Value)

                    ' Unrecognised attributes are ignored.
                    Case Else

                End Select
            Loop

        End If

        ' read the child nodes
        If iterator.Current.HasChildren Then
            ' This advances the caller's own iterator, so when the method returns the iterator is
            ' positioned past the last node visited.
            While iterator.MoveNext
                ChildString = iterator.Current.Name
                Select Case ChildString
                    Case "ListItems"
                        ' Each element under ListItems becomes one entry, in document order. It is
                        ' appended to whatever ListItems already holds.
                        myListItemIterator = iterator.Current.SelectChildren(XPathNodeType.Element)
                        Do While myListItemIterator.MoveNext
                            ' read the attributes for the list item
                            myListItemIterator.Current.MoveToFirstAttribute()

                            myListItem = New ListItem
                            ' After MoveToFirstAttribute the navigator sits on the first
                            ' attribute, so Value is that attribute's text.
                            myListItem.TextString = myListItemIterator.Current.Value
                            myListItem.TextRtf = RichTextUtilities.LegacyTextToRtf(myListItem.TextString, textFont, textColor)
                            myListItem.TextSpans = New RichTextSpanCollection(myListItem.TextRtf)

                            myListItem.TextCharacters = RichTextUtilities.RichTextSpansToCharacters(myListItem.TextSpans)
                            Me.ListItems.Add(myListItem)

                            ' Returns the navigator from the attribute to its element, so the next
                            ' MoveNext steps to the following sibling entry.
                            myListItemIterator.Current.MoveToParent()
                            intRowCounter += 1
                        Loop

                    Case "QuestionImage"
                        ' The picture node's text is decoded as base64 image data.
                        Me.PictureImage = ImageUtilities.ImageFromBase64String(iterator.Current.Value)

                    Case Else

                End Select
            End While
        End If

    End Sub

#End Region

#Region " Update Item "

    ''' <summary>
    ''' Copies the editor's contents into this item. If the control is not a UItemList, the cast
    ''' fails and the item is left unchanged.
    ''' </summary>
    Public Overrides Sub Update(ByVal objUTestItem As UTestItem)

        Dim DataGrid As UItemList

        Try
            DataGrid = CType(objUTestItem, UItemList)
        Catch ex As InvalidCastException
            Exit Sub
        End Try

        Dim myListItem As ListItem
        Dim textBoxItemsArray() As RichTextBoxControl
        Dim intIndex As Integer

        ' update this instance's variables with db values
        Me.ShowMore = objUTestItem.ShowMore
        Me.TextRtf1 = DataGrid.TextQuestion.Rtf
        Me.TextString1 = DataGrid.TextQuestion.Text
        Me.TextSpans1 = New RichTextSpanCollection(Me.TextRtf1)
        Me.TextCharacters1 = RichTextUtilities.RichTextSpansToCharacters(Me.TextSpans1)
        Me.MarksValue = DataGrid.TextMarks.Text
        ' Only a marks value of 0 makes the item a sample; for example, 0 gives True and 5 gives
        ' False.
        If Me.MarksValue = "0" Then
            Me.IsSample = True
        Else
            Me.IsSample = False
        End If

        Me.Category = DataGrid.TextCategory.Text
        Me.Level = DataGrid.TextLevel.Text
        ' save the datagrid items to the itemlist collection
        textBoxItemsArray = DataGrid.GetTextBoxItemsArray()

        ' The list is rebuilt from scratch, so entries deleted in the editor do not survive.
        Me.ListItems.Clear()

        For intIndex = 0 To textBoxItemsArray.Length - 1
            ' Rows whose text is empty or only whitespace are dropped, which compacts the saved
            ' list: rows A, blank, B become two entries. Non-blank text is stored untrimmed.
            If textBoxItemsArray(intIndex).Text.Trim <> String.Empty Then
                myListItem = New ListItem
                myListItem.TextString = textBoxItemsArray(intIndex).Text
                myListItem.TextRtf = textBoxItemsArray(intIndex).Rtf
                ' Spans come from the row's RTF and characters from those spans, the same chain
                ' used for the question text above.
                myListItem.TextSpans = New RichTextSpanCollection(textBoxItemsArray(intIndex).Rtf)
                myListItem.TextCharacters = RichTextUtilities.RichTextSpansToCharacters(myListItem.TextSpans)
                Me.ListItems.Add(myListItem)
            End If
        Next

        ' set the picture
        If DataGrid.QuestionImage Is Nothing Then
            Me.PictureImage = Nothing
        Else
            ' Stores the result of GetClonedImage rather than the control's own image reference.
            Me.PictureImage = ImageUtilities.GetClonedImage(DataGrid.QuestionImage)
        End If
        Me.PictureAlignment = DataGrid.ComboBoxAlignment.Text
        Me.KeepTogether = DataGrid.CheckBoxKeepTogether.Checked

    End Sub

#End Region

    ''' <summary>
    ''' Returns True as soon as the question text or any list entry passes the pre-check, stopping
    ''' at the first hit. It returns False only when none does. With no entries, the question text
    ''' alone decides.
    ''' </summary>
    Public Overrides Function PreSpellCheck() As Boolean
        If SpellingUtilities.PreSpellCheck(Me.TextString1) Then
            Return True
        Else
            Dim intIndex As Integer
            For intIndex = 0 To Me.ListItems.Count - 1
                If SpellingUtilities.PreSpellCheck(Me.ListItems(intIndex).TextString) Then
                    Return True
                End If
            Next
            Return False
        End If
    End Function

    ''' <summary>
    ''' Uses the same short-circuit order as PreSpellCheck: the question text first, then the
    ''' entries by index.
    ''' </summary>
    Public Overrides Function PreSearch(ByVal searchValue As String, ByVal searchOptions As System.Windows.Forms.RichTextBoxFinds) As Boolean
        If StringUtilities.PreSearch(searchValue, searchOptions, Me.TextString1) Then
            Return True
        Else
            Dim intIndex As Integer
            For intIndex = 0 To Me.ListItems.Count - 1
                If StringUtilities.PreSearch(searchValue, searchOptions, Me.ListItems(intIndex).TextString) Then
                    Return True
                End If
            Next
            Return False
        End If
    End Function

    ''' <summary>
    ''' Runs the replacement on the RTF of the question and of each entry, storing back both the new
    ''' RTF and the plain text. The counts are summed: 2 in the question plus 1 and 3 in two entries
    ''' returns 6.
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
            Dim intIndex As Integer
            For intIndex = 0 To Me.ListItems.Count - 1
                myRtfInfo = StringUtilities.ReplaceAll(searchValue, replaceValue, searchOptions, Me.ListItems(intIndex).TextRtf)
                Me.ListItems(intIndex).TextRtf = myRtfInfo.RtfString
                Me.ListItems(intIndex).TextString = myRtfInfo.Text
                ReplacementOccurences += myRtfInfo.NumberOfReplacements
            Next

            Return ReplacementOccurences

        Finally
            ' This only clears the local reference and does not affect the returned count.
            myRtfInfo = Nothing
        End Try

    End Function

#Region " Set Itests Properties "

    ''' <summary>
    ''' The base call handles the question text, and each entry is then changed the same way.
    ''' </summary>
    Public Overrides Sub ApplyFontChangeToText(ByVal applyChangeTo As FormatChangeInfo, ByVal newFont As System.Drawing.Font, ByVal newColor As Color)

        Dim myListItem As ListItem

        MyBase.ApplyFontChangeToText(applyChangeTo, newFont, newColor)

        ' Spans are changed first because both RTF and characters are regenerated from them.
        ' Reversing the order would store the old formatting.
        For Each myListItem In Me.ListItems
            ' do the text spans first
            myListItem.TextSpans.ApplyFontChange(applyChangeTo, newFont, newColor)
            ' syncronize the character, properties, text
            myListItem.TextRtf = RichTextUtilities.TextSpansToRtf(myListItem.TextSpans)
            myListItem.TextCharacters = RichTextUtilities.RichTextSpansToCharacters(myListItem.TextSpans)
        Next

    End Sub

#End Region

#Region " Item has Picture "

    ''' <summary>
    ''' Also caches the result in HasPicture, so HasPicture reflects the picture only after this
    ''' runs.
    ''' </summary>
    Public Overrides Function ItemHasPicture() As String

        Dim strHasPicture As String = "No"

        If Not Me.PictureImage Is Nothing Then
            strHasPicture = "Yes"
        End If

        Me.HasPicture = strHasPicture

        Return strHasPicture

    End Function

#End Region

#Region " Clone Item "

    ''' <summary>
    ''' MemberwiseClone copies every field by reference. The text collections and the entry list are
    ''' therefore replaced with their own clones, so edits on the copy do not reach the original.
    ''' Other reference fields, such as the picture, stay shared.
    ''' </summary>
    Public Overrides Function Clone() As Object

        Dim newTestItem As ItemList

        ' first, create a new test item
        newTestItem = DirectCast(MyClass.MemberwiseClone, ItemList)
        newTestItem.TextCharacters1 = DirectCast(Me.TextCharacters1.Clone, RichTextCharacterCollection)
        newTestItem.TextSpans1 = DirectCast(Me.TextSpans1.Clone, RichTextSpanCollection)
        newTestItem.ListItems = DirectCast(Me.ListItems.Clone, ListItemCollection)

        Return newTestItem

    End Function

#End Region

#Region "IDisposable Support"
    ''' <summary>
    ''' Set after the first Dispose call, so later calls do nothing.
    ''' </summary>
    Private disposedValue As Boolean     ' To detect redundant calls

    ' IDisposable
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then

                ' The entry collection is disposed before the base item, and only when disposing
                ' is True.
                If Not Me._listItems Is Nothing Then
                    Me._listItems.Dispose()
                End If

                MyBase.Dispose(disposing)
            End If

        End If
        Me.disposedValue = True
    End Sub

#End Region

End Class
End Namespace
