' Holds the application's preferences: window and dialog placement, default fonts and colors, zoom
' levels, panel widths, true/false labels, notification flags and the default title, header and
' footer settings for documents and answer sheets. It saves them to and loads them from an
' appsettings.xml file in the application data folder. ApplicationSettings is the root object. Its
' constructor fills in the fonts. WriteProperties emits the flat values under the "Settings"
' prefix and then has each nested object write its own section. ReadProperties visits the same
' sections in the same order from an iterator placed on the root element. The smaller classes
' below each hold a few defaulted values and pass their own serialization to XmlUtilities with a
' prefix chosen by the caller.
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.ComponentModel
Imports System.IO
Imports System.Xml

Namespace ZallaLor.ValraVo

  ''' <summary>
  ''' Root of all settings: build it with New, let ReadProperties overwrite the defaults from disk,
  ''' change values through the properties, save with WriteProperties, and call Dispose to release
  ''' the nested objects it owns.
  ''' </summary>
  Public Class ApplicationSettings
    Implements IDisposable

    ''' <summary>
    ''' Main window placement, splitter position included; until a saved file is read it carries the
    ''' WindowLocationSize defaults of 780 by 580 at 100,100, maximized, with the splitter at 450.
    ''' </summary>
    Private _appWindowLocationSize As New WindowLocationSize
    ''' <summary>
    ''' The picture editor, design editor and help window each get their own EditorLocationSize
    ''' instance, so changing one never moves the others; each starts at 750 by 500 at 100,100,
    ''' maximized, with the splitter at 250.
    ''' </summary>
    Private _pictureEditorLocationSize As New EditorLocationSize
    Private _designEditorLocationSize As New EditorLocationSize
    Private _helpWindowLocationSize As New EditorLocationSize

    ''' <summary>
    ''' Search dialog position and match options, written and read under the "SearchDialog" prefix.
    ''' </summary>
    Private _searchDialog As New SearchDialogSettings

    Private _appScreen As String = String.Empty ' retrieved from registry, unique to computer

    Private _quickAccessLayout As String = String.Empty ' retrieved from registry, unique to computer

    Private _interfaceStyle As String = "Office 2010 Blue" ' retrieved from registry, unique to computer

    ''' <summary>
    ''' These three print objects are exposed as properties, but neither WriteProperties nor
    ''' ReadProperties in this class calls them directly as separate sections.
    ''' </summary>
    Private _printDialogSettings As New MyPrintDialogSettings
    Private _savedPrinterSettings As New MyPrinterSettings
    Private _savedPageSettings As New MyPageSettings

    Private _spellingDictionaryName As String = "English (U.S.)"

    Private _autoSpellCheck As Boolean = True

    Private _blnStartPage As Boolean = True

    ''' <summary>
    ''' Starts at 2; neither the field nor its property checks the range of the value.
    ''' </summary>
    Private _saveReminder As Integer = 2

    ''' <summary>
    ''' The nine font fields have no initializer; the constructor assigns each one, so they are set
    ''' after New unless a caller later assigns Nothing.
    ''' </summary>
    Private _defaultFont As Font
    Private _defaultNumberingFont As Font
    Private _defaultMarksFont As Font
    Private _defaultQuestionsFont As Font
    Private _defaultInstructionsFont As Font
    Private _defaultSectionTitlesFont As Font
    Private _defaultPictureCaptionsFont As Font
    Private _defaultTextBlocksFont As Font
    Private _defaultInterfaceFont As Font

    ''' <summary>
    ''' All eight color defaults start as Black and have Browsable properties, like the fonts.
    ''' </summary>
    Private _defaultTestItemsColor As Color = Color.Black
    Private _defaultQuestionsColor As Color = Color.Black
    Private _defaultNumberingColor As Color = Color.Black
    Private _defaultMarksColor As Color = Color.Black
    Private _defaultInstructionsColor As Color = Color.Black
    Private _defaultTextBlocksColor As Color = Color.Black
    Private _defaultPictureCaptionsColor As Color = Color.Black
    Private _defaultSectionTitlesColor As Color = Color.Black

    ''' <summary>
    ''' Both zoom levels are whole percentages; 70 means the page is drawn at 70 percent of full
    ''' size.
    ''' </summary>
    Private _documentZoom As Integer = 70 ' Percent
    Private _answerSheetZoom As Integer = 70 ' Percent

    ''' <summary>
    ''' Expansion state of the document and answer-sheet property panels; each is written and read
    ''' under its own prefix and disposed in Dispose.
    ''' </summary>
    Private _documentPropertyExpansion As New PropertyExpansion
    Private _answerSheetPropertyExpansion As New PropertyExpansion

    ''' <summary>
    ''' Expansion state of the two folders in the design items tree, saved under the
    ''' "DesignItemsFolders" prefix.
    ''' </summary>
    Private _designItemsFolders As New TreeViewFolders

    ''' <summary>
    ''' Defaults for the title group, header and footer of new documents; each writes and reads
    ''' itself without a prefix argument, and Dispose releases each one.
    ''' </summary>
    Private _defaultDocumentTitleGroupProperties As New DocumentTitleGroupProperties
    Private _defaultDocumentHeaderProperties As New DocumentHeaderProperties
    Private _defaultDocumentFooterProperties As New DocumentFooterProperties

    ''' <summary>
    ''' The matching three defaults for answer sheets, handled the same way as the document ones
    ''' above.
    ''' </summary>
    Private _defaultAnswerSheetTitleGroupProperties As New AnswerSheetTitleGroupProperties
    Private _defaultAnswerSheetHeaderProperties As New AnswerSheetHeaderProperties
    Private _defaultAnswerSheetFooterProperties As New AnswerSheetFooterProperties

    Private _testsFolder As String = String.Empty ' not saved here; retained in registry; retrieved from registry, unique to computer; default: Documents\My Tests
    Private _clipartFolder As String = String.Empty ' not saved here; retained in registry; retrieved from registry, unique to computer
    Private _exportFolder As String = String.Empty ' not saved here; retained in registry; retrieved from registry, unique to computer; default: Documents\My Tests

    Private _langScript As String = "abcdefghijklmnopqrstuvwxyz"


    ''' <summary>
    ''' Created together with the settings object and never replaced, because RecentDocuments is
    ''' ReadOnly; ReadProperties fills this same instance and Dispose releases it.
    ''' </summary>
    Private _recentDocuments As New RecentDocumentCollection

    ''' <summary>
    ''' Default pixel widths of the side panels: 260 for each options panel and 200 for the item
    ''' selection panel in design view.
    ''' </summary>
    Private _designViewOptionsWidth As Integer = 260
    Private _designViewItemSelectionWidth As Integer = 200
    Private _documentViewOptionsWidth As Integer = 260
    Private _answerSheetViewOptionsWidth As Integer = 260


    ''' <summary>
    ''' Labels for the two answers of a true/false item, "True" and "False" until changed through
    ''' TrueFalseText1 and TrueFalseText2.
    ''' </summary>
    Private _trueFalseText1 As String = "True"
    Private _trueFalseText2 As String = "False"

    Private _defaultImageImportSize As Integer = 800 ' default pixels for longest dimension

    ' Limited Notifications
    Private _noticationHideShortAnswerLimited As Boolean
    ''' <summary>
    ''' Like the flag above it, each of these starts False, the Boolean default, so a fresh settings
    ''' object hides none of these notifications.
    ''' </summary>
    Private _noticationHideLongAnswerLimited As Boolean
    Private _noticationHideDiagramLimited As Boolean
    Private _noticationHideFillBlanksLimited As Boolean
    Private _noticationHideListLimited As Boolean
    Private _noticationHideListPromptsLimited As Boolean
    Private _noticationHideMatchingLimited As Boolean
    Private _noticationHideMultipleChoiceLimited As Boolean
    Private _noticationHideOrderLimited As Boolean

    Private _fillBlankLineLength As String = "Standard" ' replaced by slider bar

    ' The location, size, maximized state, and splitter distances for the app window
    Public Property AppWindowLocationSize() As WindowLocationSize
      Get
        Return _appWindowLocationSize
      End Get
      Set(ByVal value As WindowLocationSize)
        _appWindowLocationSize = value
      End Set
    End Property

    ' The location, size, and maximized state for the picture editor window
    Public Property PictureEditorLocationSize() As EditorLocationSize
      Get
        Return _pictureEditorLocationSize
      End Get
      Set(ByVal value As EditorLocationSize)
        _pictureEditorLocationSize = value
      End Set
    End Property

    ' The location, size, and maximized state for the design editor window
    Public Property DesignEditorLocationSize() As EditorLocationSize
      Get
        Return _designEditorLocationSize
      End Get
      Set(ByVal value As EditorLocationSize)
        _designEditorLocationSize = value
      End Set
    End Property

    ' The location, size, and maximized state for the help window
    Public Property HelpWindowLocationSize() As EditorLocationSize
      Get
        Return _helpWindowLocationSize
      End Get
      Set(ByVal value As EditorLocationSize)
        _helpWindowLocationSize = value
      End Set
    End Property

    ' Consisting of location, options
    Public Property SearchDialog() As SearchDialogSettings
      Get
        Return _searchDialog
      End Get
      Set(ByVal value As SearchDialogSettings)
        _searchDialog = value
      End Set
    End Property

    ' The screen or identifier on which the app resides
    <Browsable(True)> _
    Public Property AppScreen As String
      Get
        Return _appScreen
      End Get
      Set(ByVal value As String)
        _appScreen = value
      End Set
    End Property

    ' The interface style - default is Office 2010 Blue
    <Browsable(True)> _
    Public Property InterfaceStyle As String
      Get
        Return _interfaceStyle
      End Get
      Set(ByVal value As String)
        _interfaceStyle = value
      End Set
    End Property

    ' The current size and location of the quick access tools
    <Browsable(True)> _
    Public Property QuickAccessLayout As String
      Get
        Return _quickAccessLayout
      End Get
      Set(ByVal value As String)
        _quickAccessLayout = value
      End Set
    End Property

    ' The location and page range info for the print dialog - all other values default
    Public Property PrintDialogSettings As MyPrintDialogSettings
      Get
        Return _printDialogSettings
      End Get
      Set(ByVal value As MyPrintDialogSettings)
        _printDialogSettings = value
      End Set
    End Property

    ' The last selection chosen from the print dialog, all other values default
    Public Property SavedPrinterSettings As MyPrinterSettings
      Get
        Return _savedPrinterSettings
      End Get
      Set(ByVal value As MyPrinterSettings)
        _savedPrinterSettings = value
      End Set
    End Property

    ''' <summary>
    ''' Page counterpart of SavedPrinterSettings; it is exposed here but has no section call of its
    ''' own in WriteProperties or ReadProperties.
    ''' </summary>
    Public Property SavedPageSettings As MyPageSettings
      Get
        Return _savedPageSettings
      End Get
      Set(ByVal value As MyPageSettings)
        _savedPageSettings = value
      End Set
    End Property

    ' The last selection defaults to English (U.S.)
    <Browsable(True)> _
    Public Property SpellingDictionaryName As String
      Get
        Return _spellingDictionaryName
      End Get
      Set(ByVal value As String)
        _spellingDictionaryName = value
      End Set
    End Property

    ' Default to True
    <Browsable(True)> _
    Public Property AutoSpellCheck As Boolean
      Get
        Return _autoSpellCheck
      End Get
      Set(ByVal value As Boolean)
        _autoSpellCheck = value
      End Set
    End Property

    ' default on start-up to display the start page
    Public Property StartPage As Boolean
        Get
            Return _blnStartPage
        End Get
        Set(ByVal value As Boolean)
            _blnStartPage = value
        End Set
    End Property

    ' The Quantity of Warnings
    <Browsable(True)> _
    Public Property SaveReminder() As Integer
      Get
        Return _saveReminder
      End Get
      Set(ByVal value As Integer)
        _saveReminder = value
      End Set
    End Property

    ''' <summary>
    ''' The constructor first sets this to FontUtilities.GetInitialDefaultFont(12); the setter
    ''' stores whatever Font reference it is given, Nothing included.
    ''' </summary>
    <Browsable(True)> _
    Public Property DefaultFont() As Font
      Get
        Return _defaultFont
      End Get
      Set(ByVal value As Font)
        _defaultFont = value
      End Set
    End Property

    ''' <summary>
    ''' Like the other content fonts, this starts at size 12 from the constructor.
    ''' </summary>
    <Browsable(True)> _
    Public Property DefaultNumberingFont() As Font
      Get
        Return _defaultNumberingFont
      End Get
      Set(ByVal value As Font)
        _defaultNumberingFont = value
      End Set
    End Property

    <Browsable(True)> _
    Public Property DefaultMarksFont() As Font
      Get
        Return _defaultMarksFont
      End Get
      Set(ByVal value As Font)
        _defaultMarksFont = value
      End Set
    End Property

    <Browsable(True)> _
Public Property DefaultQuestionsFont() As Font
      Get
        Return _defaultQuestionsFont
      End Get
      Set(ByVal value As Font)
        _defaultQuestionsFont = value
      End Set
    End Property

    <Browsable(True)> _
    Public Property DefaultInstructionsFont() As Font
      Get
        Return _defaultInstructionsFont
      End Get
      Set(ByVal value As Font)
        _defaultInstructionsFont = value
      End Set
    End Property

    <Browsable(True)> _
    Public Property DefaultSectionTitlesFont() As Font
      Get
        Return _defaultSectionTitlesFont
      End Get
      Set(ByVal value As Font)
        _defaultSectionTitlesFont = value
      End Set
    End Property

    <Browsable(True)> _
    Public Property DefaultPictureCaptionsFont() As Font
      Get
        Return _defaultPictureCaptionsFont
      End Get
      Set(ByVal value As Font)
        _defaultPictureCaptionsFont = value
      End Set
    End Property

    <Browsable(True)> _
    Public Property DefaultTextBlocksFont() As Font
      Get
        Return _defaultTextBlocksFont
      End Get
      Set(ByVal value As Font)
        _defaultTextBlocksFont = value
      End Set
    End Property

    ''' <summary>
    ''' The interface font is the only one that starts at 8.25 rather than 12.
    ''' </summary>
    <Browsable(True)> _
    Public Property DefaultInterfaceFont() As Font
      Get
        Return _defaultInterfaceFont
      End Get
      Set(ByVal value As Font)
        _defaultInterfaceFont = value
      End Set
    End Property

    ''' <summary>
    ''' Color is a structure, so the getter returns a copy; changing that copy does not change the
    ''' stored default until it is assigned back.
    ''' </summary>
    <Browsable(True)> _
    Public Property DefaultTestItemsColor() As Color
      Get
        Return _defaultTestItemsColor
      End Get
      Set(ByVal value As Color)
        _defaultTestItemsColor = value
      End Set
    End Property

    <Browsable(True)> _
Public Property DefaultQuestionsColor() As Color
      Get
        Return _defaultQuestionsColor
      End Get
      Set(ByVal value As Color)
        _defaultQuestionsColor = value
      End Set
    End Property

    <Browsable(True)> _
    Public Property DefaultNumberingColor() As Color
      Get
        Return _defaultNumberingColor
      End Get
      Set(ByVal value As Color)
        _defaultNumberingColor = value
      End Set
    End Property

    <Browsable(True)> _
    Public Property DefaultMarksColor() As Color
      Get
        Return _defaultMarksColor
      End Get
      Set(ByVal value As Color)
        _defaultMarksColor = value
      End Set
    End Property

    <Browsable(True)> _
    Public Property DefaultInstructionsColor() As Color
      Get
        Return _defaultInstructionsColor
      End Get
      Set(ByVal value As Color)
        _defaultInstructionsColor = value
      End Set
    End Property

    <Browsable(True)> _
    Public Property DefaultTextBlocksColor() As Color
      Get
        Return _defaultTextBlocksColor
      End Get
      Set(ByVal value As Color)
        _defaultTextBlocksColor = value
      End Set
    End Property

    <Browsable(True)> _
    Public Property DefaultPictureCaptionsColor() As Color
      Get
        Return _defaultPictureCaptionsColor
      End Get
      Set(ByVal value As Color)
        _defaultPictureCaptionsColor = value
      End Set
    End Property

    <Browsable(True)> _
Public Property DefaultSectionTitlesColor() As Color
      Get
        Return _defaultSectionTitlesColor
      End Get
      Set(ByVal value As Color)
        _defaultSectionTitlesColor = value
      End Set
    End Property

    ' Can be saved and compared in any view
    <Browsable(True)> _
    Public Property DocumentZoom As Integer
      Get
        Return _documentZoom
      End Get
      Set(ByVal value As Integer)
        _documentZoom = value
      End Set
    End Property

    ' Can be saved and compared in any view
    <Browsable(True)> _
    Public Property AnswerSheetZoom As Integer
      Get
        Return _answerSheetZoom
      End Get
      Set(ByVal value As Integer)
        _answerSheetZoom = value
      End Set
    End Property

    ' This gets saved here...
    Public Property DocumentPropertyExpansion() As PropertyExpansion
      Get
        Return _documentPropertyExpansion
      End Get
      Set(ByVal value As PropertyExpansion)
        _documentPropertyExpansion = value
      End Set
    End Property

    ' This gets saved here...
    Public Property AnswerSheetPropertyExpansion() As PropertyExpansion
      Get
        Return _answerSheetPropertyExpansion
      End Get
      Set(ByVal value As PropertyExpansion)
        _answerSheetPropertyExpansion = value
      End Set
    End Property

    ''' <summary>
    ''' Object-valued, so this property has no Browsable attribute; its contents go into their own
    ''' "DesignItemsFolders" section.
    ''' </summary>
    Public Property DesignItemsFolders() As TreeViewFolders
      Get
        Return _designItemsFolders
      End Get
      Set(ByVal value As TreeViewFolders)
        _designItemsFolders = value
      End Set
    End Property

    ''' <summary>
    ''' Replacing this object through the setter does not dispose the old one; Dispose releases only
    ''' the instance held at that time.
    ''' </summary>
    Public Property DefaultDocumentTitleGroupProperties() As DocumentTitleGroupProperties
      Get
        Return _defaultDocumentTitleGroupProperties
      End Get
      Set(ByVal value As DocumentTitleGroupProperties)
        _defaultDocumentTitleGroupProperties = value
      End Set
    End Property

    Public Property DefaultDocumentHeaderProperties() As DocumentHeaderProperties
      Get
        Return _defaultDocumentHeaderProperties
      End Get
      Set(ByVal value As DocumentHeaderProperties)
        _defaultDocumentHeaderProperties = value
      End Set
    End Property

    Public Property DefaultDocumentFooterProperties() As DocumentFooterProperties
      Get
        Return _defaultDocumentFooterProperties
      End Get
      Set(ByVal value As DocumentFooterProperties)
        _defaultDocumentFooterProperties = value
      End Set
    End Property

    Public Property DefaultAnswerSheetTitleGroupProperties() As AnswerSheetTitleGroupProperties
      Get
        Return _defaultAnswerSheetTitleGroupProperties
      End Get
      Set(ByVal value As AnswerSheetTitleGroupProperties)
        _defaultAnswerSheetTitleGroupProperties = value
      End Set
    End Property

    Public Property DefaultAnswerSheetHeaderProperties() As AnswerSheetHeaderProperties
      Get
        Return _defaultAnswerSheetHeaderProperties
      End Get
      Set(ByVal value As AnswerSheetHeaderProperties)
        _defaultAnswerSheetHeaderProperties = value
      End Set
    End Property

    Public Property DefaultAnswerSheetFooterProperties() As AnswerSheetFooterProperties
      Get
        Return _defaultAnswerSheetFooterProperties
      End Get
      Set(ByVal value As AnswerSheetFooterProperties)
        _defaultAnswerSheetFooterProperties = value
      End Set
    End Property

    ''' <summary>
    ''' The setter stores the path as given and does not check that the folder exists.
    ''' </summary>
    <Browsable(True)> _
    Public Property TestsFolder() As String
      Get
        Return _testsFolder
      End Get
      Set(ByVal value As String)
        _testsFolder = value
      End Set
    End Property

    ' If blank, empty, nonexistent or moved from previous computer, used default Clipart\Schoolhouse folder
    <Browsable(True)> _
    Public Property ClipartFolder() As String
      Get
        Return _clipartFolder
      End Get
      Set(ByVal value As String)
        _clipartFolder = value
      End Set
    End Property


    ' If blank, use default Documents\My Tests

    <Browsable(True)> _
     Public Property ExportFolder() As String
        Get
            Return _exportFolder
        End Get
        Set(ByVal value As String)
            _exportFolder = value
        End Set
    End Property

    ' Default to English lower case letters
    <Browsable(True)> _
     Public Property LangScript() As String
        Get
            Return _langScript
        End Get
        Set(ByVal value As String)
            _langScript = value
        End Set
    End Property

    ''' <summary>
    ''' Read-only, so callers change the list's contents and never swap the collection itself.
    ''' </summary>
    Public ReadOnly Property RecentDocuments As RecentDocumentCollection
      Get
        Return _recentDocuments
      End Get
    End Property

    ''' <summary>
    ''' Pixel width of the design view options panel, 260 until changed.
    ''' </summary>
    <Browsable(True)> _
    Public Property DesignViewOptionsWidth As Integer
      Get
        Return _designViewOptionsWidth
      End Get
      Set(value As Integer)
        _designViewOptionsWidth = value
      End Set
    End Property

    ''' <summary>
    ''' Pixel width of the design view item selection panel, 200 until changed.
    ''' </summary>
    <Browsable(True)> _
    Public Property DesignViewItemSelectionWidth As Integer
      Get
        Return _designViewItemSelectionWidth
      End Get
      Set(value As Integer)
        _designViewItemSelectionWidth = value
      End Set
    End Property

    <Browsable(True)> _
    Public Property DocumentViewOptionsWidth As Integer
      Get
        Return _documentViewOptionsWidth
      End Get
      Set(value As Integer)
        _documentViewOptionsWidth = value
      End Set
    End Property

    <Browsable(True)> _
    Public Property AnswerSheetViewOptionsWidth As Integer
      Get
        Return _answerSheetViewOptionsWidth
      End Get
      Set(value As Integer)
        _answerSheetViewOptionsWidth = value
      End Set
    End Property

    ''' <summary>
    ''' First true/false label, "True" by default; any string, empty included, is stored as given.
    ''' </summary>
    <Browsable(True)> _
    Public Property TrueFalseText1 As String
      Get
        Return _trueFalseText1
      End Get
      Set(value As String)
        _trueFalseText1 = value
      End Set
    End Property

    <Browsable(True)> _
    Public Property TrueFalseText2 As String
      Get
        Return _trueFalseText2
      End Get
      Set(value As String)
        _trueFalseText2 = value
      End Set
    End Property

    ''' <summary>
    ''' Defines the default width (or height) in pixels for imported images.
    ''' </summary>
    <Browsable(True)> _
    Property DefaultImageImportSize As Integer
      Get
        Return _defaultImageImportSize
      End Get
      Set(value As Integer)
        _defaultImageImportSize = value
      End Set
    End Property

    ''' <summary>
    ''' When True, the limited notice for short answer items is marked hidden; the property stores
    ''' the value and nothing more.
    ''' </summary>
    <Browsable(True)> _
    Property NotificationHideShortAnswerLimited As Boolean
      Get
        Return _noticationHideShortAnswerLimited
      End Get
      Set(value As Boolean)
        _noticationHideShortAnswerLimited = value
      End Set
    End Property

    <Browsable(True)> _
    Property NotificationHideLongAnswerLimited As Boolean
      Get
        Return _noticationHideLongAnswerLimited
      End Get
      Set(value As Boolean)
        _noticationHideLongAnswerLimited = value
      End Set
    End Property

    <Browsable(True)> _
    Property NotificationHideDiagramLimited As Boolean
      Get
        Return _noticationHideDiagramLimited
      End Get
      Set(value As Boolean)
        _noticationHideDiagramLimited = value
      End Set
    End Property

    <Browsable(True)> _
    Property NotificationHideFillBlanksLimited As Boolean
      Get
        Return _noticationHideFillBlanksLimited
      End Get
      Set(value As Boolean)
        _noticationHideFillBlanksLimited = value
      End Set
    End Property

    <Browsable(True)> _
    Property NotificationHideListLimited As Boolean
      Get
        Return _noticationHideListLimited
      End Get
      Set(value As Boolean)
        _noticationHideListLimited = value
      End Set
    End Property

    <Browsable(True)> _
    Property NotificationHideListPromptsLimited As Boolean
      Get
        Return _noticationHideListPromptsLimited
      End Get
      Set(value As Boolean)
        _noticationHideListPromptsLimited = value
      End Set
    End Property

    <Browsable(True)> _
    Property NotificationHideMatchingLimited As Boolean
      Get
        Return _noticationHideMatchingLimited
      End Get
      Set(value As Boolean)
        _noticationHideMatchingLimited = value
      End Set
    End Property

    <Browsable(True)> _
    Property NotificationHideMultipleChoiceLimited As Boolean
      Get
        Return _noticationHideMultipleChoiceLimited
      End Get
      Set(value As Boolean)
        _noticationHideMultipleChoiceLimited = value
      End Set
    End Property

    <Browsable(True)> _
    Property NotificationHideOrderLimited As Boolean
      Get
        Return _noticationHideOrderLimited
      End Get
      Set(value As Boolean)
        _noticationHideOrderLimited = value
      End Set
    End Property

    ''' <summary>
    ''' Defines the standard length for a fill-the-blank line; replaced by slider bar
    ''' </summary>
    ''' <remarks>Constants are "short, standard, long".</remarks>
    <Browsable(True)> _
    Property FillBlankLineLength As String
      Get
        Return _fillBlankLineLength
      End Get
      Set(value As String)
        _fillBlankLineLength = value
      End Set
    End Property


    ''' <summary>
    ''' Only the fonts need work here; every other field has an initializer or keeps its type's
    ''' default value.
    ''' </summary>
    Public Sub New()

      Me.DefaultFont = FontUtilities.GetInitialDefaultFont(12)
      Me.DefaultQuestionsFont = FontUtilities.GetInitialDefaultFont(12)
      Me.DefaultNumberingFont = FontUtilities.GetInitialDefaultFont(12)
      Me.DefaultMarksFont = FontUtilities.GetInitialDefaultFont(12)
      Me.DefaultInstructionsFont = FontUtilities.GetInitialDefaultFont(12)
      Me.DefaultSectionTitlesFont = FontUtilities.GetInitialDefaultFont(12)
      Me.DefaultPictureCaptionsFont = FontUtilities.GetInitialDefaultFont(12)
      Me.DefaultTextBlocksFont = FontUtilities.GetInitialDefaultFont(12)
      ' The F suffix makes 8.25 a Single literal, so the fractional size reaches
      ' GetInitialDefaultFont without conversion.
      Me.DefaultInterfaceFont = FontUtilities.GetInitialDefaultFont(8.25F)

    End Sub

#Region "IO"

    ''' <summary>
    ''' Saves every setting to appsettings.xml as indented UTF-16 XML: root element, application
    ''' info, flat "Settings" values, then each nested section in the same order ReadProperties
    ''' expects.
    ''' </summary>
    Public Sub WriteProperties()

      ' The file name is appended to the folder returned by
      ' FileUtilities.AcquireApplicationDataPath with a backslash separator.
      Dim strPath As String = FileUtilities.AcquireApplicationDataPath() & "\appsettings.xml"

      If strPath = String.Empty Then ' bad path
        Exit Sub
      End If

      ' When the write stream can't be opened, the method returns and leaves any existing file as
      ' it was.
      Dim stream As FileStream = FileUtilities.OpenFileStreamWrite(strPath, String.Empty)

      ' Non-creatable path, read-only file, or other difficulty
      If stream Is Nothing Then
        Exit Sub
      End If

      ' create new XmlTextWriter to write and indent directly to the file
      Dim xmlWriter As XmlTextWriter = Nothing

      ' Bombs on path, argument, encoding exceptions
      Try
        ' Encoding.Unicode writes UTF-16 little-endian, and XmlTextWriter records that encoding in
        ' the XML declaration.
        xmlWriter = New XmlTextWriter(stream, System.Text.Encoding.Unicode)
      Catch ex As ArgumentNullException
        Exit Sub
      Catch exc As ArgumentException
        Exit Sub
      End Try

      ' An IOException anywhere in the writing sequence is caught and ignored, and the Finally
      ' block below still closes the writer and the stream.
      Try
        ' define basic writer properties...
        xmlWriter.Formatting = Formatting.Indented
        ' Indented output with four spaces per level keeps the file readable by hand.
        xmlWriter.Indentation = 4

        ' start an XML document, with heading
        xmlWriter.WriteStartDocument()

        ' create a comment...
        xmlWriter.WriteComment(My.Resources.stringCompanyWebsite & ": " & My.Resources.stringWebsiteURL)
        ' String resources provide the three XML comments written ahead of the root element;
        ' ReadProperties doesn't read them back.
        xmlWriter.WriteComment(My.Resources.stringCompanyEmail & ": " & My.Resources.stringSupportEmail)
        xmlWriter.WriteComment(My.Resources.stringXMLWarning)

        ' create an owner/root element...
        xmlWriter.WriteStartElement("ApplicationSettings", "http://www.zallalor.example")

        ' write numerous additional properties as child nodes...
        xmlWriter = XmlUtilities.WriteApplicationInfo(xmlWriter)

        ' write the properties of application and other settings
        xmlWriter = XmlUtilities.WriteProperties(xmlWriter, Me, "Settings")

        ' the location, size, maximized state for the app window
        xmlWriter = AppWindowLocationSize.WriteProperties(xmlWriter, "AppWindowLocationSize")

        ' the location, size, maximized state for the picture editor window
        xmlWriter = PictureEditorLocationSize.WriteProperties(xmlWriter, "PictureEditorLocationSize")

        ' the location, size, maximized state for the help window
        xmlWriter = HelpWindowLocationSize.WriteProperties(xmlWriter, "HelpWindowLocationSize")

        ' the location and size only for the design editor window
        xmlWriter = DesignEditorLocationSize.WriteProperties(xmlWriter, "DesignEditorLocationSize")

        ' the search dialog location and options
        xmlWriter = SearchDialog.WriteProperties(xmlWriter, "SearchDialog")

        ' the expansion state of a document content class
        xmlWriter = DocumentPropertyExpansion.WriteProperties(xmlWriter, "DocumentPropertyExpansion")

        ' the expansion state of an answer sheet content class
        xmlWriter = AnswerSheetPropertyExpansion.WriteProperties(xmlWriter, "AnswerSheetPropertyExpansion")

        ' Each section writer returns the XmlTextWriter, and the result is assigned back to
        ' xmlWriter so later sections and the closing calls use the instance it handed back.
        xmlWriter = DesignItemsFolders.WriteProperties(xmlWriter, "DesignItemsFolders")

        ' The title group, header and footer defaults take no prefix argument, and ReadProperties
        ' reads them back in this same order.
        xmlWriter = DefaultDocumentTitleGroupProperties.WriteProperties(xmlWriter)
        xmlWriter = DefaultDocumentHeaderProperties.WriteProperties(xmlWriter)
        xmlWriter = DefaultDocumentFooterProperties.WriteProperties(xmlWriter)

        xmlWriter = DefaultAnswerSheetTitleGroupProperties.WriteProperties(xmlWriter)
        xmlWriter = DefaultAnswerSheetHeaderProperties.WriteProperties(xmlWriter)
        xmlWriter = DefaultAnswerSheetFooterProperties.WriteProperties(xmlWriter)

        ' Recent documents are written last, just before the root element is closed.
        xmlWriter = RecentDocuments.WriteProperties(xmlWriter)

        ' close the descendent node
        xmlWriter.WriteEndElement()

        ' close the ancestor node
        xmlWriter.WriteEndDocument()

        ' commit to disk
        xmlWriter.Flush()
        ' The normal path closes the writer here, and the Finally block then goes through its
        ' close steps once more.
        xmlWriter.Close()

      Catch ex As System.IO.IOException
      Finally

        ' Runs on success, on a caught IOException, or on any other exception, so the writer is
        ' always released before the method leaves.
        If xmlWriter IsNot Nothing Then
          ' Close the xmlWriter
          Try
            xmlWriter.Close()
          Catch ex As System.IO.IOException
            ' Don't mind if we can't close it.
          End Try
          ' Clearing the local reference marks that the writer has been released.
          xmlWriter = Nothing
        End If

        If stream IsNot Nothing Then
          ' Closes the underlying FileStream as well, which also covers a failure after the stream
          ' was opened.
          stream.Close()
          stream.Dispose()
        End If

      End Try

    End Sub

    ''' <summary>
    ''' Loads appsettings.xml back into this object and its nested sections; when the file is
    ''' absent, unreadable or not well-formed XML, it returns early and keeps the current values,
    ''' which after New are the defaults.
    ''' </summary>
    Public Sub ReadProperties()

      Dim strPath As String = FileUtilities.AcquireApplicationDataPath() & "\appsettings.xml"
      If strPath = String.Empty Then Exit Sub
      ' A first run has no settings file, so the defaults set at construction stay in force.
      If System.IO.File.Exists(strPath) = False Then Exit Sub

      Dim stream As FileStream = FileUtilities.OpenFileStreamReadOnly(strPath, True)

      ' If the settings file does not exist or cannot be read
      If stream Is Nothing Then
        Exit Sub
      End If

      Dim iterator As XPath.XPathNodeIterator

      Dim doc As XmlDocument = New XmlDocument()
      ' With no resolver, XmlDocument does not fetch external DTDs or entities named in the file
      ' while loading.
      doc.XmlResolver = Nothing

      Try
        ' An XmlException from malformed content is caught below; the stream is closed there and
        ' the defaults remain.
        doc.Load(stream)
      Catch ex As XmlException
        stream.Close()
        Exit Sub
      End Try

      ' Initialize the XPathNavigator object to iterate through the options.
      Dim navigator As XPath.XPathNavigator = doc.CreateNavigator()

      If navigator Is Nothing Then Exit Sub

      ' Select the root document node.
      iterator = navigator.SelectChildren("ApplicationSettings", "http://www.zallalor.example")

      ' Position the iterator over the root context node
      iterator.MoveNext()

      ' Read the document's properties from the XML file
      XmlUtilities.ReadProperties(iterator, Me, "Settings")

      ' the location, size, maximized state for the app window
      AppWindowLocationSize.ReadProperties(iterator, "AppWindowLocationSize")

      ' the location, size, maximized state for the picture editor window
      PictureEditorLocationSize.ReadProperties(iterator, "PictureEditorLocationSize")

      ' the location, size, maximized state for the help window
      HelpWindowLocationSize.ReadProperties(iterator, "HelpWindowLocationSize")

      ' the location and size only for the design editor window
      DesignEditorLocationSize.ReadProperties(iterator, "DesignEditorLocationSize")

      ' the search dialog location and options
      SearchDialog.ReadProperties(iterator, "SearchDialog")

      ' the expansion state of a document content class
      DocumentPropertyExpansion.ReadProperties(iterator, "DocumentPropertyExpansion")

      ' the expansion state of an answer sheet content class
      AnswerSheetPropertyExpansion.ReadProperties(iterator, "AnswerSheetPropertyExpansion")

      ' Sections are read in the same order and with the same prefix strings used when writing; a
      ' new section needs a matching call in both methods.
      DesignItemsFolders.ReadProperties(iterator, "DesignItemsFolders")
      ' The document defaults read themselves without a prefix, just as they were written.
      DefaultDocumentTitleGroupProperties.ReadProperties(iterator)
      DefaultDocumentHeaderProperties.ReadProperties(iterator)
      DefaultDocumentFooterProperties.ReadProperties(iterator)

      DefaultAnswerSheetTitleGroupProperties.ReadProperties(iterator)
      DefaultAnswerSheetHeaderProperties.ReadProperties(iterator)
      DefaultAnswerSheetFooterProperties.ReadProperties(iterator)

      ' The recent documents collection is filled in place, since its property is read-only.
      RecentDocuments.ReadProperties(iterator)

      ' On this path the stream is closed only after every section has been read from the loaded
      ' document.
      stream.Close()

    End Sub

#End Region

#Region " IDisposable Support "
    ' To detect redundant calls

    Private disposedValue As Boolean

    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
      ' The guard makes repeated Dispose calls harmless; only the first call with disposing True
      ' releases the nested objects.
      If Not Me.disposedValue Then
        If disposing Then
          ' Releases nine owned objects: the two property expansions, the recent documents
          ' collection and the six title group, header and footer defaults; each one is checked
          ' for Nothing first.
          If _documentPropertyExpansion IsNot Nothing Then _documentPropertyExpansion.Dispose()
          If _recentDocuments IsNot Nothing Then _recentDocuments.Dispose()
          If _answerSheetPropertyExpansion IsNot Nothing Then _answerSheetPropertyExpansion.Dispose()
          If _defaultAnswerSheetHeaderProperties IsNot Nothing Then _defaultAnswerSheetHeaderProperties.Dispose()
          If _defaultAnswerSheetTitleGroupProperties IsNot Nothing Then _defaultAnswerSheetTitleGroupProperties.Dispose()
          If _defaultDocumentHeaderProperties IsNot Nothing Then _defaultDocumentHeaderProperties.Dispose()
          If _defaultDocumentTitleGroupProperties IsNot Nothing Then _defaultDocumentTitleGroupProperties.Dispose()
          If _defaultAnswerSheetFooterProperties IsNot Nothing Then _defaultAnswerSheetFooterProperties.Dispose()
          If _defaultDocumentFooterProperties IsNot Nothing Then _defaultDocumentFooterProperties.Dispose()
        End If
      End If
      ' The flag is set even when disposing is False, so a later Dispose(True) then releases
      ' nothing.
      Me.disposedValue = True
    End Sub

    ' This Sub added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
      ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
      Dispose(True)
      ' Tells the garbage collector that no finalizer needs to run for this object.
      GC.SuppressFinalize(Me)
    End Sub

#End Region

  End Class


  ' Consisting of the top and left coordinate of a form or a dialog box
  ' Somewhat special, as the form may need to be initialized at a default state when created
  Public Class WindowLocationSize

    ''' <summary>
    ''' Fallback size of the main window, 780 by 580, used until a saved value replaces it.
    ''' </summary>
    Private _width As Integer = 780
    Private _height As Integer = 580

    Private _left As Integer = 100
    Private _top As Integer = 100

    ''' <summary>
    ''' FormWindowState.Maximized is kept as its integer value, 2, so it is written and read as a
    ''' plain number.
    ''' </summary>
    Private _windowState As Integer = FormWindowState.Maximized
    ''' <summary>
    ''' Default splitter position of 450; EditorLocationSize uses 250 for the same setting.
    ''' </summary>
    Private _splitterDistance As Integer = 450

    <Browsable(True)> _
    Public Property Width() As Integer
      Get
        Return _width
      End Get
      Set(ByVal value As Integer)
        _width = value
      End Set
    End Property

    <Browsable(True)> _
    Public Property Height() As Integer
      Get
        Return _height
      End Get
      Set(ByVal value As Integer)
        _height = value
      End Set
    End Property

    <Browsable(True)> _
    Public Property Left() As Integer
      Get
        Return _left
      End Get
      Set(ByVal value As Integer)
        _left = value
      End Set
    End Property

    <Browsable(True)> _
    Public Property Top() As Integer
      Get
        Return _top
      End Get
      Set(ByVal value As Integer)
        _top = value
      End Set
    End Property

    <Browsable(True)> _
    Public Property WindowState() As Integer
      Get
        Return _windowState
      End Get
      Set(ByVal value As Integer)
        _windowState = value
      End Set
    End Property

    <Browsable(True)> _
    Public Property SplitterDistance() As Integer
      Get
        Return _splitterDistance
      End Get
      Set(ByVal value As Integer)
        _splitterDistance = value
      End Set
    End Property

    ''' <summary>
    ''' With a Nothing writer the call writes nothing and returns Nothing; otherwise it returns
    ''' whatever XmlUtilities.WriteProperties returns.
    ''' </summary>
    Public Function WriteProperties(ByVal writer As XmlTextWriter, ByVal prefix As String) As XmlTextWriter
      If writer IsNot Nothing Then
        writer = XmlUtilities.WriteProperties(writer, Me, prefix)
      End If

      Return writer
    End Function

    ''' <summary>
    ''' A Nothing iterator makes this a no-op, so every property keeps its current value.
    ''' </summary>
    Public Sub ReadProperties(ByVal iterator As XPath.XPathNodeIterator, ByVal prefix As String)
      If iterator IsNot Nothing Then
        XmlUtilities.ReadProperties(iterator, Me, prefix)
      End If
    End Sub

  End Class ' WindowLocationSize

  ''' <summary>
  ''' Has the same members and serialization as WindowLocationSize, but with smaller defaults: 750
  ''' by 500 and a splitter at 250.
  ''' </summary>
  Public Class EditorLocationSize

    Private _width As Integer = 750
    Private _height As Integer = 500

    Private _left As Integer = 100
    Private _top As Integer = 100

    Private _windowState As Integer = FormWindowState.Maximized
    Private _splitterDistance As Integer = 250

    <Browsable(True)> _
    Public Property Width As Integer
      Get
        Return _width
      End Get
      Set(ByVal value As Integer)
        _width = value
      End Set
    End Property

    <Browsable(True)> _
    Public Property Height As Integer
      Get
        Return _height
      End Get
      Set(ByVal value As Integer)
        _height = value
      End Set
    End Property

    <Browsable(True)> _
    Public Property Left As Integer
      Get
        Return _left
      End Get
      Set(ByVal value As Integer)
        _left = value
      End Set
    End Property

    <Browsable(True)> _
    Public Property Top As Integer
      Get
        Return _top
      End Get
      Set(ByVal value As Integer)
        _top = value
      End Set
    End Property

    <Browsable(True)> _
    Public Property WindowState As Integer
      Get
        Return _windowState
      End Get
      Set(ByVal value As Integer)
        _windowState = value
      End Set
    End Property

    <Browsable(True)> _
    Public Property SplitterDistance As Integer
      Get
        Return _splitterDistance
      End Get
      Set(ByVal value As Integer)
        _splitterDistance = value
      End Set
    End Property

    Public Function WriteProperties(ByVal writer As XmlTextWriter, ByVal prefix As String) As XmlTextWriter
      If writer IsNot Nothing Then
        writer = XmlUtilities.WriteProperties(writer, Me, prefix)
      End If

      Return writer
    End Function

    Public Sub ReadProperties(ByVal iterator As XPath.XPathNodeIterator, ByVal prefix As String)
      If iterator IsNot Nothing Then
        XmlUtilities.ReadProperties(iterator, Me, prefix)
      End If
    End Sub

  End Class

  ' Consisting of the top and left coordinate of a form or a dialog box
  ' Somewhat special, as the form may need to be initialized at a default state when created
  Public Class WindowLocation
    ' Somewhat special, as the form may need to be initialized at a default state when created

    Private _left As Integer = 100
    ''' <summary>
    ''' Holds only a top-left position, both 100 by default; no field of ApplicationSettings uses
    ''' this type.
    ''' </summary>
    Private _top As Integer = 100

    <Browsable(True)> _
    Public Property Left As Integer
      Get
        Return _left
      End Get
      Set(ByVal value As Integer)
        _left = value
      End Set
    End Property

    <Browsable(True)> _
    Public Property Top As Integer
      Get
        Return _top
      End Get
      Set(ByVal value As Integer)
        _top = value
      End Set
    End Property

    Public Function WriteProperties(ByVal writer As XmlTextWriter, ByVal prefix As String) As XmlTextWriter
      If writer IsNot Nothing Then
        writer = XmlUtilities.WriteProperties(writer, Me, prefix)
      End If

      Return writer
    End Function

    Public Sub ReadProperties(ByVal iterator As XPath.XPathNodeIterator, ByVal prefix As String)
      If iterator IsNot Nothing Then
        XmlUtilities.ReadProperties(iterator, Me, prefix)
      End If
    End Sub

  End Class

  ''' <summary>
  ''' Position and options of the search dialog; ApplicationSettings writes and reads it under the
  ''' "SearchDialog" prefix.
  ''' </summary>
  Public Class SearchDialogSettings

    Private _left As Integer = 100
    Private _top As Integer = 100

    ''' <summary>
    ''' Both match options start False, the Boolean default, so case and whole-word matching begin
    ''' switched off.
    ''' </summary>
    Private _matchCase As Boolean
    Private _matchWord As Boolean
    Private _lookWhereIndex As Integer = 3 ' 0 = edit area, 1 = captions, 2 = answer sheet, 3 = all

    <Browsable(True)> _
    Public Property Left As Integer
      Get
        Return _left
      End Get
      Set(ByVal value As Integer)
        _left = value
      End Set
    End Property

    <Browsable(True)> _
    Public Property Top As Integer
      Get
        Return _top
      End Get
      Set(ByVal value As Integer)
        _top = value
      End Set
    End Property

    <Browsable(True)> _
    Public Property MatchCase As Boolean
      Get
        Return _matchCase
      End Get
      Set(ByVal value As Boolean)
        _matchCase = value
      End Set
    End Property

    <Browsable(True)> _
    Public Property MatchWord As Boolean
      Get
        Return _matchWord
      End Get
      Set(ByVal value As Boolean)
        _matchWord = value
      End Set
    End Property

    <Browsable(True)> _
    Public Property LookWhereIndex As Integer
      Get
        Return _lookWhereIndex
      End Get
      Set(ByVal value As Integer)
        _lookWhereIndex = value
      End Set
    End Property

    ''' <summary>
    ''' Like the other small settings classes, this passes the Nothing writer through unchanged and
    ''' otherwise hands the work to XmlUtilities with the caller's prefix.
    ''' </summary>
    Public Function WriteProperties(ByVal writer As XmlTextWriter, ByVal prefix As String) As XmlTextWriter
      If writer IsNot Nothing Then
        writer = XmlUtilities.WriteProperties(writer, Me, prefix)
      End If

      Return writer
    End Function

    Public Sub ReadProperties(ByVal iterator As XPath.XPathNodeIterator, ByVal prefix As String)
      If iterator IsNot Nothing Then
        XmlUtilities.ReadProperties(iterator, Me, prefix)
      End If
    End Sub

  End Class

  ''' <summary>
  ''' Expanded state of two folders in a tree view; both start True, so the folders begin expanded
  ''' until a saved value says otherwise.
  ''' </summary>
  Public Class TreeViewFolders

    Private _folder1IsExpanded As Boolean = True
    Private _folder2IsExpanded As Boolean = True

    <Browsable(True)> _
    Public Property Folder1IsExpanded As Boolean
      Get
        Return _folder1IsExpanded
      End Get
      Set(ByVal value As Boolean)
        _folder1IsExpanded = value
      End Set
    End Property

    <Browsable(True)> _
    Public Property Folder2IsExpanded As Boolean
      Get
        Return _folder2IsExpanded
      End Get
      Set(ByVal value As Boolean)
        _folder2IsExpanded = value
      End Set
    End Property

    ''' <summary>
    ''' ApplicationSettings passes the prefix "DesignItemsFolders" both here and when reading.
    ''' </summary>
    Public Function WriteProperties(ByVal writer As XmlTextWriter, ByVal prefix As String) As XmlTextWriter
      If writer IsNot Nothing Then
        writer = XmlUtilities.WriteProperties(writer, Me, prefix)
      End If

      Return writer
    End Function

    Public Sub ReadProperties(ByVal iterator As XPath.XPathNodeIterator, ByVal prefix As String)
      If iterator IsNot Nothing Then
        XmlUtilities.ReadProperties(iterator, Me, prefix)
      End If
    End Sub

  End Class

End Namespace
