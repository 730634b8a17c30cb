Imports Keyoti.RapidSpell
Imports System.Xml
Imports System.Xml.XPath
Imports ZallaLor.AYTRichTextBoxPrintControl

Namespace ZallaLor.ValraVo
''' <summary>
''' Base of every test item. It keeps two rich-text versions of the stem, the numbering and marks
''' formats, and the layout options. Reading, writing, legacy opening, editor updates, search, spell
''' check and cloning are empty here and are filled in by subclasses.
''' </summary>
<Serializable()> Public Class TestItem
    Implements IDisposable
    Implements ICloneable

#Region "Private Members"

    ''' <summary>
    ''' False by default. TestQuestionItem sets it True, and TestDesignItem leaves it False.
    ''' </summary>
    Private _isQuestion As Boolean

    Private _isSample As Boolean

    'numbering/marking
    Private _isNumberingRestart As Boolean 'set is separate class
    ''' <summary>
    ''' A numbering restart with no number given starts again at 1.
    ''' </summary>
    Private _numberingRestartNumber As Integer = 1

    ' Auto-number that is added to the Letter(mytype plus the incremented counter)
    'these conbind to create the My BulletAndOrNumbering property, which is not visible as it
    'is assigned when spell check is applied and as numbering and level options are changed in the
    'last 2 they are needed for formatting as well as numbering - hence thier existence in this class
    'this component serves two numbering method liner and barcode which nees the contents of the letter number
    'not the complete charString - for items use bullet and number string which is same as q number

    Private _myType As String = String.Empty
    ''' <summary>
    ''' MyType, MyTypeCount and MyTypeAndCount are stored independently. Setting one never updates
    ''' the others here.
    ''' </summary>
    Private _myTypeCount As Integer
    Private _myTypeAndCount As String = String.Empty

    'True if question or response of multiple choice is active
    '**note that deleted item are actually just being moved to the Hold collection
    'not being deleted completely so that the undolist has the full restore data
    'however held items are marked inactive and not shown
    Private _isactive As Boolean = True
    Private _isFiltered As Boolean = True 'filtered by ucFilter criteria - true if no filter applied
    Private _filterShow As Boolean 'used to set isFiltered = true - showing filtered out items
    'show all deactivates filter effect in viewing (mult of deactivation of filter checkbox and
    'select wirh criteria). if select w criteria radio clicked then filterShow is true for the
    'formerly filtered out items. if show A is clicked first then the filteing checkbox is set to
    'false and when clicked again the filterShow is set back to initial state to not show filtered items
    Private _index As Integer
    ''' <summary>
    ''' Kept apart from Index. TestItemCollection.ResetIndexing rewrites Index only, so
    ''' OriginalIndex keeps its value through removals.
    ''' </summary>
    Private _originalIndex As Integer
    Private _key As String = String.Empty
    Private _hasText As Boolean
    ''' <summary>
    ''' Holds the text "Yes" or "No" once a subclass's ItemHasPicture has recorded it. Until then it
    ''' is empty.
    ''' </summary>
    Private _hasPicture As String = String.Empty
    Private _marksValue As String = String.Empty 'using actual text in mark box
    Private _questionNumber As String = String.Empty
    Private _itemNumber As Integer 'used to renumbering

    ''' <summary>
    ''' TextFont starts as Nothing here. Question subclasses assign a cloned default, and Dispose
    ''' checks for Nothing before disposing it.
    ''' </summary>
    Private _textFont As System.Drawing.Font
    Private _textColor As System.Drawing.Color
    Private _numberingFont As System.Drawing.Font
    ''' <summary>
    ''' These black defaults are overwritten by the constructor from application settings.
    ''' </summary>
    Private _numberingColor As System.Drawing.Color = Drawing.Color.Black
    Private _marksFont As System.Drawing.Font
    Private _marksColor As System.Drawing.Color = Drawing.Color.Black
    ''' <summary>
    ''' Text 1 is held in four forms: plain string, RTF, spans and characters. Spans are built from
    ''' the RTF and characters from the spans, so any change to the RTF must be followed by
    ''' rebuilding both, in that order. Text 2 follows the same rule.
    ''' </summary>
    Private _textString1 As String = String.Empty
    Private _textRtf1 As String = String.Empty
    Private _textCharacters1 As New RichTextCharacterCollection
    Private _textSpans1 As New RichTextSpanCollection
    Private _textString2 As String = String.Empty
    Private _textRtf2 As String = String.Empty
    Private _textCharacters2 As New RichTextCharacterCollection
    Private _textSpans2 As New RichTextSpanCollection


    ''' <summary>
    ''' Items are kept together by default. "Top Left" is also the alignment that PictureAlign 0
    ''' leaves in place.
    ''' </summary>
    Private _keepTogether As Boolean = True
    Private _pictureAlignment As String = "Top Left"
    Private _replacementLineLength As String = "Standard"

    Private _numberingStyle As Integer '0 is none, 1 is bullet, 2 is number, 3 is number and letter
    Private _pictureAlign As Integer
    Private _level As String = String.Empty
    Private _category As String = String.Empty

#End Region

#Region "Properties"

    <System.ComponentModel.Browsable(True)> _
    Public Property IsQuestion() As Boolean
        Get
            Return _isQuestion
        End Get
        Set(ByVal value As Boolean)
            _isQuestion = value
        End Set
    End Property
    <System.ComponentModel.Browsable(True)> _
    Public Property IsSample() As Boolean
        Get
            Return _isSample
        End Get
        Set(ByVal value As Boolean)
            _isSample = value
        End Set
    End Property

    'numbering/marking
    <System.ComponentModel.Browsable(True)> _
    Public Property IsNumberingRestart() As Boolean
        Get
            Return _isNumberingRestart
        End Get
        Set(ByVal value As Boolean)
            _isNumberingRestart = value
        End Set
    End Property
    <System.ComponentModel.Browsable(True)> _
        Public Property NumberingRestartNumber() As Integer
        Get
            Return _numberingRestartNumber
        End Get
        Set(ByVal value As Integer)
            _numberingRestartNumber = value
        End Set
    End Property

    <System.ComponentModel.Browsable(True)> _
  Public Property MyType() As String
        Get
            Return _myType
        End Get
        Set(ByVal Value As String)
            _myType = Value
        End Set
    End Property


    <System.ComponentModel.Browsable(True)> _
        Public Property MyTypeCount() As Integer
        Get
            Return _myTypeCount
        End Get
        Set(ByVal Value As Integer)
            _myTypeCount = Value
        End Set
    End Property


    <System.ComponentModel.Browsable(True)> _
      Public Property MyTypeAndCount() As String
        Get
            Return _myTypeAndCount
        End Get
        Set(ByVal Value As String)
            _myTypeAndCount = Value
        End Set
    End Property

    'True if question or response of multiple choice is active
    <System.ComponentModel.Browsable(True)> _
    Public Property IsActive() As Boolean
        Get
            Return _isactive
        End Get
        Set(ByVal value As Boolean)
            _isactive = value
        End Set
    End Property
    <System.ComponentModel.Browsable(True)> _
    Public Property IsFiltered() As Boolean
        Get
            Return _isFiltered
        End Get
        Set(ByVal value As Boolean)
            _isFiltered = value
        End Set
    End Property
    <System.ComponentModel.Browsable(True)> _
    Public Property FilterShow() As Boolean
        Get
            Return _filterShow
        End Get
        Set(ByVal value As Boolean)
            _filterShow = value
        End Set
    End Property

    <System.ComponentModel.Browsable(True)> _
    Public Property Index() As Integer
        Get
            Return _index
        End Get
        Set(ByVal value As Integer)
            _index = value
        End Set
    End Property

    <System.ComponentModel.Browsable(True)> _
    Public Property OriginalIndex() As Integer
        Get
            Return _originalIndex
        End Get
        Set(ByVal value As Integer)
            _originalIndex = value
        End Set
    End Property

    <System.ComponentModel.Browsable(True)> _
    Public Property Key() As String
        Get
            Return _key
        End Get
        Set(ByVal value As String)
            _key = value
        End Set
    End Property

    <System.ComponentModel.Browsable(True)> _
    Public Property HasText() As Boolean
        Get
            Return _hasText
        End Get
        Set(ByVal value As Boolean)
            _hasText = value
        End Set
    End Property

    <System.ComponentModel.Browsable(True)> _
    Public Property HasPicture() As String
        Get
            Return _hasPicture
        End Get
        Set(ByVal value As String)
            _hasPicture = value
        End Set
    End Property

    <System.ComponentModel.Browsable(True)> _
     Public Property MarksValue() As String
        Get
            Return _marksValue
        End Get
        Set(ByVal value As String)
            _marksValue = value
        End Set
    End Property

    <System.ComponentModel.Browsable(True)> _
    Public Property QuestionNumber() As String
        Get
            Return _questionNumber
        End Get
        Set(ByVal value As String)
            _questionNumber = value
        End Set
    End Property

    <System.ComponentModel.Browsable(True)> _
    Public Property ItemNumber() As Integer 'used for renumbering
        Get
            Return _itemNumber
        End Get
        Set(ByVal value As Integer)
            _itemNumber = value
        End Set
    End Property


    <System.ComponentModel.Browsable(True)> _
    Public Property TextFont() As System.Drawing.Font
        Get
            Return _textFont
        End Get
        Set(ByVal value As System.Drawing.Font)
            _textFont = value
        End Set
    End Property


    <System.ComponentModel.Browsable(True)> _
Public Property TextColor() As System.Drawing.Color
        Get
            Return _textColor
        End Get
        Set(ByVal value As System.Drawing.Color)
            _textColor = value
        End Set
    End Property


    <System.ComponentModel.Browsable(True)> _
    Public Property NumberingFont() As System.Drawing.Font
        Get
            Return _numberingFont
        End Get
        Set(ByVal value As System.Drawing.Font)
            _numberingFont = value
        End Set
    End Property


    <System.ComponentModel.Browsable(True)> _
    Public Property NumberingColor() As System.Drawing.Color
        Get
            Return _numberingColor
        End Get
        Set(ByVal value As System.Drawing.Color)
            _numberingColor = value
        End Set
    End Property


    <System.ComponentModel.Browsable(True)> _
    Public Property MarksFont() As System.Drawing.Font
        Get
            Return _marksFont
        End Get
        Set(ByVal value As System.Drawing.Font)
            _marksFont = value
        End Set
    End Property


    <System.ComponentModel.Browsable(True)> _
    Public Property MarksColor() As System.Drawing.Color
        Get
            Return _marksColor
        End Get
        Set(ByVal value As System.Drawing.Color)
            _marksColor = value
        End Set
    End Property

    <System.ComponentModel.Browsable(True)> _
Public Property TextString1() As String
        Get
            Return _textString1
        End Get
        Set(ByVal value As String)
            _textString1 = value
        End Set
    End Property

    <System.ComponentModel.Browsable(True)> _
Public Property TextRtf1() As String
        Get
            Return _textRtf1
        End Get
        Set(ByVal value As String)
            _textRtf1 = value
        End Set
    End Property
    Friend Property TextCharacters1() As RichTextCharacterCollection
        Get
            Return _textCharacters1
        End Get
        Set(ByVal value As RichTextCharacterCollection)
            _textCharacters1 = value
        End Set
    End Property

    Friend Property TextSpans1() As RichTextSpanCollection
        Get
            Return _textSpans1
        End Get
        Set(ByVal value As RichTextSpanCollection)
            _textSpans1 = value
        End Set
    End Property


    ''properties for rtf text with no type numbering
    ''this is needed for true False type questions
    ''which need two stem versions depending on the
    ''question type
    <System.ComponentModel.Browsable(True)> _
Public Property TextString2() As String
        Get
            Return _textString2
        End Get
        Set(ByVal value As String)
            _textString2 = value
        End Set
    End Property
    <System.ComponentModel.Browsable(True)> _
Public Property TextRtf2() As String
        Get
            Return _textRtf2
        End Get
        Set(ByVal value As String)
            _textRtf2 = value
        End Set
    End Property
    Friend Property TextCharacters2() As RichTextCharacterCollection
        Get
            Return _textCharacters2
        End Get
        Set(ByVal value As RichTextCharacterCollection)
            _textCharacters2 = value
        End Set
    End Property

    Friend Property TextSpans2() As RichTextSpanCollection
        Get
            Return _textSpans2
        End Get
        Set(ByVal value As RichTextSpanCollection)
            _textSpans2 = value
        End Set
    End Property


    <System.ComponentModel.Browsable(True)> _
    Public Property KeepTogether() As Boolean
        Get
            Return _keepTogether
        End Get
        Set(ByVal value As Boolean)
            _keepTogether = value
        End Set
    End Property

    <System.ComponentModel.Browsable(True)> _
Public Property PictureAlignment() As String
        Get
            Return _pictureAlignment
        End Get
        Set(ByVal value As String)
            _pictureAlignment = value
        End Set
    End Property

    <System.ComponentModel.Browsable(True)> _
    Public Property ReplacementLineLength() As String
        Get
            Return _replacementLineLength
        End Get
        Set(ByVal value As String)
            _replacementLineLength = value
        End Set
    End Property


    ''' <value>
    '''  Describes how number is displayed
    ''' </value>
    ''' None, Number, Bullet, Letters, Etc.
    ''' <remarks></remarks>
    Public Property NumberingStyle() As Integer
        Get
            Return _numberingStyle
        End Get
        Set(ByVal value As Integer)
            _numberingStyle = value
        End Set
    End Property

    ''' <value>
    ''' used to take information from old file format
    ''' and put into new XmlFormat
    ''' </value>
    ''' <remarks>
    ''' 0 for missing;1-7 for good orientations
    ''' </remarks>
    <System.ComponentModel.Browsable(True)> _
    Public Property PictureAlign() As Integer
        Get
            Return _pictureAlign
        End Get
        Set(ByVal value As Integer)
            ' The raw number is kept as given, including 0 and values outside 1 to 7.
            _pictureAlign = value
            If Not value = 0 Then 'since default is top left and need to keep null for writing
                ConvertAlignValueToPictureAlignment(value)
            End If

        End Set
    End Property
    ''' <summary>
    ''' Maps 1 to 7 onto the alignment strings. Any other number falls through the Select and leaves
    ''' PictureAlignment as it was, so "Top Left" stays for 0 and for values such as 8.
    ''' </summary>
    Private Sub ConvertAlignValueToPictureAlignment(ByVal value As Integer)

        'convert value to string
        Select Case value
            Case 1
                Me.PictureAlignment = "Top Center"
            Case 2
                Me.PictureAlignment = "Top Right"
            Case 3
                Me.PictureAlignment = "Left of Text"
            Case 4
                Me.PictureAlignment = "Right of Text"
            Case 5
                Me.PictureAlignment = "Bottom Left"
            Case 6
                Me.PictureAlignment = "Bottom Center"
            Case 7
                Me.PictureAlignment = "Bottom Right"
        End Select
    End Sub

    <System.ComponentModel.Browsable(True)> _
    Public Property Level() As String
        Get
            Return _level
        End Get
        Set(ByVal value As String)
            _level = value
        End Set
    End Property


    <System.ComponentModel.Browsable(True)> _
  Public Property Category() As String
        Get
            Return _category
        End Get
        Set(ByVal value As String)
            _category = value
        End Set
    End Property

#End Region

    ''' <summary>
    ''' The default fonts are cloned because Dispose disposes the numbering and marks fonts. Sharing
    ''' the application-setting fonts would dispose them for every other item too.
    ''' </summary>
    Public Sub New()

        'these settings will come (later) from user settings 
        'now they will come from application settings
        Me.NumberingFont = CType(FormWorkspace.AppSettings.DefaultNumberingFont.Clone, Font)
        ' Colors are structures copied on assignment, so they need no clone.
        Me.NumberingColor = FormWorkspace.AppSettings.DefaultNumberingColor
        Me.MarksFont = CType(FormWorkspace.AppSettings.DefaultMarksFont.Clone, Font)

        Me.MarksColor = FormWorkspace.AppSettings.DefaultMarksColor

    End Sub

    ''' <summary>
    ''' The base writes nothing and returns the same writer, so a subclass without an override
    ''' produces no element for the item.
    ''' </summary>
    Public Overridable Function WriteProperties(ByVal writer As XmlTextWriter) As XmlTextWriter
        'used in TestItems to write varies properites

        'subclasses over-ride

        Return writer
    End Function

    Public Overridable Sub ReadProperties(ByVal iterator As XPathNodeIterator)
        'subclasses
    End Sub
    ''' <summary>
    ''' The base does nothing, so a subclass without an override imports no legacy data.
    ''' </summary>
    Public Overridable Sub OpenLegacyV1(ByVal iterator As XPathNodeIterator, ByVal textFont As Font, ByVal textColor As Color)
        'used in EssayFileConverter to open legacy data
        'subclasses over-ride

    End Sub
    Public Overridable Sub OpenLegacyV2(ByVal iterator As XPathNodeIterator, ByVal textFont As Font, ByVal textColor As Color)
        'used in EssayFileConverter to open legacy data
        'subclasses over-ride


    End Sub
    ''' <summary>
    ''' The base ignores the editor control. Only subclasses copy its contents into the item.
    ''' </summary>
    Public Overridable Sub Update(ByVal objUTestItem As UTestItem)
        'subclasses overried
    End Sub


    Public Overridable Sub UpdateNumberingStyle()

    End Sub


    'used to search and replace - should be defined in each of the test items classes - that have text
    'called only in roots to rich text chain of confirmation on search and replace calls
    'always encompass every searchable string in each test classes so cannot just call levels
    Public Overridable Function PreSpellCheck() As Boolean
        ' The base reports no text needing a spell check. Subclasses with text override this.
        Return False
    End Function
    Public Overridable Function PreSearch(ByVal searchValue As String, ByVal searchOptions As RichTextBoxFinds) As Boolean
        Return False
    End Function
    Public Overridable Function ReplaceAll(ByVal searchValue As String, ByVal replaceValue As String, ByVal searchOptions As RichTextBoxFinds) As Integer
        ' Nothing converts to 0 for an Integer, so the base reports zero replacements.
        Return Nothing
    End Function

    Public Overridable Sub Randomize()

    End Sub
    ''' <summary>
    ''' Takes plain imported text, not RTF. A leading "&lt;p&gt;" is dropped, and every other
    ''' "&lt;p&gt;" in any letter case becomes two line breaks; e.g. "&lt;p&gt;One&lt;P&gt;Two"
    ''' gives "One", CrLf, CrLf, "Two". Closing "&lt;/p&gt;" tags are left as they are. The text
    ''' must not be Nothing, since its Length is read first.
    ''' </summary>
    Public Sub ImportText(ByVal text As String)
        'here imported text is not in rtf and could have random <p> tags in it
        If text.Length = 3 Then
            ' The length guards keep Substring(0, 3) from running on text shorter than three
            ' characters. A string that is only "<p>" becomes empty.
            If text.Substring(0, 3).ToLower = "<p>" Then
                text = String.Empty
            End If
        End If
        If text.Length > 3 Then
            If text.Substring(0, 3).ToLower = "<p>" Then
                text = text.Substring(3)
            End If
        End If

        'then replace <p> string with paragraph marks
        'open ended <p> is taken as simply <p>
        text = System.Text.RegularExpressions.Regex.Replace(text, "<p>", ControlChars.CrLf + ControlChars.CrLf, System.Text.RegularExpressions.RegexOptions.IgnoreCase)


        ' TextRtf1 is made from the plain string in the item's own font and color. Spans are then
        ' built from it before the characters, which come from the spans.
        Me.TextRtf1 = RichTextUtilities.LegacyTextToRtf(text, Me.TextFont, Me.TextColor)
        Me.TextString1 = text
        Me.TextSpans1 = New RichTextSpanCollection(Me.TextRtf1)
        Me.TextCharacters1 = RichTextUtilities.RichTextSpansToCharacters(Me.TextSpans1)

    End Sub

    ''' <summary>
    ''' The font is stored as given, not cloned, and is disposed when this item is disposed. The
    ''' font it replaces is not disposed here.
    ''' </summary>
    Public Sub ChangeNumberingFontAndColor(ByVal newFont As Font, ByVal newColor As Color)
        Me.NumberingFont = newFont
        Me.NumberingColor = newColor


    End Sub
    ''' <summary>
    ''' Same ownership as the numbering font: stored as given and disposed with the item.
    ''' </summary>
    Public Sub ChangeMarksFontAndColor(ByVal newFont As Font, ByVal newColor As Color)
        Me.MarksFont = newFont
        Me.MarksColor = newColor

    End Sub

    ''in this version text font and color changing are done
    ''at section level - so these are set arbitrarily on power selection
    ''and not in the selection
    ''in later versions they will be in multiple spans here as well
    Public Sub ChangeTextFontAndColor(ByVal newFont As Font, ByVal newColor As Color)
        ' Unlike the numbering and marks setters, this clones the font, so the caller keeps its
        ' own font.
        Me.TextFont = CType(newFont.Clone, Font)
        Me.TextColor = newColor
    End Sub

    '''''''~~used in ReviewLayout
    Public Overridable Sub ApplyFontChangeToText(ByVal applyChangeTo As FormatChangeInfo, ByVal newFont As Font, ByVal newColor As Color)
        'changing the text font - changes charcter collection colors and fonts not the originals 
        'but when rtf is made from the changed collection - it should make a new rtf and the font info will be changed
        'in that then when charCollection is taken from newer TestItem it will have the new font and color

        '1. change spans (whcih charactres come from originally) - this will change charCollection
        '2. make new rtf from changed spans

        ''do to text and responses
        ''but not say header and footer
        Me.TextSpans1.ApplyFontChange(applyChangeTo, newFont, newColor)
        Me.TextRtf1 = RichTextUtilities.TextSpansToRtf(Me.TextSpans1)
        ' Characters are rebuilt too, because they come from the spans and not from the RTF.
        Me.TextCharacters1 = RichTextUtilities.RichTextSpansToCharacters(Me.TextSpans1)

        ' The second stem version gets the same change, so both versions keep the same format.
        Me.TextSpans2.ApplyFontChange(applyChangeTo, newFont, newColor)
        Me.TextRtf2 = RichTextUtilities.TextSpansToRtf(Me.TextSpans2)
        Me.TextCharacters2 = RichTextUtilities.RichTextSpansToCharacters(Me.TextSpans2)


    End Sub

    ''subclasses with a picture over-ride
    Public Overridable Function ItemHasPicture() As String
        ' The base answers "No" without touching HasPicture.
        Return "No"
    End Function


    'subclasses over-ride
    Public Overridable Function Clone() As Object Implements System.ICloneable.Clone
        ' The base returns Nothing. TestItemCollection.Clone adds whatever Clone returns, so a
        ' subclass without an override becomes a Nothing entry in the copy.
        Return Nothing
    End Function

#Region " IDisposable Support "
    ' Do not change or add Overridable to these methods.
    ' Put cleanup code in Dispose(ByVal disposing As Boolean).
    Private disposedValue As Boolean = False        ' To detect redundant calls
    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        ' Disposes the four text collections and the three fonts this item holds. Any other object
        ' still holding one of these fonts will find it disposed.
        If Not Me.disposedValue Then
            If disposing Then

                If Me._textCharacters1 IsNot Nothing Then
                    Me._textCharacters1.Dispose()
                End If
                If Me._textCharacters2 IsNot Nothing Then
                    Me._textCharacters2.Dispose()
                End If
                If Me._textSpans1 IsNot Nothing Then
                    Me._textSpans1.Dispose()
                End If
                If Me._textSpans2 IsNot Nothing Then
                    Me._textSpans2.Dispose()
                End If
                If Me._textFont IsNot Nothing Then
                    Me._textFont.Dispose()
                End If

                If Me._marksFont IsNot Nothing Then
                    Me._marksFont.Dispose()
                End If
                If Me._numberingFont IsNot Nothing Then
                    Me._numberingFont.Dispose()
                End If

            End If
        End If
        ' The flag is set even for a call with disposing False, so a later call with True frees
        ' nothing.
        Me.disposedValue = True
    End Sub

    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class

''' <summary>
''' A non-question item that has text. IsQuestion stays False, and TextFont stays Nothing because
''' only the base constructor runs.
''' </summary>
<Serializable()> Public Class TestDesignItem
    Inherits TestItem
    Public Sub New()
        Me.HasText = True 'used to size response space
    End Sub

End Class

End Namespace
