' Holds the font and color for answer sheet numbering and shows them in a SmartPropertyGrid
' through attributes. It saves and loads itself as XML by passing itself to XmlUtilities under the
' name "Numbering". The constructor sets a 10-point default font. The font setter keeps the last
' accepted font when it is given Nothing or a size of 145 or more. The object owns its font and
' Dispose releases it.
Imports System.Xml.XPath
Imports System.Xml
Imports VisualHint.SmartPropertyGrid
Imports System.Drawing.Design
Imports System.ComponentModel

Namespace ZallaLor.ValraVo
Public Class AnswerSheetNumberingProperties : Implements IDisposable

#Region "Font"

    Private _font As Font
    ''' <summary>
    ''' The font to use as default for the test.
    ''' </summary>
    ''' <remarks></remarks>
    <Browsable(True), _
    PropertyFeel("Bold", "list"), _
    PropertyValueDisplayedAs("Bold", New String() {"Yes", "No"}), _
    PropertyFeel("Underline", "list"), _
    PropertyValueDisplayedAs("Underline", New String() {"Yes", "No"}), _
    PropertyFeel("Italic", "list"), _
    PropertyValueDisplayedAs("Italic", New String() {"Yes", "No"}), _
    PropertyLook("Name", GetType(PropertyFontNameLook)), _
    PropertyFeel("Name", "editlist"), _
    PropertyFeel("Size", "editupdown"), _
    PropertyFeel("Size", "editupdown")> _
    Public Property Font() As Font
        Get
            Return _font
        End Get
        Set(ByVal value As Font)
            ' Rejected values are ignored without an error, so 144.5 is stored while 145 leaves
            ' the previous font in place.
            If value IsNot Nothing AndAlso value.Size < 145 Then
                _font = value
            End If
        End Set
    End Property

#End Region


#Region "Color"

    ''' <summary>
    ''' Stays black unless it is set after construction.
    ''' </summary>
    Private _color As Color = Color.Black
    ''' <summary>
    ''' The color to use for the font type.
    ''' </summary>
    ''' <remarks></remarks>
    <Browsable(True), _
    Editor(GetType(PropertyEditors.EditorColorPicker), GetType(UITypeEditor)), _
    ForceEditor()> _
    Public Property Color() As Color
        Get
            Return _color
        End Get
        Set(ByVal value As Color)
            _color = value
        End Set
    End Property

#End Region

#Region "Get Properties"

    Public Sub GetProperties(ByVal propGrid As PropertyGrid, ByVal parentCategory As PropertyEnumerator)

        If propGrid Is Nothing Then
            Throw New ArgumentNullException("propGrid")
        End If

        Dim CategoryGeneral As PropertyEnumerator = Nothing
        Dim CategoryAnswerSheets As PropertyEnumerator = Nothing

    End Sub

#End Region

    Public Sub New()
        ' Goes through the Font property so the size check applies, and the 10-point default
        ' passes it.
        Me.Font = FontUtilities.GetInitialDefaultFont(10.0F)
    End Sub

    Public Function WriteProperties(ByVal writer As XmlTextWriter) As XmlTextWriter

        ' A Nothing writer comes back as Nothing and nothing is written; otherwise the writer that
        ' XmlUtilities returns is passed back so calls can be chained.
        If writer IsNot Nothing Then
            writer = XmlUtilities.WriteProperties(writer, Me, "Numbering")
        End If

        Return writer

    End Function

    Public Function ReadProperties(ByVal iterator As XPathNodeIterator) As Boolean
        XmlUtilities.ReadProperties(iterator, Me, "Numbering")
        ' Every call that completes returns True, whatever the read found.
        Return True
    End Function

#Region "IDisposable Support"

    Private disposedValue As Boolean ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
                If _font IsNot Nothing Then _font.Dispose()
            End If
        End If
        ' This is set even when disposing is False, so any later call skips disposing the font.
        Me.disposedValue = True
    End Sub

#Region " IDisposable Support "
    ' Do not change or add Overridable to these methods.
    ' Put cleanup code in Dispose(ByVal disposing As Boolean) above.
    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

#End Region



End Class
End Namespace
