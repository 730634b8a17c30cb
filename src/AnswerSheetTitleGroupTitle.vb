' Holds the title text, color and font for an answer sheet title group. It shows them in a
' SmartPropertyGrid and saves or loads them under a "Title" XML section through XmlUtilities. The
' constructor sets the starting font through the TitleFont setter, which keeps EditTitleFont, the
' string the grid's Font row edits, in step with it. Clone gives the copy its own Font, and
' Dispose releases this object's Font.
Imports System.Xml.Serialization
Imports System.ComponentModel
Imports VisualHint

Namespace ZallaLor.ValraVo

<Serializable()> Public Class AnswerSheetTitleGroupTitle
    Implements IDisposable, ICloneable

#Region "Declarations"

#Region "Text"
    ''' <summary>
    ''' Default title shown until the user changes it in the grid.
    ''' </summary>
    Private _titleText As String = "Test Answer Sheet"
    <Browsable(True)> _
    Public Property TitleText() As String
        Get
            Return _titleText
        End Get
        Set(ByVal value As String)
            ' Stored as given. Unlike the instructions text, this accepts Nothing and has no
            ' length limit.
            _titleText = value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Text form of TitleFont, which the grid's Font row is bound to. Assigning it alone leaves
    ''' TitleFont as it was.
    ''' </summary>
    Private _editTitleFont As String = String.Empty
    Public Property EditTitleFont() As String
        Get
            Return _editTitleFont
        End Get
        Set(ByVal value As String)
            _editTitleFont = value
        End Set
    End Property

#Region "Font"
    Private _titleFont As Font
    <Browsable(True)> _
    Public Property TitleFont() As Font
        Get
            Return _titleFont
        End Get
        Set(ByVal value As Font)
            _titleFont = value
            If (Not _titleFont Is Nothing) Then
                ' The layout is "name, size, style", with size in the current culture's format.
                ' For example, a 24-point regular font gives "name, 24, Regular", and a bold
                ' italic one gives "name, 24, Bold, Italic".
                EditTitleFont = _titleFont.Name & ", " & _titleFont.Size & ", " & _titleFont.Style.ToString
            Else
                ' Assigning Nothing clears the text so the grid shows no outdated font details.
                EditTitleFont = String.Empty
            End If
        End Set
    End Property
#End Region

#Region "TitleColor - Color"
    Private _titleColor As Color = Color.Black
    <SmartPropertyGrid.ForceEditor()> _
    <Browsable(True)> _
    <Editor(GetType(PropertyEditors.EditorColorPicker), GetType(Drawing.Design.UITypeEditor))> _
    Public Property TitleColor() As Color
        Get
            Return _titleColor
        End Get
        Set(ByVal value As Color)
            _titleColor = value
        End Set
    End Property
#End Region

    Public Sub GetProperties(ByVal propGrid As SmartPropertyGrid.PropertyGrid)

        If (propGrid Is Nothing) Then

            ' Thrown before anything is appended, so a null grid leaves nothing partly built.
            Throw New ArgumentNullException("propGrid")

        End If
        Dim propTitleRootCategory As SmartPropertyGrid.PropertyEnumerator = Nothing
        Dim propTitle As SmartPropertyGrid.PropertyEnumerator = Nothing

        ' The Text, Font and Color rows go under this single category. The category is tagged
        ' Category and each row Refresh, for other code that reads these tags.
        propTitleRootCategory = propGrid.AppendRootCategory(1, "Title")
        propTitleRootCategory.Property.Tag = Enumerations.PropertyTagEnumeration.Category

        'Title Text
        propTitle = propGrid.AppendProperty(propTitleRootCategory, 1, "Text", Me, "TitleText", "")
        propTitle.Property.Tag = Enumerations.PropertyTagEnumeration.Refresh
        propTitle.Property.Comment = "Sets the text for the title field."

        'Title Font
        propTitle = propGrid.AppendProperty(propTitleRootCategory, 6, "Font", Me, "EditTitleFont", "")
        ' The Font row is bound to the EditTitleFont string with the registered "editbutton" feel,
        ' rather than to the Font itself.
        propTitle.Property.Feel = propGrid.GetRegisteredFeel("editbutton")
        propTitle.Property.Tag = Enumerations.PropertyTagEnumeration.Refresh
        propTitle.Property.Comment = "The font used to display the title. Press the ellipsis button to display the font selection dialog. Maximum font size is 99 points."

        'Title Color
        propTitle = propGrid.AppendProperty(propTitleRootCategory, 1, "Color", Me, "TitleColor", "")
        propTitle.Property.Tag = Enumerations.PropertyTagEnumeration.Refresh
        propTitle.Property.Comment = "Specifies the color used to display the title. Press the ellipsis button to display the color selection dialog."

    End Sub
#End Region

#Region "Public Methods"

    Public Sub New()
        ' Passes 24 here, where the other title group parts pass 12. Going through the setter also
        ' fills EditTitleFont.
        Me.TitleFont = FontUtilities.GetInitialDefaultFont(24)
    End Sub

    Public Function WriteProperties(ByVal writer As Xml.XmlTextWriter) As Xml.XmlTextWriter
        ' With a null writer nothing is written and Nothing is returned.
        If (Not writer Is Nothing) Then
            writer = XmlUtilities.WriteProperties(writer, Me, "Title")
        End If
        Return writer
    End Function

    Public Function ReadProperties(ByVal Iterator As Xml.XPath.XPathNodeIterator) As Boolean
        ' The helper's outcome is not checked, so this returns True whenever the call returns
        ' normally.
        XmlUtilities.ReadProperties(Iterator, Me, "Title")
        Return True
    End Function

#Region "Clone"
    Public Function Clone() As Object Implements System.ICloneable.Clone
        Dim copy As AnswerSheetTitleGroupTitle
        ' The copy gets its own TitleFont, so disposing either object leaves the other's font
        ' usable.
        copy = DirectCast(Me.MemberwiseClone(), AnswerSheetTitleGroupTitle)
        ' A null font stays null in the copy. Otherwise the setter also rebuilds the copy's
        ' EditTitleFont.
        If (Not Me.TitleFont Is Nothing) Then
            copy.TitleFont = DirectCast(Me.TitleFont.Clone(), Font)
        End If
        Return copy
    End Function
#End Region

#End Region

#Region "IDisposable Support"
    Private disposedValue As Boolean ' To detect redundant calls
    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
                ' Only the Font is released, and only on the Dispose() path. The getter still
                ' returns it afterwards.
                If (Not TitleFont Is Nothing) Then
                    TitleFont.Dispose()
                End If
            End If
        End If
        ' Set on every path, so repeated calls do nothing.
        Me.disposedValue = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
End Namespace
