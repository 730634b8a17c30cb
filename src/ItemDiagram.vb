' Defines four test item types: a diagram question with a question image and an answer-key image,
' a divider line, a fill-in-the-blank question with a word list, and an instructions block. They
' share one lifecycle. Update pulls values from the matching editor control. WriteProperties and
' ReadProperties round-trip through XmlUtilities, then rebuild the character collections from the
' span collections. OpenLegacyV2 and OpenLegacyV1 import older XML layouts. PreSpellCheck,
' PreSearch and ReplaceAll serve the text tools. Text lives in parallel forms (RTF, plain string,
' spans, characters): the editor and legacy paths rebuild spans and characters from RTF, and the
' XML reader rebuilds characters from spans.
Option Explicit On
Option Strict On
Imports System.Text.RegularExpressions

Namespace ZallaLor.ValraVo
''' <summary>
''' A question whose content is a diagram image plus an optional key image. It also holds two
''' display copies that ModifyDiagramImages keeps paired, so when only one source image exists the
''' other slot gets a blank image of the same size.
''' </summary>
<Serializable()> Public Class ItemDiagram
    Inherits TestQuestionItem

    ''' <summary>
    ''' Source question image as last loaded or edited. It is set only through
    ''' ImageUtilities.GetClonedImage inside ModifyDiagramImages, and is Nothing when no diagram was
    ''' supplied.
    ''' </summary>
    Private _imageDiagram As Image
    ''' <summary>
    ''' Source answer-key image, filled the same way as the question image; Nothing when no key was
    ''' supplied.
    ''' </summary>
    Private _imageDiagramKey As Image
    ''' <summary>
    ''' Display version of the diagram. If no diagram exists but a key does, this becomes a blank
    ''' image sized to the key. As a result, this and ModifiedImageDiagramKey are either both
    ''' Nothing or both set.
    ''' </summary>
    Private _modifiedImageDiagram As Image
    ''' <summary>
    ''' Display version of the key. If the diagram exists without a key, this becomes a blank image
    ''' with the diagram's width and height.
    ''' </summary>
    Private _modifiedImageDiagramKey As Image
    ''' <summary>
    ''' Chooses between the bordered and the borderless blank placeholder when ModifyDiagramImages
    ''' must fill a missing image.
    ''' </summary>
    Private _border As Boolean
    ''' <summary>
    ''' Set at the end of every Dispose call; the base Dispose is reached only on the first call
    ''' made with disposing True.
    ''' </summary>
    Private disposedValue As Boolean

    <System.ComponentModel.Browsable(True)> _
    Public Property ImageDiagram() As Image
        Get
            Return Me._imageDiagram
        End Get
        Set(ByVal value As Image)
            Me._imageDiagram = value
        End Set
    End Property
    <System.ComponentModel.Browsable(True)> _
    Public Property ImageDiagramKey() As Image
        Get
            Return Me._imageDiagramKey
        End Get
        Set(ByVal value As Image)
            Me._imageDiagramKey = value
        End Set
    End Property
    Public Property ModifiedImageDiagram() As Image
        Get
            Return _modifiedImageDiagram
        End Get
        Set(ByVal value As Image)
            _modifiedImageDiagram = value
        End Set
    End Property
    Public Property ModifiedImageDiagramKey() As Image
        Get
            Return _modifiedImageDiagramKey
        End Get
        Set(ByVal value As Image)
            _modifiedImageDiagramKey = value
        End Set
    End Property
    <System.ComponentModel.Browsable(True)> _
    Public Property Border() As Boolean
        Get
            Return Me._border
        End Get
        Set(ByVal value As Boolean)
            Me._border = value
        End Set
    End Property

    ''' <summary>
    ''' The MyType tag "Diagram" identifies this item kind. The "Left" alignment is only a starting
    ''' value that ReadProperties or Update overwrite.
    ''' </summary>
    Public Sub New()

        Me.MyType = "Diagram"

        'Default Setting (This default setting is set in the Constructor)
        Me.PictureAlignment = "Left"             'Default Setting

    End Sub
    ''' <summary>
    ''' Returns Nothing for a missing writer, so callers must check the result. The Diagram element
    ''' wraps the reflected properties and then the "TextSpans1" block, and ReadProperties reads
    ''' that block back by the same name.
    ''' </summary>
    Public Overrides Function WriteProperties(ByVal writer As Xml.XmlTextWriter) As Xml.XmlTextWriter

        If writer Is Nothing Then
            Return Nothing
        End If

        writer.WriteStartElement("Diagram")

        writer = XmlUtilities.WriteProperties(writer, Me, String.Empty)
        writer = Me.TextSpans1.WriteProperties(writer, "TextSpans1")

        writer.WriteEndElement()

        Return writer

    End Function
    ''' <summary>
    ''' Order matters here. Reflected properties come first, then spans, and only then characters,
    ''' because characters are derived from the freshly read spans.
    ''' </summary>
    Public Overrides Sub ReadProperties(ByVal iterator As System.Xml.XPath.XPathNodeIterator)

        XmlUtilities.ReadProperties(iterator, Me)

        Me.TextSpans1.ReadProperties(iterator, "TextSpans1")
        Me.TextCharacters1 = RichTextUtilities.RichTextSpansToCharacters(Me.TextSpans1)

        ' The image references are evaluated into the arguments before the call. So the reset to
        ' Nothing at the start of ModifyDiagramImages does not lose them, and the display copies
        ' are rebuilt from whatever was just loaded.
        ModifyDiagramImages(Me.ImageDiagram, Me.ImageDiagramKey, Me.Border)

    End Sub
    ''' <summary>
    ''' If the control is not a UItemDiagram, the cast fails and the item is left completely
    ''' unchanged.
    ''' </summary>
    Public Overrides Sub Update(ByVal objUTestItem As UTestItem)

        Dim objUItemDiagram As UItemDiagram

        Try
            objUItemDiagram = DirectCast(objUTestItem, UItemDiagram)
        Catch ex As System.InvalidCastException
            Exit Sub
        End Try

        With Me

            '-----------------------------------------------------------------------------------------------
            '   GET VALUES FROM CONTROLS ON UItemDiagram 
            '-----------------------------------------------------------------------------------------------
            Me.TextRtf1 = objUItemDiagram.TextQuestion.Rtf
            Me.TextString1 = objUItemDiagram.TextQuestion.Text
            ' Spans are rebuilt from the new RTF before characters are derived, so the three forms
            ' of the question text agree after an edit.
            Me.TextSpans1 = New RichTextSpanCollection(Me.TextRtf1)
            Me.TextCharacters1 = RichTextUtilities.RichTextSpansToCharacters(Me.TextSpans1)
            Me.MarksValue = objUItemDiagram.TextMarks.Text
            ' Only the exact text "0" marks the item as a sample. For example "0" gives IsSample
            ' True, while "00", "1" or an empty box give False.
            If Me.MarksValue = "0" Then
                Me.IsSample = True
            Else
                Me.IsSample = False
            End If
            Me.Category = objUItemDiagram.TextCategory.Text
            Me.Level = objUItemDiagram.TextLevel.Text
            ' Border is stored first because ModifyDiagramImages reads it to decide the style of
            ' any blank placeholder.
            Me.Border = objUItemDiagram.CheckBoxBorder.Checked
            ModifyDiagramImages(objUItemDiagram.ImageDiagram, objUItemDiagram.ImageDiagramKey, Me.Border)
            Me.PictureAlignment = objUItemDiagram.ComboBoxAlignment.Text
            Me.KeepTogether = objUItemDiagram.CheckBoxKeepTogether.Checked

        End With

    End Sub
    ''' <summary>
    ''' Resets all four images, then covers four cases. Both images present: each is cloned twice.
    ''' Diagram only: the key slot gets a blank image. Key only: the diagram slot gets a blank
    ''' image. Neither: everything stays Nothing. For example, a 400x300 diagram with no key and
    ''' border True gives a bordered 400x300 blank as ModifiedImageDiagramKey, while ImageDiagramKey
    ''' stays Nothing.
    ''' </summary>
    Private Sub ModifyDiagramImages(ByVal diagramImage As Image, ByVal keyImage As Image, ByVal border As Boolean)
        Me.ImageDiagram = Nothing
        Me.ImageDiagramKey = Nothing
        Me.ModifiedImageDiagram = Nothing
        Me.ModifiedImageDiagramKey = Nothing

        If Not diagramImage Is Nothing Then

            Me.ImageDiagram = ImageUtilities.GetClonedImage(diagramImage)
            Me.ModifiedImageDiagram = ImageUtilities.GetClonedImage(diagramImage)

            If Not keyImage Is Nothing Then

                Me.ImageDiagramKey = ImageUtilities.GetClonedImage(keyImage)
                Me.ModifiedImageDiagramKey = ImageUtilities.GetClonedImage(keyImage)

            Else

                If border Then
                    ' Width and height come from the display diagram cloned just above, so the
                    ' placeholder matches it pixel for pixel.
                    Me.ModifiedImageDiagramKey = ImageUtilities.GetBlankImageWithBorder(Me.ModifiedImageDiagram.Width, Me.ModifiedImageDiagram.Height)
                Else
                    Me.ModifiedImageDiagramKey = ImageUtilities.GetBlankImageNoBorder(Me.ModifiedImageDiagram.Width, Me.ModifiedImageDiagram.Height)
                End If

            End If

        Else

            If Not keyImage Is Nothing Then

                Me.ImageDiagramKey = ImageUtilities.GetClonedImage(keyImage)
                Me.ModifiedImageDiagramKey = ImageUtilities.GetClonedImage(keyImage)

                If border Then
                    ' Here the display key was set just before, so the blank diagram takes the
                    ' key's size.
                    Me.ModifiedImageDiagram = ImageUtilities.GetBlankImageWithBorder(Me.ModifiedImageDiagramKey.Width, Me.ModifiedImageDiagramKey.Height)
                Else
                    Me.ModifiedImageDiagram = ImageUtilities.GetBlankImageNoBorder(Me.ModifiedImageDiagramKey.Width, Me.ModifiedImageDiagramKey.Height)
                End If

            End If

        End If

    End Sub
    ''' <summary>
    ''' Only the question text is offered to the spell checker; the diagram images carry no text.
    ''' </summary>
    Public Overrides Function PreSpellCheck() As Boolean

        If SpellingUtilities.PreSpellCheck(Me.TextString1) Then
            Return True
        Else
            Return False
        End If

    End Function
    ''' <summary>
    ''' Search looks only at the plain question string, not at the RTF.
    ''' </summary>
    Public Overrides Function PreSearch(ByVal searchValue As String, ByVal searchOptions As System.Windows.Forms.RichTextBoxFinds) As Boolean

        If StringUtilities.PreSearch(searchValue, searchOptions, Me.TextString1) Then
            Return True
        Else
            Return False
        End If

    End Function
    ''' <summary>
    ''' The replacement runs on TextRtf1, and the returned plain text replaces TextString1;
    ''' TextSpans1 and TextCharacters1 keep their prior content. The counter starts at zero, so the
    ''' result equals ReplacementInfo.NumberOfReplacements.
    ''' </summary>
    Public Overrides Function ReplaceAll(ByVal searchValue As String, ByVal replaceValue As String, ByVal searchOptions As System.Windows.Forms.RichTextBoxFinds) As Integer

        Dim intNumberOfTextReplacements As Integer
        Dim myReplacementInfo As New ReplacementInfo

        Try

            myReplacementInfo = StringUtilities.ReplaceAll(searchValue, replaceValue, searchOptions, Me.TextRtf1)
            Me.TextRtf1 = myReplacementInfo.RtfString
            Me.TextString1 = myReplacementInfo.Text
            intNumberOfTextReplacements += myReplacementInfo.NumberOfReplacements

            Return intNumberOfTextReplacements

        Finally

            ' Runs after the return value has been computed, so clearing the local does not affect
            ' the count returned.
            myReplacementInfo = Nothing

        End Try

    End Function
    Public Overrides Sub ApplyFontChangeToText(ByVal applyChangeTo As FormatChangeInfo, ByVal newFont As Font, ByVal newColor As Color)

        MyBase.ApplyFontChangeToText(applyChangeTo, newFont, newColor)

    End Sub
    ''' <summary>
    ''' Checks the inherited PictureImage, not the diagram images. It also stores the "Yes"/"No"
    ''' answer into HasPicture as a side effect.
    ''' </summary>
    Public Overrides Function ItemHasPicture() As String

        Dim strReturnValue As String = "No"

        If Not Me.PictureImage Is Nothing Then
            strReturnValue = "Yes"
        End If

        Me.HasPicture = strReturnValue
        Return strReturnValue

    End Function
    ''' <summary>
    ''' MemberwiseClone copies every field by reference. Only the character and span collections are
    ''' replaced with clones here, so the four image fields still point at the same Image objects as
    ''' the original.
    ''' </summary>
    Public Overrides Function Clone() As Object

        '-----------------------------------------------------------------------------------
        '   MAKE SURE YOU MANUALLY CLONE REFERENCE TYPES 
        '   (AND ALSO IMPLEMENT "DISPOSE" TO DISPOSE REFERENCE TYPES WITHIN OBJECT GRAPH)
        '-----------------------------------------------------------------------------------

        'set references to clones of references
        Dim objItemDiagram As ItemDiagram = DirectCast(Me.MemberwiseClone, ItemDiagram)

        'text
        objItemDiagram.TextCharacters1 = DirectCast(Me.TextCharacters1.Clone, RichTextCharacterCollection)
        objItemDiagram.TextSpans1 = DirectCast(Me.TextSpans1.Clone, RichTextSpanCollection)

        Return objItemDiagram

    End Function
    ''' <summary>
    ''' Only the base class is disposed; the image fields of this class are not disposed here.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)

        If Not Me.disposedValue Then
            If disposing Then

                'call base class dispose (dispose all derived class references before doing this)
                MyBase.Dispose(disposing)

            End If

        End If
        Me.disposedValue = True

    End Sub

End Class
''' <summary>
''' A layout item that draws a line. It has no text, so the text tools below return neutral results
''' for it.
''' </summary>
<Serializable()> Public Class ItemDivider
    Inherits TestDesignItem

    ''' <summary>
    ''' Kept as a string. Update fills it from the editor panel's height, so a 3-pixel panel is
    ''' stored as "3".
    ''' </summary>
    Private _lineWidth As String = "1"
    Private disposedValue As Boolean

    <System.ComponentModel.Browsable(True)> _
    Public Property LineWidth() As String
        Get
            Return Me._lineWidth
        End Get
        Set(ByVal value As String)
            Me._lineWidth = value
        End Set
    End Property

    ''' <summary>
    ''' HasText False marks the divider as an item without text content.
    ''' </summary>
    Public Sub New()

        Me.MyType = "Divider"
        Me.HasText = False

    End Sub
    ''' <summary>
    ''' Unlike the other items, this one does not open its own element. It passes "Divider" to
    ''' XmlUtilities, where the others call WriteStartElement and pass an empty string.
    ''' </summary>
    Public Overrides Function WriteProperties(ByVal writer As Xml.XmlTextWriter) As Xml.XmlTextWriter

        If writer Is Nothing Then
            Return Nothing
        End If

        writer = XmlUtilities.WriteProperties(writer, Me, "Divider")

        Return writer

    End Function
    Public Overrides Sub ReadProperties(ByVal iterator As System.Xml.XPath.XPathNodeIterator)

        XmlUtilities.ReadProperties(iterator, Me)

    End Sub
    ''' <summary>
    ''' Reads the LineWidth and IsActive attributes. Boolean.Parse accepts only "True" or "False"
    ''' (any case, surrounding spaces allowed) and throws FormatException otherwise.
    ''' </summary>
    Public Overrides Sub OpenLegacyV2(ByVal iterator As System.Xml.XPath.XPathNodeIterator, ByVal textFont As Font, ByVal textColor As Color)

        Dim strNodeName As String = String.Empty
        Dim prevNodeName As String

        '-----------------------------------------------------------------------------------------------
        '   READ ATTRIBUTES
        '-----------------------------------------------------------------------------------------------
        If iterator.Current.HasAttributes Then

            Dim iteratorAttributes As System.Xml.XPath.XPathNodeIterator = iterator.Current.SelectChildren(System.Xml.XPath.XPathNodeType.Element)
            ' Places the navigator on the first attribute. Because MoveToNextAttribute is called
            ' before each read, the loop starts with the second attribute.
            iteratorAttributes.Current.MoveToFirstAttribute()

            Do While iteratorAttributes.Current.MoveToNextAttribute()

                Dim attributeName As String = iteratorAttributes.Current.Name

                Select Case attributeName
                    Case "LineWidth" : Me.LineWidth = iteratorAttributes.Current.Value
                    Case "IsActive" : Me.IsActive = Boolean.Parse(iteratorAttributes.Current.Value)
                End Select

            Loop

        End If

        ' Advances the caller's iterator through the remaining sibling nodes, reading only their
        ' names, so the divider consumes those nodes without storing anything.
        If iterator.Current.HasChildren Then
            Do While iterator.MoveNext

                strNodeName = iterator.Current.Name
                prevNodeName = strNodeName

            Loop
        End If

    End Sub
    ''' <summary>
    ''' Imports nothing; a divider from this format keeps its constructor defaults.
    ''' </summary>
    Public Overrides Sub OpenLegacyV1(ByVal iterator As System.Xml.XPath.XPathNodeIterator, ByVal textFont As Font, ByVal textColor As Color)


    End Sub
    ''' <summary>
    ''' A failed cast leaves the line width unchanged. Size.Height is an Integer, and CType turns it
    ''' into its decimal string.
    ''' </summary>
    Public Overrides Sub Update(ByVal objUTestItem As UTestItem)

        Dim objUItemDivider As UItemDivider

        Try
            objUItemDivider = DirectCast(objUTestItem, UItemDivider)
        Catch ex As System.InvalidCastException
            Exit Sub
        End Try

        With Me

            '-----------------------------------------------------------------------------------------------
            '   GET VALUES FROM CONTROLS ON UItemDivider
            '-----------------------------------------------------------------------------------------------
            .LineWidth = CType(objUItemDivider.PanelLine.Size.Height, String)

        End With

    End Sub
    ''' <summary>
    ''' A divider is never offered to the spell checker.
    ''' </summary>
    Public Overrides Function PreSpellCheck() As Boolean

        Return False

    End Function
    ''' <summary>
    ''' A divider never matches a search.
    ''' </summary>
    Public Overrides Function PreSearch(ByVal searchValue As String, ByVal searchOptions As System.Windows.Forms.RichTextBoxFinds) As Boolean

        Return False

    End Function
    ''' <summary>
    ''' A divider always reports zero replacements.
    ''' </summary>
    Public Overrides Function ReplaceAll(ByVal searchValue As String, ByVal replaceValue As String, ByVal searchOptions As System.Windows.Forms.RichTextBoxFinds) As Integer

        Return 0

    End Function
    ''' <summary>
    ''' A divider never reports a picture, and HasPicture is not touched.
    ''' </summary>
    Public Overrides Function ItemHasPicture() As String

        Return "No"

    End Function
    ''' <summary>
    ''' A plain memberwise copy; any reference-typed members inherited from the base are shared with
    ''' the original.
    ''' </summary>
    Public Overrides Function Clone() As Object

        Dim objItemDivider As ItemDivider = DirectCast(Me.MemberwiseClone(), ItemDivider)
        Return objItemDivider

    End Function
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)

        If Not Me.disposedValue Then
            If disposing Then

                'call base class dispose (dispose all derived class references before doing this)
                MyBase.Dispose(disposing)

            End If

        End If
        Me.disposedValue = True

    End Sub

End Class
''' <summary>
''' A fill-in-the-blank question. Text slot 1 holds the question, and text slot 2 holds the answer,
''' where each blank appears as a bracketed marker followed by its word, e.g. "[1]cat". Words holds
''' one WordItem per blank in marker order.
''' </summary>
<Serializable()> Public Class ItemFillBlank
    Inherits TestQuestionItem

    ''' <summary>
    ''' Owned by this item: Clone replaces it with a clone, and Dispose disposes it. ReadProperties
    ''' trims it to the number of bracket groups in the answer.
    ''' </summary>
    Private _words As New WordItemCollection
    ''' <summary>
    ''' Starts as "Standard" and is exposed as MyReplacementLineLength.
    ''' </summary>
    Private _myReplacementLineLength As String = "Standard"
    Private disposedValue As Boolean

    Friend Property Words() As WordItemCollection
        Get
            Return Me._words
        End Get
        Set(ByVal value As WordItemCollection)
            Me._words = value
        End Set
    End Property
    <System.ComponentModel.Browsable(True)> _
    Public Property MyReplacementLineLength() As String
        Get
            Return Me._myReplacementLineLength
        End Get
        Set(ByVal value As String)
            Me._myReplacementLineLength = value
        End Set
    End Property

    Public Sub New()

        Me.MyType = "Fill-in-the-Blanks"
        ' The initial line length comes from application settings, so FormWorkspace.AppSettings
        ' must be available whenever an item is constructed.
        Me.ReplacementLineLength = FormWorkspace.AppSettings.FillBlankLineLength

    End Sub
    ''' <summary>
    ''' Returns Nothing for a missing writer. Inside the FillBlanks element, the reflected
    ''' properties, the word list, "TextSpans1" and "TextSpans2" are written in that order.
    ''' </summary>
    Public Overrides Function WriteProperties(ByVal writer As Xml.XmlTextWriter) As Xml.XmlTextWriter

        If writer Is Nothing Then
            Return Nothing
        End If

        writer.WriteStartElement("FillBlanks", "http://www.testmaker.example")

        writer = XmlUtilities.WriteProperties(writer, Me, String.Empty)
        writer = Me.Words.WriteProperties(writer)
        writer = Me.TextSpans1.WriteProperties(writer, "TextSpans1")
        writer = Me.TextSpans2.WriteProperties(writer, "TextSpans2")

        writer.WriteEndElement()

        Return writer

    End Function
    Public Overrides Sub ReadProperties(ByVal iterator As System.Xml.XPath.XPathNodeIterator)

        '-----------------------------------------------------------------------------------------
        '   1. READ PROPERTIES
        '   2. GET THE PROPER TEXTCHARACTERS (BY INITIALLY DETERMINING TEXTSPANS AND TEXT)
        '-----------------------------------------------------------------------------------------
        XmlUtilities.ReadProperties(iterator, Me)

        'Section 1
        Me.TextSpans1.ReadProperties(iterator, "TextSpans1")
        Me.TextCharacters1 = RichTextUtilities.RichTextSpansToCharacters(Me.TextSpans1)

        'Section 2
        Me.TextSpans2.ReadProperties(iterator, "TextSpans2")
        ' The answer's characters come from the answer spans just read, in the same way as the
        ' question's.
        Me.TextCharacters2 = RichTextUtilities.RichTextSpansToCharacters(Me.TextSpans2)

        '-----------------------------------------------------------------------------------------
        '   1. DETERMINE NUMBER OF WORDS
        '   2. READ PROPERTIES, CLEAN OUT WORDS GREATER THAN TOTAL WORDS
        '   3. IF NO WORD POSITIONS DETERMINE THEM (OLDER FILES)
        '-----------------------------------------------------------------------------------------
        Dim numWords As Integer = Me.GetWordCount(Me.TextSpans2)
        ' The blank count is taken from the answer spans before the words are read. For example,
        ' "[1]red and [2]blue" gives 2.
        Me.Words.ReadProperties(iterator)

        ' Drops any stored words beyond the bracket count. For example, 3 saved words against 2
        ' brackets leaves the list trimmed to 2.
        If Me.Words.Count > numWords Then
            Me.Words.Clean(numWords)
        End If

        Dim blnWordsHavePositions As Boolean

        ' One word with a positive position is enough to trust the saved positions. Only when
        ' every position is zero, or the list is empty, are positions recomputed from the answer
        ' RTF.
        For i As Integer = 0 To Me.Words.Count - 1

            If Me.Words(i).WordPosition > 0 Then
                blnWordsHavePositions = True
                Exit For
            End If

        Next

        If Not blnWordsHavePositions Then
            Me.EstablishWordPositions(Me.TextRtf2)
        End If

    End Sub
    ''' <summary>
    ''' Counts the bracket groups in the text of each span separately. The lazy pattern stops at the
    ''' first closing bracket, so "[1]cat [2]dog" gives 2. A pair split across two spans, or broken
    ''' by a line break (the dot does not match a newline), is not counted.
    ''' </summary>
    Private Function GetWordCount(ByVal textSpans As RichTextSpanCollection) As Integer

        Dim match As MatchCollection
        Dim intNumberOfWords As Integer

        For i As Integer = 0 To textSpans.Count - 1

            '------------------------------------------------------------------------------------------
            '   GET NUMBER OF WORDS BASED ON NUMBER OF [ ]'S
            '------------------------------------------------------------------------------------------
            match = Regex.Matches(textSpans.Item(i).Text, "\[.*?\]")
            intNumberOfWords += match.Count

        Next

        Return intNumberOfWords

    End Function
    ''' <summary>
    ''' Reads the Text, Answer, Marks and IsActive attributes, then the Words and QuestionImage
    ''' child nodes. It then converts the older "(...)" blank markers into numbered bracket markers
    ''' and establishes word positions.
    ''' </summary>
    Public Overrides Sub OpenLegacyV2(ByVal iterator As System.Xml.XPath.XPathNodeIterator, ByVal textFont As Font, ByVal textColor As Color)

        Dim count As Integer = 0
        Dim objWordItem As WordItem
        Dim strNodeName As String = String.Empty

        '-----------------------------------------------------------------------------------------------
        '   READ ATTRIBUTES
        '-----------------------------------------------------------------------------------------------
        If iterator.Current.HasAttributes Then

            Dim iteratorAttributes As System.Xml.XPath.XPathNodeIterator = iterator.Current.SelectChildren(System.Xml.XPath.XPathNodeType.Element)
            iteratorAttributes.Current.MoveToFirstAttribute()

            Do While iteratorAttributes.Current.MoveToNextAttribute

                Dim attributeName As String = iteratorAttributes.Current.Name

                Select Case attributeName
                    Case "Text" : Me.TextString1 = iteratorAttributes.Current.Value
                    Case "Answer" : Me.TextString2 = iteratorAttributes.Current.Value
                    Case "Marks" : Me.MarksValue = iteratorAttributes.Current.Value
                    Case "IsActive" : Me.IsActive = Boolean.Parse(iteratorAttributes.Current.Value)
                End Select

            Loop

        End If

        '-----------------------------------------------------------------------------------------------
        '   READ SUB NODES
        '-----------------------------------------------------------------------------------------------
        If iterator.Current.HasChildren Then

            While iterator.MoveNext()

                strNodeName = iterator.Current.Name

                Select Case strNodeName

                    Case "Words"

                        Dim myIterator As System.Xml.XPath.XPathNodeIterator = iterator.Current.SelectChildren(System.Xml.XPath.XPathNodeType.Element)

                        Do While myIterator.MoveNext()
                            ' Each word's text is the value of its element's first attribute.
                            ' MoveToParent returns to the element so that MoveNext continues among
                            ' its siblings.
                            myIterator.Current.MoveToFirstAttribute()
                            objWordItem = New WordItem
                            objWordItem.WordText = myIterator.Current.Value
                            ' Word characters use the legacy font passed in, since older files
                            ' carry no rich formatting for words.
                            objWordItem.WordCharacters = RichTextUtilities.TextToCharacters(objWordItem.WordText, textFont)
                            Me.Words.Add(objWordItem)
                            myIterator.Current.MoveToParent()
                            count += 1
                        Loop

                    Case "QuestionImage"
                        ' The picture is stored as base64 text in the node value and decoded into
                        ' PictureImage.
                        Me.PictureImage = ImageUtilities.ImageFromBase64String(iterator.Current.Value)

                End Select

            End While

        End If

        ' Only non-blank question text is converted. Its markers are renumbered in plain text
        ' first, and the RTF, spans and characters are then built from the result.
        If Me.TextString1.Trim <> String.Empty Then

            Me.TextString1 = UpdateLegacyNumberingStyle(Me.TextString1)
            Me.TextRtf1 = RichTextUtilities.LegacyTextToRtf(Me.TextString1, textFont, textColor)
            Me.TextSpans1 = New RichTextSpanCollection(Me.TextRtf1)
            Me.TextCharacters1 = RichTextUtilities.RichTextSpansToCharacters(Me.TextSpans1)

        End If

        ' The answer RTF is built before renumbering, because UpdateLegacyAnswerNumberingStyle
        ' works on RTF so it can color words. It also needs Words, which the child-node loop above
        ' has already filled.
        If Me.TextString2.Trim <> String.Empty Then

            Me.TextRtf2 = RichTextUtilities.LegacyTextToRtf(Me.TextString2, textFont, textColor)
            Me.TextRtf2 = UpdateLegacyAnswerNumberingStyle(Me.TextRtf2)
            Me.TextSpans2 = New RichTextSpanCollection(Me.TextRtf2)
            Me.TextCharacters2 = RichTextUtilities.RichTextSpansToCharacters(Me.TextSpans2)

        End If

        ' Positions in legacy files are always recomputed, since the older format stores none.
        Me.EstablishWordPositions(Me.TextRtf2)

    End Sub
    ''' <summary>
    ''' Loads the RTF into a scratch RichTextBox and searches for "[n]word" for each word in turn.
    ''' Each search starts where the previous match began, so the words must appear in order. After
    ''' the first miss, Find returns -1, the guard skips all later words, and their positions keep
    ''' their prior values.
    ''' </summary>
    Private Sub EstablishWordPositions(ByVal rtf As String)

        Dim strFind As String = String.Empty
        Dim myRichTextBox As New RichTextBox
        Dim myRichTextBoxFindValue As Integer

        Try

            myRichTextBox.Rtf = rtf

            For i As Integer = 0 To Me.Words.Count - 1

                If myRichTextBoxFindValue <> -1 Then
                    strFind = "[" & CType(i + 1, String) & "]" & Me.Words.Item(i).WordText
                    ' Passing Nothing for the options gives RichTextBoxFinds.None, which is a
                    ' case-insensitive search over the whole remaining text. For example, words
                    ' "cat" and "dog" search for "[1]cat", then "[2]dog" from the index of
                    ' "[1]cat".
                    myRichTextBoxFindValue = myRichTextBox.Find(strFind, myRichTextBoxFindValue, Nothing)
                    If myRichTextBoxFindValue <> -1 Then
                        ' Converts the character index of the match into the word position that is
                        ' stored on the item.
                        Me.Words.Item(i).WordPosition = RichTextUtilities.GetWordPositionFromText(myRichTextBox.Text, myRichTextBoxFindValue)
                    End If
                End If

            Next

        Finally

            If Not myRichTextBox Is Nothing Then
                myRichTextBox.Dispose()
            End If

        End Try

    End Sub
    ''' <summary>
    ''' Imports nothing for this item type from this format.
    ''' </summary>
    Public Overrides Sub OpenLegacyV1(ByVal iterator As System.Xml.XPath.XPathNodeIterator, ByVal textFont As Font, ByVal textColor As Color)


    End Sub
    ''' <summary>
    ''' A failed cast leaves the item unchanged. Otherwise the question, the answer and the word
    ''' list are all replaced from the editor.
    ''' </summary>
    Public Overrides Sub Update(ByVal objUTestItem As UTestItem)

        Dim objUItemFillBlank As UItemFillBlank

        Dim objWordItem As WordItem

        Try
            objUItemFillBlank = DirectCast(objUTestItem, UItemFillBlank)
        Catch ex As System.InvalidCastException
            Exit Sub
        End Try

        With Me

            '-----------------------------------------------------------------------------------------------
            '   GET VALUES FROM CONTROLS ON UItemFillBlank
            '-----------------------------------------------------------------------------------------------
            .TextRtf1 = objUItemFillBlank.TextQuestion.Rtf
            .TextString1 = objUItemFillBlank.TextQuestion.Text
            .TextSpans1 = New RichTextSpanCollection(.TextRtf1)
            .TextCharacters1 = RichTextUtilities.RichTextSpansToCharacters(.TextSpans1)
            .TextRtf2 = objUItemFillBlank.TextAnswer.Rtf
            .TextString2 = objUItemFillBlank.TextAnswer.Text
            .TextSpans2 = New RichTextSpanCollection(.TextRtf2)
            .TextCharacters2 = RichTextUtilities.RichTextSpansToCharacters(.TextSpans2)
            .MarksValue = objUItemFillBlank.TextMarks.Text
            ' As with the diagram item, only the exact text "0" makes the item a sample.
            If .MarksValue = "0" Then
                .IsSample = True
            Else
                .IsSample = False
            End If
            .Category = objUItemFillBlank.TextCategory.Text
            .Level = objUItemFillBlank.TextLevel.Text

            '-----------------------------------------------------------------------------------------------
            '   GET VALUES FROM MULT SEL WORDS LIST (WORD COLLECTION)
            '-----------------------------------------------------------------------------------------------
            Me.Words.Clear()

            For i As Integer = 0 To objUItemFillBlank.WordItems.Count - 1

                objWordItem = New WordItem
                objWordItem.WordText = objUItemFillBlank.WordItems.Item(i).WordText
                objWordItem.WordCharacters = objUItemFillBlank.WordItems.Item(i).WordCharacters
                objWordItem.WordPosition = objUItemFillBlank.WordItems.Item(i).WordPosition
                Me.Words.Add(objWordItem)

            Next

            '-----------------------------------------------------------------------------------------------
            '   DIAGRAM IMAGES
            '-----------------------------------------------------------------------------------------------
            If Not objUItemFillBlank.QuestionImage Is Nothing Then
                ' Stores a clone of the editor's image; an empty editor image clears the picture.
                Me.PictureImage = ImageUtilities.GetClonedImage(objUItemFillBlank.QuestionImage)
            Else
                Me.PictureImage = Nothing
            End If
            Me.PictureAlignment = objUItemFillBlank.ComboBoxAlignment.Text
            Me.ReplacementLineLength = objUItemFillBlank.ComboBoxLineLength.Text
            Me.KeepTogether = objUItemFillBlank.CheckBoxKeepTogether.Checked

        End With

    End Sub
    ''' <summary>
    ''' Shared helper for plain question text. It swaps each "(...)" for "[#]", then walks the
    ''' characters and replaces each "#" with a running counter. For example, "The (a) sat on (b)."
    ''' becomes "The [#] sat on [#]." and then "The [1] sat on [2]."
    ''' </summary>
    Private Shared Function UpdateLegacyNumberingStyle(ByVal text As String) As String

        Dim strHolder As String = String.Empty
        Dim rtbMarkedUpQuestion As RichTextBox = Nothing
        Dim myAnswerCounter As Integer
        Dim myIncrementString As String
        Dim myIncrement As Integer

        '-----------------------------------------------------------------------------------
        '
        '   PURPOSE: IF BRACKET STYLE () (ADDED WITH PRODUCTIVITY PACK 1.5) THEN CHANGE
        '   IT TO NUMBER STYLE: 1, 2, ETC..
        '
        '   [NOTE: YOU ONLY CHANGE TO THE NUMBER STYLE IN THE TEXT FIELD. THE () ARE
        '   REQUIRED WHEN PROCESSING THE ANSWER USING REGEX & BRACKETS ARE REQUIRED
        '   WHEN ADDING SEC 1 ANSWER AS A WORD ITEM]
        '
        '-----------------------------------------------------------------------------------
        Try
            rtbMarkedUpQuestion = New RichTextBox
            ' The lazy pattern ends each match at the first closing parenthesis, so "(a)(b)"
            ' becomes two markers rather than one.
            rtbMarkedUpQuestion.Text = Regex.Replace(text, "\(.*?\)", "[#]")

            myIncrementString = String.Empty

            ' TextLength is read again on every pass, so a marker that grows from "#" to "10" is
            ' handled. The last character is never examined, but an inserted "#" is always
            ' followed by "]".
            Do While myAnswerCounter < rtbMarkedUpQuestion.TextLength - 1

                rtbMarkedUpQuestion.Select(myAnswerCounter, 1)
                strHolder = rtbMarkedUpQuestion.SelectedText

                If strHolder = "#" Then
                    myIncrement += 1
                    myIncrementString = CType(myIncrement, String)
                    rtbMarkedUpQuestion.SelectedText = myIncrementString
                End If

                myAnswerCounter += 1

            Loop

            Return rtbMarkedUpQuestion.Text

        Finally

            If Not rtbMarkedUpQuestion Is Nothing Then
                rtbMarkedUpQuestion.Dispose()
            End If

        End Try

    End Function
    ''' <summary>
    ''' Works on RTF so formatting survives. It turns "(...)" into "[#]", colors each "[#]word" red
    ''' in word order, and then numbers the markers as the question helper does. The red color marks
    ''' the answer words in the key.
    ''' </summary>
    Private Function UpdateLegacyAnswerNumberingStyle(ByVal rtf As String) As String

        Dim strHolder As String = String.Empty
        Dim rtbHolder As New RichTextBox

        Try

            '------------------------------------------------------------------------------
            '   DETERMINE CHANGE FROM: "(" & i + 1 & ")" TO: "[#]"
            '------------------------------------------------------------------------------
            rtbHolder.Rtf = Regex.Replace(rtf, "\(.*?\)", "[#]")

            '------------------------------------------------------------------------------
            '   NOW SEARCH FOR POSITIONS OF [#] AND COLOR THE ORIGINAL WORD
            '------------------------------------------------------------------------------
            strHolder = String.Empty
            Dim FindValue1 As Integer
            For i As Integer = 0 To Me.Words.Count - 1

                'Example of Find Value: [#]Word
                If FindValue1 <> -1 Then
                    strHolder = "[#]" & Me.Words.Item(i).WordText
                    ' The search starts at the previous match, so words must occur in order. A
                    ' miss returns -1 and stops the coloring of every later word.
                    FindValue1 = rtbHolder.Find(strHolder, FindValue1, Nothing)

                    If FindValue1 <> -1 Then
                        ' Find selects the matched text, so the red color covers the whole marker
                        ' plus its word. Moving the start on by one keeps the next search from
                        ' matching the same marker again.
                        If rtbHolder.SelectionLength <> 0 Then
                            rtbHolder.SelectionColor = Color.Red
                            FindValue1 += 1
                        End If
                    End If
                End If

            Next

            '------------------------------------------------------------------------------
            '   NOW CONVERT [#] TO [i + 1]
            '------------------------------------------------------------------------------
            strHolder = String.Empty
            Dim myAnswerCounter As Integer
            Dim myIncrement As Integer
            Dim myIncrementString As String = String.Empty

            ' Numbers the markers through the selection so the surrounding RTF formatting,
            ' including the red just applied, is kept in the returned Rtf.
            Do While myAnswerCounter < rtbHolder.TextLength - 1

                rtbHolder.Select(myAnswerCounter, 1)
                strHolder = rtbHolder.SelectedText

                If strHolder = "#" Then
                    myIncrement += 1
                    myIncrementString = CType(myIncrement, String)
                    rtbHolder.SelectedText = myIncrementString
                End If

                myAnswerCounter += 1

            Loop

            'DONE
            Return rtbHolder.Rtf

        Finally

            If Not rtbHolder Is Nothing Then
                rtbHolder.Dispose()
            End If

        End Try

    End Function
    ''' <summary>
    ''' Recolors each "[n]word" in the answer RTF red, using the same ordered search as
    ''' EstablishWordPositions. ApplyFontChangeToText calls it after regenerating the RTF from
    ''' spans, so the key words are red again after a font or color change.
    ''' </summary>
    Private Function RefreshAnswerTextKeyColor(ByVal rtf As String) As String

        Dim myRichTextBox As New RichTextBox
        Dim strFind As String = String.Empty
        Dim myListCounter As String = String.Empty
        Dim myRichTextBoxFindValue As Integer

        Try

            '-----------------------------------------------------------------------------------------------
            '   IF INITIAL ASSESSMENT WAS DRAWN FROM V2 OR EARLIER FILE, APPLY KEY COLOR ON VERIFICATION
            '-----------------------------------------------------------------------------------------------
            myRichTextBox.Rtf = rtf

            For i As Integer = 0 To Me.Words.Count - 1

                myListCounter = CType(i + 1, String)

                If myRichTextBoxFindValue <> -1 Then
                    strFind = "[" & myListCounter & "]" & Me.Words.Item(i).WordText
                    myRichTextBoxFindValue = myRichTextBox.Find(strFind, myRichTextBoxFindValue, Nothing)

                    If myRichTextBoxFindValue <> -1 Then
                        If myRichTextBox.SelectionLength <> 0 Then
                            myRichTextBox.SelectionColor = Color.Red
                            myRichTextBoxFindValue += 1
                        End If
                    End If
                End If

            Next

            Return myRichTextBox.Rtf

        Finally

            If Not myRichTextBox Is Nothing Then
                myRichTextBox.Dispose()
            End If

        End Try

    End Function
    ''' <summary>
    ''' The item is offered to the spell checker if either the question or the answer qualifies.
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
    ''' A match in either the question or the answer counts as a hit.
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
    ''' Replaces text only in the question RTF and string. The answer text, and with it the
    ''' "[n]word" markers that Words depends on, is left unchanged.
    ''' </summary>
    Public Overrides Function ReplaceAll(ByVal searchValue As String, ByVal replaceValue As String, ByVal searchOptions As System.Windows.Forms.RichTextBoxFinds) As Integer

        Dim myReplacementInfo As New ReplacementInfo

        Try

            '---------------------------------------------------------
            '   PERFORM SEARCH AND REPLACE
            '---------------------------------------------------------
            myReplacementInfo = StringUtilities.ReplaceAll(searchValue, replaceValue, searchOptions, Me.TextRtf1)
            Me.TextRtf1 = myReplacementInfo.RtfString
            Me.TextString1 = myReplacementInfo.Text

            Return myReplacementInfo.NumberOfReplacements

        Finally
            myReplacementInfo = Nothing
        End Try

    End Function
    Public Overrides Sub ApplyFontChangeToText(ByVal applyChangeTo As FormatChangeInfo, ByVal newFont As Font, ByVal newColor As Color)

        ' Each text slot is updated in the same order: spans first, then RTF regenerated from the
        ' spans, then characters from the spans.
        Me.TextSpans1.ApplyFontChange(applyChangeTo, newFont, newColor)
        Me.TextRtf1 = RichTextUtilities.TextSpansToRtf(Me.TextSpans1)
        Me.TextCharacters1 = RichTextUtilities.RichTextSpansToCharacters(Me.TextSpans1)

        Me.TextSpans2.ApplyFontChange(applyChangeTo, newFont, newColor)
        Me.TextRtf2 = RichTextUtilities.TextSpansToRtf(Me.TextSpans2)
        ' Must follow the regeneration just above, otherwise the new RTF would replace the red key
        ' color again.
        Me.TextRtf2 = RefreshAnswerTextKeyColor(Me.TextRtf2)
        Me.TextCharacters2 = RichTextUtilities.RichTextSpansToCharacters(Me.TextSpans2)

        ' Each word carries its own characters, so it receives the same font and color change as
        ' the text.
        For Each objWordItem As WordItem In Me.Words
            objWordItem.ApplyFontChange(newFont, newColor)
        Next

    End Sub
    Public Overrides Function ItemHasPicture() As String

        Dim strReturnValue As String = "No"

        If Not Me.PictureImage Is Nothing Then
            strReturnValue = "Yes"
        End If

        Me.HasPicture = strReturnValue
        Return strReturnValue

    End Function
    ''' <summary>
    ''' Besides the four text collections, Words is cloned, so editing the clone's word list does
    ''' not touch the original. PictureImage is still shared by reference.
    ''' </summary>
    Public Overrides Function Clone() As Object

        '-----------------------------------------------------------------------------------
        '   MAKE SURE YOU MANUALLY CLONE REFERENCE TYPES 
        '   (AND ALSO IMPLEMENT "DISPOSE" TO DISPOSE REFERENCE TYPES WITHIN OBJECT GRAPH)
        '-----------------------------------------------------------------------------------

        'set references to clones of references
        Dim objItemFillBlank As ItemFillBlank = DirectCast(Me.MemberwiseClone, ItemFillBlank)

        'text
        objItemFillBlank.TextCharacters1 = DirectCast(Me.TextCharacters1.Clone, RichTextCharacterCollection)
        objItemFillBlank.TextCharacters2 = DirectCast(Me.TextCharacters2.Clone, RichTextCharacterCollection)
        objItemFillBlank.TextSpans1 = DirectCast(Me.TextSpans1.Clone, RichTextSpanCollection)
        objItemFillBlank.TextSpans2 = DirectCast(Me.TextSpans2.Clone, RichTextSpanCollection)

        'word collection
        objItemFillBlank.Words = DirectCast(Me.Words.Clone, WordItemCollection)

        Return objItemFillBlank

    End Function
    ''' <summary>
    ''' Words is disposed and released before the base Dispose runs; later calls skip this block
    ''' because of disposedValue.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)

        If Not Me.disposedValue Then
            If disposing Then

                'DISPOSE REFERENCE TYPES (DEEP CLONED ABOVE)

                'references to deep cloned members
                If Not Me._words Is Nothing Then
                    Me._words.Dispose()
                End If
                Me._words = Nothing

                'call base class dispose (dispose all derived class references before doing this)
                MyBase.Dispose(disposing)

            End If

        End If
        Me.disposedValue = True

    End Sub

End Class
''' <summary>
''' A block of instruction text with its own default font and color, taken from the instruction
''' settings rather than the question settings.
''' </summary>
<Serializable()> Public Class ItemInstructions
    Inherits TestDesignItem

    Private disposedValue As Boolean

    Public Sub New()

        MyBase.New()
        Me.MyType = "Instructions"

        'Default Setting (This default setting is set in the Constructor)
        Me.TextFont = CType(FormWorkspace.AppSettings.DefaultInstructionsFont.Clone, Font)              'Default Setting
        Me.TextColor = FormWorkspace.AppSettings.DefaultInstructionsColor              'Default Setting

    End Sub
    ''' <summary>
    ''' Returns Nothing for a missing writer; the "TextSpans1" block is read back under the same
    ''' name by ReadProperties.
    ''' </summary>
    Public Overrides Function WriteProperties(ByVal writer As Xml.XmlTextWriter) As Xml.XmlTextWriter

        If writer Is Nothing Then
            Return Nothing
        End If

        writer.WriteStartElement("Instructions")

        writer = XmlUtilities.WriteProperties(writer, Me, String.Empty)
        writer = Me.TextSpans1.WriteProperties(writer, "TextSpans1")

        writer.WriteEndElement()

        Return writer

    End Function
    Public Overrides Sub ReadProperties(ByVal iterator As System.Xml.XPath.XPathNodeIterator)

        XmlUtilities.ReadProperties(iterator, Me)

        Me.TextSpans1.ReadProperties(iterator, "TextSpans1")
        Me.TextCharacters1 = RichTextUtilities.RichTextSpansToCharacters(Me.TextSpans1)

    End Sub
    ''' <summary>
    ''' A Text attribute immediately builds the RTF, spans and characters in the legacy font and
    ''' color; IsActive is parsed with Boolean.Parse.
    ''' </summary>
    Public Overrides Sub OpenLegacyV2(ByVal iterator As System.Xml.XPath.XPathNodeIterator, ByVal textFont As Font, ByVal textColor As Color)

        Dim nodeName As String = String.Empty
        Dim prevNodeName As String

        '-----------------------------------------------------------------------------------------------
        '   READ ATTRIBUTES
        '-----------------------------------------------------------------------------------------------
        If iterator.Current.HasAttributes Then

            Dim iteratorAttributes As System.Xml.XPath.XPathNodeIterator = iterator.Current.SelectChildren(System.Xml.XPath.XPathNodeType.Element)
            iteratorAttributes.Current.MoveToFirstAttribute()

            Do While iteratorAttributes.Current.MoveToNextAttribute()

                Dim attributeName As String = iteratorAttributes.Current.Name

                Select Case attributeName

                    Case "Text"
                        Me.TextString1 = iteratorAttributes.Current.Value
                        Me.TextRtf1 = RichTextUtilities.LegacyTextToRtf(Me.TextString1, textFont, textColor)
                        Me.TextSpans1 = New RichTextSpanCollection(Me.TextRtf1)
                        Me.TextCharacters1 = RichTextUtilities.RichTextSpansToCharacters(Me.TextSpans1)
                    Case "IsActive"
                        Me.IsActive = Boolean.Parse(iteratorAttributes.Current.Value)
                End Select

            Loop

        End If

        ' Moves through the remaining child nodes, reading only their names; nothing from them is
        ' stored.
        If iterator.Current.HasChildren Then

            Do While iterator.MoveNext

                nodeName = iterator.Current.Name
                prevNodeName = nodeName

            Loop

        End If

    End Sub
    ''' <summary>
    ''' Steps the navigator to the node's first child, then iterates over the child elements. For
    ''' each child it reads the value of the second attribute, but only the first child (count 0)
    ''' supplies the text. For example, with three children only the first child's second attribute
    ''' is used.
    ''' </summary>
    Public Overrides Sub OpenLegacyV1(ByVal iterator As System.Xml.XPath.XPathNodeIterator, ByVal textFont As Font, ByVal textColor As Color)

        Dim count As Integer = 0

        iterator.Current.MoveToNextAttribute()
        iterator.Current.MoveToParent()
        iterator.Current.MoveToFirstChild()
        iterator = iterator.Current.SelectChildren(System.Xml.XPath.XPathNodeType.Element)

        While iterator.MoveNext()

            iterator.Current.MoveToFirstAttribute()
            iterator.Current.MoveToNextAttribute()
            If count = 0 Then
                Me.TextString1 = iterator.Current.Value
                Me.TextRtf1 = RichTextUtilities.LegacyTextToRtf(Me.TextString1, textFont, textColor)
                Me.TextSpans1 = New RichTextSpanCollection(Me.TextRtf1)
                Me.TextCharacters1 = RichTextUtilities.RichTextSpansToCharacters(Me.TextSpans1)
            End If

            iterator.Current.MoveToParent()
            count += 1

        End While

    End Sub
    ''' <summary>
    ''' A failed cast leaves the item unchanged. Here the plain text is read before the RTF, and the
    ''' spans and characters are then built from that RTF.
    ''' </summary>
    Public Overrides Sub Update(ByVal objUTestItem As UTestItem)

        Dim objUItemInstructions As UItemInstructions

        Try
            objUItemInstructions = DirectCast(objUTestItem, UItemInstructions)
        Catch ex As System.InvalidCastException
            Exit Sub
        End Try

        With Me

            '-----------------------------------------------------------------------------------------------
            '   GET VALUES FROM CONTROLS ON UItemInstructions
            '-----------------------------------------------------------------------------------------------
            .TextString1 = objUItemInstructions.TextInstructions.Text
            .TextRtf1 = objUItemInstructions.TextInstructions.Rtf
            .TextSpans1 = New RichTextSpanCollection(Me.TextRtf1)
            .TextCharacters1 = RichTextUtilities.RichTextSpansToCharacters(Me.TextSpans1)

            '-----------------------------------------------------------------------------------------------
            '   SET KEEP TOGETHER
            '-----------------------------------------------------------------------------------------------
            .KeepTogether = objUItemInstructions.CheckBoxKeepTogether.Checked

        End With

    End Sub
    ''' <summary>
    ''' Only the instruction text is offered to the spell checker.
    ''' </summary>
    Public Overrides Function PreSpellCheck() As Boolean

        If SpellingUtilities.PreSpellCheck(Me.TextString1) Then
            Return True
        Else
            Return False
        End If

    End Function
    ''' <summary>
    ''' Search looks at the plain instruction text only.
    ''' </summary>
    Public Overrides Function PreSearch(ByVal searchValue As String, ByVal searchOptions As System.Windows.Forms.RichTextBoxFinds) As Boolean

        If StringUtilities.PreSearch(searchValue, searchOptions, Me.TextString1) Then
            Return True
        Else
            Return False
        End If

    End Function
    ''' <summary>
    ''' Replaces text in TextRtf1 and TextString1 and returns the count from ReplacementInfo.
    ''' </summary>
    Public Overrides Function ReplaceAll(ByVal searchValue As String, ByVal replaceValue As String, ByVal searchOptions As System.Windows.Forms.RichTextBoxFinds) As Integer

        Dim myReplacementInfo As New ReplacementInfo

        Try

            '---------------------------------------------------------
            '   PERFORM SEARCH AND REPLACE
            '---------------------------------------------------------
            myReplacementInfo = StringUtilities.ReplaceAll(searchValue, replaceValue, searchOptions, Me.TextRtf1)
            Me.TextRtf1 = myReplacementInfo.RtfString
            Me.TextString1 = myReplacementInfo.Text

            Return myReplacementInfo.NumberOfReplacements

        Finally
            myReplacementInfo = Nothing
        End Try

    End Function
    Public Overrides Sub ApplyFontChangeToText(ByVal applyChangeTo As FormatChangeInfo, ByVal newFont As Font, ByVal newColor As Color)

        MyBase.ApplyFontChangeToText(applyChangeTo, newFont, newColor)

    End Sub
    ''' <summary>
    ''' Always "No", and unlike the question items it does not update HasPicture.
    ''' </summary>
    Public Overrides Function ItemHasPicture() As String

        Return "No"

    End Function
    ''' <summary>
    ''' Clones the character and span collections; the fonts and other reference fields stay shared
    ''' through MemberwiseClone.
    ''' </summary>
    Public Overrides Function Clone() As Object

        '-----------------------------------------------------------------------------------
        '   MAKE SURE YOU MANUALLY CLONE REFERENCE TYPES 
        '   (AND ALSO IMPLEMENT "DISPOSE" TO DISPOSE REFERENCE TYPES WITHIN OBJECT GRAPH)
        '-----------------------------------------------------------------------------------

        'set references to clones of references
        Dim objItemInstructions As ItemInstructions = DirectCast(Me.MemberwiseClone, ItemInstructions)

        'text
        objItemInstructions.TextCharacters1 = DirectCast(Me.TextCharacters1.Clone, RichTextCharacterCollection)
        objItemInstructions.TextSpans1 = DirectCast(Me.TextSpans1.Clone, RichTextSpanCollection)

        Return objItemInstructions

    End Function
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)

        If Not Me.disposedValue Then
            If disposing Then

                'call base class dispose (dispose all derived class references before doing this)
                MyBase.Dispose(disposing)

            End If

        End If
        Me.disposedValue = True

    End Sub

End Class
End Namespace
