#Region " Namespaces "

Imports System.Windows.Forms
Imports System.Xml
Imports Keyoti.RapidSpell
Imports ZallaLor.AYTRichTextBoxPrintControl

#End Region

Namespace ZallaLor.ValraVo

    ''' <summary>
    ''' Put-in-order question. OrderItems(i) holds, as text, the order value for ListItems(i).
    ''' </summary>
    <Serializable()> Public Class ItemOrder
        Inherits TestQuestionItem

#Region " Fields "

        ' Properties and collections
        Private _listItems As ListItemCollection = New ListItemCollection
        ''' <summary>
        ''' Both collections are filled and cleared together, so they stay the same length and
        ''' index-aligned. Randomize relies on this.
        ''' </summary>
        Private _orderItems As OrderItemCollection = New OrderItemCollection

        Friend Property ListItems() As ListItemCollection
            Get
                Return _listItems
            End Get
            Set(ByVal value As ListItemCollection)
                _listItems = value
            End Set
        End Property

        Friend Property OrderItems() As OrderItemCollection
            Get
                Return _orderItems
            End Get
            Set(ByVal value As OrderItemCollection)
                _orderItems = value
            End Set
        End Property

#End Region

#Region "Constructor"

        Public Sub New()
            MyType = "Order"
        End Sub

#End Region

#Region "MetaData Methods"

        ''' <summary>
        ''' Writes one Order element: properties, list items, order items, then question spans.
        ''' TextCharacters1 is not written because ReadProperties rebuilds it.
        ''' </summary>
        Public Overrides Function WriteProperties(ByVal writer As XmlTextWriter) As XmlTextWriter
            ' Purpose: Persist the current test to xml file
            If writer IsNot Nothing Then
                ' Order start element
                writer.WriteStartElement("Order", "http://www.zallalor.com")
                ' Properties
                writer = XmlUtilities.WriteProperties(writer, Me, String.Empty)

                ' List items collection
                writer = ListItems.WriteProperties(writer, "ListItems")

                ' Order items collection
                writer = OrderItems.WriteProperties(writer)

                ' TextSpans collection
                writer = TextSpans1.WriteProperties(writer, "TextSpans1")

                ' End question item element
                writer.WriteEndElement()

            End If
            Return writer

        End Function

        ''' <summary>
        ''' Reads what WriteProperties wrote. The characters are rebuilt from the spans only after
        ''' the spans are read.
        ''' </summary>
        Public Overrides Sub ReadProperties(ByVal iterator As XPath.XPathNodeIterator)
            ' Purpose: Read in properties from an xml file
            XmlUtilities.ReadProperties(iterator, Me)

            ' List collection
            ListItems.ReadProperties(iterator, "ListItems")

            ' Order collection
            OrderItems.ReadProperties(iterator)

            ' TextSpan collection
            TextSpans1.ReadProperties(iterator, "TextSpans1")

            ' TextCharacter collection is created from textspan collection
            TextCharacters1 = RichTextUtilities.RichTextSpansToCharacters(TextSpans1)

        End Sub

        ''' <summary>
        ''' Loads the 2.0 format. Rtf, spans and characters are built from the file's plain text,
        ''' using the font and color passed in.
        ''' </summary>
        Public Overrides Sub OpenLegacyV2(ByVal iterator As System.Xml.XPath.XPathNodeIterator, ByVal textFont As System.Drawing.Font, ByVal textColor As System.Drawing.Color)
            ' Purpose: Open the 2.0 file version

            Dim newListItem As ListItem
            Dim newOrderItem As OrderItem
            Dim i As Integer
            Dim parentName As String = String.Empty
            Dim tnChildNodes As XPath.XPathNodeIterator

            ' Traverse each attribute and get values
            If iterator.Current.HasAttributes Then
                tnChildNodes = iterator.Current.SelectChildren(XPath.XPathNodeType.Element)
                tnChildNodes.Current.MoveToFirstAttribute()
                ' Each pass moves to the next attribute before the Select runs, so the first
                ' attribute is passed over.
                Do While tnChildNodes.Current.MoveToNextAttribute
                    Select Case tnChildNodes.Current.Name
                        Case "Text"
                            ' Question text.
                            TextString1 = tnChildNodes.Current.Value
                            TextRtf1 = RichTextUtilities.LegacyTextToRtf(TextString1, textFont, textColor)
                            TextSpans1 = New RichTextSpanCollection(TextRtf1)
                            TextCharacters1 = RichTextUtilities.RichTextSpansToCharacters(TextSpans1)
                        Case "Marks"
                            ' Marks value
                            MarksValue = tnChildNodes.Current.Value
                        ' Boolean.Parse accepts only True or False and throws on anything else.
                        Case "IsActive"
                            ' Active
                            IsActive = Boolean.Parse(tnChildNodes.Current.Value)
                    End Select

                Loop
            End If

            ' Traverse each node and get values
            If iterator.Current.HasChildren Then
                Do While iterator.MoveNext()
                    ' Parent node
                    parentName = iterator.Current.Name
                    ' Child nodes
                    Select Case parentName
                        ' Each child element gives one pair: the first attribute is the order
                        ' value and the second is the list text. Blank items are not skipped here,
                        ' so both collections always grow together.
                        Case "OrderItems"
                            ' Order collection items
                            tnChildNodes = iterator.Current.SelectChildren(XPath.XPathNodeType.Element)
                            Do While tnChildNodes.MoveNext
                                tnChildNodes.Current.MoveToFirstAttribute()

                                ' Order item object
                                newOrderItem = New OrderItem

                                ' Order index integer
                                newOrderItem.TextString = tnChildNodes.Current.Value

                                ' Add order to collection
                                OrderItems.Add(newOrderItem)

                                ' Move to listbox item
                                tnChildNodes.Current.MoveToNextAttribute()

                                ' List item
                                newListItem = New ListItem

                                ' List item text
                                newListItem.TextString = tnChildNodes.Current.Value
                                newListItem.TextRtf = RichTextUtilities.LegacyTextToRtf(newListItem.TextString, textFont, textColor)
                                newListItem.TextSpans = New RichTextSpanCollection(newListItem.TextRtf)
                                newListItem.TextCharacters = RichTextUtilities.RichTextSpansToCharacters(newListItem.TextSpans)

                                ' Add list item to collection
                                ListItems.Add(newListItem)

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

#End Region

#Region "Methods"

        ''' <summary>
        ''' Copies the editor's values, and leaves the item unchanged if the editor is not a
        ''' UItemOrder. The question text is stored as typed, without trimming.
        ''' </summary>
        Public Overrides Sub Update(ByVal objUTestItem As UTestItem)
            '*****************************************************************************
            ' Procedure:        Update()
            ' Purpose:          Update the order item.
            '*****************************************************************************

            Dim updateOrder As UItemOrder

            Try
                updateOrder = CType(objUTestItem, UItemOrder)
            Catch ex As InvalidCastException
                Exit Sub
            End Try

            ' Test
            ShowMore = objUTestItem.ShowMore

            ' Question Rtf.
            TextRtf1 = updateOrder.TextQuestion.Rtf

            ' Question Text
            TextString1 = CType(updateOrder.TextQuestion, AYTRichTextBox).Text

            ' Question TextSpans collection.
            TextSpans1 = New RichTextSpanCollection(TextRtf1)

            ' Question TextCharacters collection.
            TextCharacters1 = RichTextUtilities.RichTextSpansToCharacters(TextSpans1)

            ' Marks value
            MarksValue = CType(updateOrder.TextMarks, AYTRichTextBox).Text

            ' Sample item
            If MarksValue = "0" Then
                ' An item counts as a sample only when its marks text is exactly "0".
                IsSample = True
            Else
                IsSample = False
            End If

            ' Category
            Category = CType(updateOrder.TextCategory, AYTRichTextBox).Text

            ' Level
            Level = CType(updateOrder.TextLevel, AYTRichTextBox).Text

            ' Item array
            Dim listItemArray() As RichTextBoxControl = updateOrder.GetTextBoxItemsArray
            ' orderArray and ItemImages are read with the items array index, so both must be at
            ' least as long as the items array.
            Dim orderArray() As RichTextBoxControl = updateOrder.GetTextBoxOrderArray

            ' Clear list item, order collections
            ListItems.Clear()
            OrderItems.Clear()

            ' Transfer choices to array
            Dim i As Integer
            Dim newListItem As ListItem
            Dim newOrderItem As OrderItem
            For i = 0 To listItemArray.Length - 1
                ' A row is kept if its list text or image is set. The list item and its order item
                ' are added together, so blank rows drop out of both collections and the indexes
                ' close up.
                If CType(listItemArray(i), AYTRichTextBox).Text.Trim <> String.Empty OrElse updateOrder.ItemImages(i).Image IsNot Nothing Then
                    ' List item object
                    newListItem = New ListItem

                    ' List item text.
                    newListItem.TextString = CType(listItemArray(i), AYTRichTextBox).Text

                    ' List item Rtf
                    newListItem.TextRtf = listItemArray(i).Rtf

                    ' List item TextSpans collection
                    newListItem.TextSpans = New RichTextSpanCollection(newListItem.TextRtf)

                    ' List item TextCharacters collection
                    newListItem.TextCharacters = RichTextUtilities.RichTextSpansToCharacters(newListItem.TextSpans)

                    ' List item image
                    If updateOrder.ItemImages(i).Image IsNot Nothing Then
                        ' The image is cloned so the item does not share the picture the editor
                        ' shows.
                        newListItem.Image = ImageUtilities.GetClonedImage(updateOrder.ItemImages(i).Image)
                    Else
                        newListItem.Image = Nothing
                    End If

                    ' Add listitem to collection
                    ListItems.Add(newListItem)

                    ' Order item object
                    newOrderItem = New OrderItem

                    ' Order item text
                    newOrderItem.TextString = CType(orderArray(i), AYTRichTextBox).Text

                    ' Add OrderItem to collection
                    OrderItems.Add(newOrderItem)
                End If
            Next i

            ' Question image
            If updateOrder.QuestionImage IsNot Nothing Then
                PictureImage = ImageUtilities.GetClonedImage(updateOrder.QuestionImage)
            Else
                PictureImage = Nothing
            End If

            ' Alignment
            PictureAlignment = updateOrder.ComboBoxAlignment.Text

            ' Keep together
            KeepTogether = updateOrder.CheckBoxKeepTogether.Checked

        End Sub

        ''' <summary>
        ''' Returns True on the first text found, checking the question, then the order items, then
        ''' the list items.
        ''' </summary>
        Public Overrides Function PreSpellCheck() As Boolean
            ' Purpose: Pre check to see if any text to spell check.
            '       This prevents errors from spell check when zero words in text.

            If SpellingUtilities.PreSpellCheck(TextString1) = True Then
                Return True
            End If

            For i As Integer = 0 To OrderItems.Count - 1
                If SpellingUtilities.PreSpellCheck(OrderItems(i).TextString) = True Then
                    Return True
                End If
            Next i

            For i As Integer = 0 To ListItems.Count - 1
                If SpellingUtilities.PreSpellCheck(ListItems(i).TextString) = True Then
                    Return True
                End If
            Next i

            Return False

        End Function

        ''' <summary>
        ''' Stops at the first match, in the same order as PreSpellCheck.
        ''' </summary>
        Public Overrides Function PreSearch(ByVal searchValue As String, ByVal searchOptions As System.Windows.Forms.RichTextBoxFinds) As Boolean
            ' Purpose: If return is true then search string found and should be shown

            ' Search question text
            If StringUtilities.PreSearch(searchValue, searchOptions, TextString1) = True Then
                Return True
            End If

            ' Search order items collection
            For i As Integer = 0 To OrderItems.Count - 1
                If StringUtilities.PreSearch(searchValue, searchOptions, OrderItems(i).TextString) = True Then
                    Return True
                End If
            Next i

            ' Search list items collection
            For i As Integer = 0 To ListItems.Count - 1
                If StringUtilities.PreSearch(searchValue, searchOptions, ListItems(i).TextString) = True Then
                    Return True
                End If
            Next i

            Return False

        End Function

        ''' <summary>
        ''' Replacement runs on the Rtf so formatting is kept. The returned count is the total over
        ''' the question and all list items.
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

                ' Replace all occurences of search string in ListItems collection
                For i As Integer = 0 To ListItems.Count - 1
                    objReplacementInfo = StringUtilities.ReplaceAll(searchValue, replaceValue, searchOptions, ListItems(i).TextRtf)
                    ListItems(i).TextRtf = objReplacementInfo.RtfString
                    ' ListItems property Text is not persisted so no need to refresh its value
                    iNumberOfReplacements += objReplacementInfo.NumberOfReplacements
                Next i

                ' Return replacement info object
                Return iNumberOfReplacements

            Finally
                objReplacementInfo = Nothing
            End Try

        End Function

        ''' <summary>
        ''' Moves every list item that has text or an image, along with its order value and image,
        ''' into a list box. It then clears all slots, shuffles, and refills from slot 0. The order
        ''' value travels with its item, so the answer still matches. For example, five slots with
        ''' three filled end with the three shuffled items in slots 0 to 2 and slots 3 and 4 empty.
        ''' </summary>
        Public Overrides Sub Randomize()
            Dim tempRandomOrderItem As RandomOrderItem
            Dim lbxTemp As New ListBox

            ' Put the order items in a listbox
            For i As Integer = 0 To ListItems.Count - 1
                ' OrderItems is read at the same index, so it must be at least as long as
                ' ListItems.
                If ListItems(i).TextString.Trim <> String.Empty OrElse ListItems(i).Image IsNot Nothing Then
                    tempRandomOrderItem = New RandomOrderItem
                    ' List item text.
                    tempRandomOrderItem.TextItem = ListItems(i).TextString
                    ' List item Rtf
                    tempRandomOrderItem.RichTextItem = ListItems(i).TextRtf
                    ' List item order 
                    tempRandomOrderItem.OrderIndex = OrderItems(i).TextString
                    ' List item image
                    tempRandomOrderItem.Image = ListItems(i).Image
                    lbxTemp.Items.Add(tempRandomOrderItem)
                End If
            Next i

            ' Remove all the items from the collections
            For i As Integer = 0 To ListItems.Count - 1
                ' Every slot is emptied, so slots beyond the shuffled count end up blank.
                ListItems(i).TextString = String.Empty
                ListItems(i).TextRtf = String.Empty
                ListItems(i).Image = Nothing
                OrderItems(i).TextString = String.Empty
            Next i

            ' Randomize listbox of items
            lbxTemp = Utilities.RandomizeObjects(lbxTemp)

            ' Put items after randomizing back to order collection and item list
            For i As Integer = 0 To lbxTemp.Items.Count - 1
                ' Only text, Rtf, image and order value went through the shuffle, so spans and
                ' characters are rebuilt from the Rtf.
                tempRandomOrderItem = CType(lbxTemp.Items(i), RandomOrderItem)
                ' List item text.
                ListItems(i).TextString = tempRandomOrderItem.TextItem
                ' List item rtf.
                ListItems(i).TextRtf = tempRandomOrderItem.RichTextItem
                ' List item TextSpans collection.
                ListItems(i).TextSpans = New RichTextSpanCollection(ListItems(i).TextRtf)
                ' List item TextCharacters collection.
                ListItems(i).TextCharacters = RichTextUtilities.RichTextSpansToCharacters(ListItems(i).TextSpans)
                ' List item image.
                ListItems(i).Image = tempRandomOrderItem.Image
                ' Order item.
                OrderItems(i).TextString = tempRandomOrderItem.OrderIndex
            Next i

            ' Discard temp listbox
            lbxTemp = Nothing

        End Sub

        ''' <summary>
        ''' For each list item the spans are changed first, then the Rtf and characters are rebuilt
        ''' from them. List items change only when the Questions option is set.
        ''' </summary>
        Public Overrides Sub ApplyFontChangeToText(ByVal applyChangeTo As FormatChangeInfo, ByVal newFont As System.Drawing.Font, ByVal newColor As System.Drawing.Color)
            ' Purpose: Change font family, size, color to spans, RTF, and characters

            ' Call the base TestItem.ApplyFontChangeToText() to update the spans, RTF,
            ' and characters for all items' page header and footer.
            MyBase.ApplyFontChangeToText(applyChangeTo, newFont, newColor)

            ' ListItems collection.
            If applyChangeTo.Questions Then
                For Each item As ListItem In ListItems
                    ' TextSpans collection.
                    item.TextSpans.ApplyFontChange(applyChangeTo, newFont, newColor)
                    ' TextRtf.
                    item.TextRtf = RichTextUtilities.TextSpansToRtf(item.TextSpans)
                    ' TextCharacters collection.
                    item.TextCharacters = RichTextUtilities.RichTextSpansToCharacters(item.TextSpans)
                Next item
            End If

        End Sub

        ''' <summary>
        ''' Only the question image is tested; list item images do not change the result. The result
        ''' is also stored in HasPicture.
        ''' </summary>
        Public Overrides Function ItemHasPicture() As String

            Dim pictureResult As String = "No"

            ' Test if Picture property is assigned to.
            If Me.PictureImage IsNot Nothing Then
                pictureResult = "Yes"
            End If

            ' Assign results to HasPicture property
            HasPicture = pictureResult

            ' Return string value
            Return pictureResult

        End Function

        ''' <summary>
        ''' MemberwiseClone copies references only. The text, list and order collections are
        ''' replaced with their own clones so edits to the copy do not reach the original. Other
        ''' reference fields stay shared.
        ''' </summary>
        Public Overrides Function Clone() As Object
            Dim item As ItemOrder = CType(Me.MemberwiseClone, ItemOrder)
            ' Create copy of TextCharacters collection.
            item.TextCharacters1 = CType(Me.TextCharacters1.Clone, RichTextCharacterCollection)
            ' Create copy of TextSpans collection.
            item.TextSpans1 = CType(Me.TextSpans1.Clone, RichTextSpanCollection)

            ' Create copy of ListItems collection.
            item.ListItems = CType(Me.ListItems.Clone, ListItemCollection)

            ' Create copy of OrderItems collection.
            item.OrderItems = CType(Me.OrderItems.Clone, OrderItemCollection)

            Return item

        End Function

#End Region

#Region "IDisposable Implementation"

        Private disposedValue As Boolean ' To detect redundant calls

        ' IDisposable
        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            ' Runs only once. The collections and the base are disposed only when disposing is
            ' True; otherwise only the flag is set.
            If Not Me.disposedValue Then
                If disposing Then
                    If _listItems IsNot Nothing Then
                        _listItems.Dispose()
                    End If
                    If _orderItems IsNot Nothing Then
                        _orderItems.Dispose()
                    End If
                    MyBase.Dispose(disposing)
                End If
            End If
            Me.disposedValue = True
        End Sub

#End Region

    End Class

End Namespace
