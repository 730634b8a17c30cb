' Represents a test question made of rows, each pairing a prompt with a list entry, held in two
' parallel ListItemCollections beside the inherited question text. The pairing is by position:
' index i in PromptItems belongs with index i in ListItems, and both ReadProperties and Update
' leave the two collections the same length. Content is loaded from XML, saved back with
' WriteProperties, or copied from an editor control by Update. Each RTF assignment is followed by
' rebuilding spans and characters from it. Search, pre-checks, replace-all and font changes act on
' the question text and ListItems.
Imports ZallaLor.AYTRichTextBoxPrintControl
Imports System.Xml
Imports System.Xml.XPath

Namespace ZallaLor.ValraVo

''' <summary>
''' The item owns both row collections: Clone gives a copy its own pair, and Dispose disposes both.
''' </summary>
<Serializable()> _
Public Class ItemListWithPrompts
    Inherits TestQuestionItem

#Region " Private Variables "

    ''' <summary>
    ''' Holds the prompt half of each row. The loading and update paths keep it at the same count as
    ''' _listItems.
    ''' </summary>
    Private _promptItems As ListItemCollection
    Private _listItems As ListItemCollection

#End Region

#Region " Public Properties "

    Friend Property PromptItems() As ListItemCollection
        Get
            Return Me._promptItems
        End Get
        Set(ByVal value As ListItemCollection)
            Me._promptItems = value
        End Set
    End Property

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
        MyBase.New()
        ' Both collections are created here so every path can index them without a null check.
        Me.PromptItems = New ListItemCollection
        Me.ListItems = New ListItemCollection
        Me.MyType = "List with Prompts"
    End Sub

#End Region

#Region " File I/O "

    Public Overrides Function WriteProperties( _
                            ByVal writer As System.Xml.XmlTextWriter) _
                            As System.Xml.XmlTextWriter

        ' When writer is Nothing, nothing is written and Nothing is returned.
        If Not writer Is Nothing Then
            ' Blocks are written inside a ListWithPrompts element in the order properties,
            ' PromptItems, ListItems, TextSpans1. ReadProperties finds them by these names.
            writer.WriteStartElement("ListWithPrompts", "http://www.testbuilder.example")

            writer = XmlUtilities.WriteProperties(writer, Me, String.Empty)

            writer = Me.PromptItems.WriteProperties(writer, "PromptItems")

            writer = Me.ListItems.WriteProperties(writer, "ListItems")

            writer = Me.TextSpans1.WriteProperties(writer, "TextSpans1")

            writer.WriteEndElement()
        End If

        Return writer

    End Function

    Public Overrides Sub ReadProperties(ByVal iterator As System.Xml.XPath.XPathNodeIterator)

        ' Scalar properties are read before the named blocks.
        XmlUtilities.ReadProperties(iterator, Me)

        Me.PromptItems.ReadProperties(iterator, "PromptItems")

        Me.ListItems.ReadProperties(iterator, "ListItems")

        Me.TextSpans1.ReadProperties(iterator, "TextSpans1")

        ' Characters are derived from the loaded spans so both describe the same formatting.
        Me.TextCharacters1 = RichTextUtilities.RichTextSpansToCharacters(Me.TextSpans1)

        Dim myPromptItem As ListItem
        Dim myListItem As ListItem

        ' Pads the shorter collection with empty entries so the rows line up; for example, 3
        ' prompts and 1 entry gives 2 blank entries appended. At most one of the two loops does
        ' any work, because after the first one the counts are equal or ListItems was already
        ' longer.
        Do While Me.ListItems.Count < Me.PromptItems.Count
            myListItem = New ListItem
            myListItem.TextString = String.Empty
            myListItem.TextRtf = String.Empty
            ' An empty entry still gets span and character collections built from an empty RTF
            ' string, so later code can treat it like any other entry.
            myListItem.TextSpans = New RichTextSpanCollection(myListItem.TextRtf)
            myListItem.TextCharacters = RichTextUtilities.RichTextSpansToCharacters(myListItem.TextSpans)
            Me.ListItems.Add(myListItem)
        Loop

        Do While Me.PromptItems.Count < Me.ListItems.Count
            myPromptItem = New ListItem
            myPromptItem.TextString = String.Empty
            myPromptItem.TextRtf = String.Empty
            myPromptItem.TextSpans = New RichTextSpanCollection(myPromptItem.TextRtf)
            myPromptItem.TextCharacters = RichTextUtilities.RichTextSpansToCharacters(myPromptItem.TextSpans)
            Me.PromptItems.Add(myPromptItem)
        Loop

    End Sub

#End Region

#Region " Update Item "

    ''' <summary>
    ''' Copies the editor's contents into this item. If the control is not a UItemListWithPrompts,
    ''' the cast fails and the item is left unchanged.
    ''' </summary>
    Public Overrides Sub Update(ByVal objUTestItem As UTestItem)

        Dim DataGrid As UItemListWithPrompts

        Try
            DataGrid = CType(objUTestItem, UItemListWithPrompts)
        Catch ex As InvalidCastException
            Exit Sub
        End Try

        Dim myPromptItem As ListItem
        Dim myListItem As ListItem
        Dim textBoxItemsArray() As RichTextBoxControl
        Dim textBoxPromptItemsArray() As RichTextBoxControl
        Dim intIndex As Integer

        ' update this instance's variables with db values
        Me.ShowMore = objUTestItem.ShowMore
        Me.TextRtf1 = DataGrid.TextQuestion.Rtf
        Me.TextString1 = DataGrid.TextQuestion.Text
        Me.TextSpans1 = New RichTextSpanCollection(Me.TextRtf1)
        Me.TextCharacters1 = RichTextUtilities.RichTextSpansToCharacters(Me.TextSpans1)
        Me.MarksValue = DataGrid.TextMarks.Text
        ' Only a marks value of 0 makes the item a sample; any other value clears IsSample.
        If Me.MarksValue = "0" Then
            Me.IsSample = True
        Else
            Me.IsSample = False
        End If

        Me.Category = DataGrid.TextCategory.Text
        Me.Level = DataGrid.TextLevel.Text

        ' save the datagrid items to the itemlist collection
        textBoxPromptItemsArray = DataGrid.GetTextBoxPromptsArray()
        ' The prompt array is indexed below using the item array's positions. It must therefore be
        ' at least as long, or an IndexOutOfRangeException is thrown.
        textBoxItemsArray = DataGrid.GetTextBoxItemsArray()

        ' Both collections are cleared together so the pairing by index starts fresh.
        Me.PromptItems.Clear()
        Me.ListItems.Clear()

        For intIndex = 0 To textBoxItemsArray.Length - 1
            ' A row is kept if either side has non-blank text, and then both sides are added to
            ' preserve the pairing. For example, prompt Q beside an empty entry yields an empty
            ' entry at Q's index. Rows that are blank on both sides are dropped.
            If textBoxItemsArray(intIndex).Text.Trim <> String.Empty OrElse textBoxPromptItemsArray(intIndex).Text.Trim <> String.Empty Then
                myListItem = New ListItem
                myListItem.TextString = textBoxItemsArray(intIndex).Text
                myListItem.TextRtf = textBoxItemsArray(intIndex).Rtf
                myListItem.TextSpans = New RichTextSpanCollection(textBoxItemsArray(intIndex).Rtf)
                myListItem.TextCharacters = RichTextUtilities.RichTextSpansToCharacters(myListItem.TextSpans)
                Me.ListItems.Add(myListItem)
                myPromptItem = New ListItem
                myPromptItem.TextString = textBoxPromptItemsArray(intIndex).Text
                myPromptItem.TextRtf = textBoxPromptItemsArray(intIndex).Rtf
                myPromptItem.TextSpans = New RichTextSpanCollection(textBoxPromptItemsArray(intIndex).Rtf)
                myPromptItem.TextCharacters = RichTextUtilities.RichTextSpansToCharacters(myPromptItem.TextSpans)
                Me.PromptItems.Add(myPromptItem)
            End If
        Next

        ' set the picture
        If DataGrid.QuestionImage Is Nothing Then
            Me.PictureImage = Nothing
        Else
            ' Stores the result of GetClonedImage rather than the control's own image.
            Me.PictureImage = ImageUtilities.GetClonedImage(DataGrid.QuestionImage)
        End If
        Me.PictureAlignment = DataGrid.ComboBoxAlignment.Text
        Me.KeepTogether = DataGrid.CheckBoxKeepTogether.Checked

    End Sub

#End Region

    ''' <summary>
    ''' Returns True on the first hit among the question text and the ListItems entries. PromptItems
    ''' text is not passed to the check.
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
    ''' Checks the question text, then each ListItems entry by index, and returns on the first
    ''' match. Prompt text is not searched.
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
    ''' Updates the RTF and plain text of the question and of each ListItems entry, and returns the
    ''' summed count; for example, 1 in the question and 2 in one entry returns 3. Prompts are left
    ''' as they are.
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
            myRtfInfo = Nothing
        End Try

    End Function

#Region " Set Itests Properties "

    ''' <summary>
    ''' The base call handles the question text. Each list entry then gets the change on its spans
    ''' before its RTF and characters are rebuilt from them. Prompt entries are not included.
    ''' </summary>
    Public Overrides Sub ApplyFontChangeToText(ByVal applyChangeTo As FormatChangeInfo, ByVal newFont As System.Drawing.Font, ByVal newColor As Color)

        Dim myListItem As ListItem

        MyBase.ApplyFontChangeToText(applyChangeTo, newFont, newColor)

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
    ''' Caches the Yes or No result in HasPicture before returning it.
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
    ''' MemberwiseClone shares every reference field. The text collections and both row collections
    ''' are therefore replaced with clones, which keeps the copy's rows independent of the original.
    ''' The picture reference stays shared.
    ''' </summary>
    Public Overrides Function Clone() As Object

        Dim newTestItem As ItemListWithPrompts

        ' first, create a new test item
        newTestItem = DirectCast(MyClass.MemberwiseClone, ItemListWithPrompts)
        newTestItem.TextCharacters1 = DirectCast(Me.TextCharacters1.Clone, RichTextCharacterCollection)
        newTestItem.TextSpans1 = DirectCast(Me.TextSpans1.Clone, RichTextSpanCollection)
        newTestItem.PromptItems = DirectCast(Me.PromptItems.Clone, ListItemCollection)
        newTestItem.ListItems = DirectCast(Me.ListItems.Clone, ListItemCollection)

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

                ' Both row collections are disposed before the base item, and only when disposing
                ' is True.
                If Not Me._promptItems Is Nothing Then
                    Me._promptItems.Dispose()
                End If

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
