' Holds document text settings. LegacyDocumentProperties keeps five fonts and five colors with
' plain getters and setters and disposes the fonts. DocumentTitleGroupProperties keeps the
' first-page title group settings along with five child groups. It fills a property grid with its
' own rows and then the children's, writes itself and each child into one XML element, and reads
' that element back with the children in the same order. Clone gives the copy its own child
' groups, and Dispose releases them.
Imports System.Drawing.Printing
Imports System.Text.RegularExpressions
Imports ZallaLor.ValraVo
Imports ZallaLor.ValraVo.Enumerations
Imports System.ComponentModel
Imports ZallaLor.ValraVo.Design
Imports System.Drawing.Drawing2D
Imports System.Xml
Imports System.Xml.XPath
Imports System.Reflection
Imports System.Security.Policy
Imports VisualHint.SmartPropertyGrid

Namespace ZallaLor.ValraVo

    ''' <summary>
    ''' LegacyDocumentProperties describes the fonts and colors of the document text.
    ''' </summary>
    Public Class LegacyDocumentProperties
        Implements IDisposable

#Region " Variables "

        ''' <summary>
        ''' Fonts for question, section title, caption, instruction and marks text. Dispose releases
        ''' each one that is set.
        ''' </summary>
        Private _questionFont As Font

        Private _sectionTitleFont As Font

        Private _captionFont As Font

        Private _instructionsFont As Font

        Private _marksFont As Font

        ''' <summary>
        ''' Colors are structures and need no release.
        ''' </summary>
        Private _instructionsColor As Color

        Private _questionColor As Color

        Private _sectionTitleColor As Color

        Private _captionColor As Color

        Private _marksColor As Color

#End Region

#Region " Properties "


        ''' <summary>
        ''' The setter keeps the caller's font object itself, which this object's Dispose later
        ''' releases.
        ''' </summary>
        Public Property QuestionFont() As Font
            Get
                Return _questionFont
            End Get
            Set(ByVal value As Font)
                _questionFont = value
            End Set
        End Property

        Public Property SectionTitleFont() As Font
            Get
                Return _sectionTitleFont
            End Get
            Set(ByVal value As Font)
                _sectionTitleFont = value
            End Set
        End Property


        Public Property CaptionFont() As Font
            Get
                Return _captionFont
            End Get
            Set(ByVal value As Font)
                _captionFont = value
            End Set
        End Property

        Public Property InstructionsFont() As Font
            Get
                Return _instructionsFont
            End Get
            Set(ByVal value As Font)
                _instructionsFont = value
            End Set
        End Property

        Public Property MarksFont() As Font
            Get
                Return _marksFont
            End Get
            Set(ByVal value As Font)
                _marksFont = value
            End Set
        End Property

        Public Property InstructionsColor() As Color
            Get
                Return _instructionsColor
            End Get
            Set(ByVal value As Color)
                _instructionsColor = value
            End Set
        End Property

        Public Property QuestionColor() As Color
            Get
                Return _questionColor
            End Get
            Set(ByVal value As Color)
                _questionColor = value
            End Set
        End Property

        Public Property SectionTitleColor() As Color
            Get
                Return _sectionTitleColor
            End Get
            Set(ByVal value As Color)
                _sectionTitleColor = value
            End Set
        End Property

        Public Property CaptionColor() As Color
            Get
                Return _captionColor
            End Get
            Set(ByVal value As Color)
                _captionColor = value
            End Set
        End Property

        Public Property MarksColor() As Color
            Get
                Return _marksColor
            End Get
            Set(ByVal value As Color)
                _marksColor = value
            End Set
        End Property

#End Region

#Region " Disposal "
        Private disposedValue As Boolean = False        ' To detect redundant calls

        ' IDisposable

        Protected Overridable Sub Dispose(ByVal disposing As Boolean)
            ' With disposing False, nothing is released.
            If Not Me.disposedValue Then
                If disposing Then
                    If _questionFont IsNot Nothing Then
                        _questionFont.Dispose()
                    End If

                    If _sectionTitleFont IsNot Nothing Then
                        _sectionTitleFont.Dispose()
                    End If

                    If _captionFont IsNot Nothing Then
                        _captionFont.Dispose()
                    End If

                    If _instructionsFont IsNot Nothing Then
                        _instructionsFont.Dispose()
                    End If

                    If _marksFont IsNot Nothing Then
                        _marksFont.Dispose()
                    End If
                End If
            End If

            Me.disposedValue = True

        End Sub

#Region " IDisposable Support "
        ' This code added by Visual Basic to correctly implement the disposable pattern.
        Public Sub Dispose() Implements IDisposable.Dispose
            ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
            Dispose(True)
            ' Cleanup has already run, so finalization is suppressed.
            GC.SuppressFinalize(Me)
        End Sub
#End Region

#End Region

    End Class

    ''' <summary>
    ''' Serializable and cloneable, so a title group can be stored or copied along with its five
    ''' child groups.
    ''' </summary>
    <Serializable()> _
  Public Class DocumentTitleGroupProperties
        Implements IDisposable, ICloneable

#Region " Constructors "
        ''' <summary>
        ''' Defaults come from the field initializers; the constructor adds nothing.
        ''' </summary>
        Public Sub New()

        End Sub
#End Region

#Region " Variables "
        ''' <summary>
        ''' Marks total kept as text, empty by default.
        ''' </summary>
        Private _totalMarks As String = String.Empty

        ''' <summary>
        ''' The title group is shown unless turned off.
        ''' </summary>
        Private _visible As Boolean = True

        ''' <summary>
        ''' Whether the answer key is marked by a check-mark indicator, off by default.
        ''' </summary>
        Private _answerKeyImage As Boolean

        ''' <summary>
        ''' The default of 5 is the low end of the 5 to 100 range the grid validator enforces.
        ''' </summary>
        Private _bottomPadding As Integer = 5

        ''' <summary>
        ''' Each child group is created with the object, so these properties do not start as
        ''' Nothing.
        ''' </summary>
        Private _fields As New TitleGroupFields
        Private _title As New TitleGroupTitle
        Private _instructions As New TitleGroupInstructions
        Private _lines As New TitleGroupLines
        Private _picture As New TitleGroupPicture
#End Region

#Region " Properties "
        <Browsable(True)> _
        Public Property TotalMarks() As String
            Get
                Return _totalMarks
            End Get
            Set(ByVal value As String)
                _totalMarks = value
            End Set
        End Property

        <PropertyValueDisplayedAs("", "")> _
        <Browsable(True)> _
        Public Property Visible() As Boolean
            Get
                Return _visible
            End Get
            Set(ByVal value As Boolean)
                _visible = value
            End Set
        End Property

        <PropertyValueDisplayedAs("", "")> _
        <Browsable(True)> _
        Public Property AnswerKeyImage() As Boolean
            Get
                Return _answerKeyImage
            End Get
            Set(ByVal value As Boolean)
                _answerKeyImage = value
            End Set
        End Property

        ''' <summary>
        ''' The grid keeps edits within 5 to 100, while the setter itself accepts any value assigned
        ''' in code.
        ''' </summary>
        <Browsable(True)> _
        <PropertyValidator(GetType(PropertyValidatorMinMax), 5, 100)> _
        Public Property BottomPadding() As Integer
            Get
                Return _bottomPadding
            End Get
            Set(ByVal value As Integer)
                _bottomPadding = value
            End Set
        End Property

        ''' <summary>
        ''' Clone uses these setters to give the copy its own children.
        ''' </summary>
        Public Property Fields() As TitleGroupFields
            Get
                Return _fields
            End Get
            Set(ByVal value As TitleGroupFields)
                _fields = value
            End Set
        End Property

        Public Property Title() As TitleGroupTitle
            Get
                Return _title
            End Get
            Set(ByVal value As TitleGroupTitle)
                _title = value
            End Set
        End Property

        Public Property Instructions() As TitleGroupInstructions
            Get
                Return _instructions
            End Get
            Set(ByVal value As TitleGroupInstructions)
                _instructions = value
            End Set
        End Property

        Public Property Lines() As TitleGroupLines
            Get
                Return _lines
            End Get
            Set(ByVal value As TitleGroupLines)
                _lines = value
            End Set
        End Property

        Public Property Picture() As TitleGroupPicture
            Get
                Return _picture
            End Get
            Set(ByVal value As TitleGroupPicture)
                _picture = value
            End Set
        End Property

#End Region

#Region " Methods "

        ''' <summary>
        ''' Adds a General category with the Visible, answer key and bottom padding rows, each bound
        ''' to a property of this object by name, then lets each child group add its rows. Throws
        ''' ArgumentNullException when no grid is given.
        ''' </summary>
        Public Sub GetProperties(ByVal propGrid As VisualHint.SmartPropertyGrid.PropertyGrid)
            If propGrid Is Nothing Then Throw New ArgumentNullException("propGrid")

            Dim catProp As PropertyEnumerator = Nothing
            Dim prop As PropertyEnumerator = Nothing

            catProp = propGrid.AppendRootCategory(1, "General")
            catProp.Property.Tag = PropertyTagEnumeration.Category

            ' The fifth argument names the bound property, so it has to match the property name
            ' exactly.
            prop = propGrid.AppendProperty(catProp, 2, "Visible", Me, "Visible", "")
            prop.Property.Feel = propGrid.GetRegisteredFeel("checkbox")
            prop.Property.Value.Look = New PropertyCheckboxLook
            prop.Property.Tag = PropertyTagEnumeration.Refresh
            prop.Property.Comment = "Determines whether the header on the first page is visible."

            prop = propGrid.AppendProperty(catProp, 2, "Answer Key Indicator", Me, "AnswerKeyImage", "")
            prop.Property.Feel = propGrid.GetRegisteredFeel("checkbox")
            prop.Property.Value.Look = New PropertyCheckboxLook
            prop.Property.Tag = PropertyTagEnumeration.Refresh
            prop.Property.Comment = "Determines whether the answer key is identified " & _
                "by a check-mark indicator."

            ' The up-down editor works together with the validator declared on BottomPadding.
            prop = propGrid.AppendProperty(catProp, 5, "Bottom Padding", Me, "BottomPadding", "")
            prop.Property.Feel = propGrid.GetRegisteredFeel("editupdown")
            prop.Property.Tag = PropertyTagEnumeration.Refresh
            prop.Property.Comment = "Sets the padding between the title group and the test items in hundredths of an inch. Range 5 to 100."

            ' Child rows follow the General category in this order.
            Fields.GetProperties(propGrid)
            Title.GetProperties(propGrid)
            Instructions.GetProperties(propGrid)
            Lines.GetProperties(propGrid)
            Picture.GetProperties(propGrid)
        End Sub

        ''' <summary>
        ''' Takes only the family name and style from newFont and keeps each group's current size.
        ''' For example, a 14-point title stays 14 point in the new family. Lines and Picture are
        ''' untouched, and a Nothing font throws at newFont.Name.
        ''' </summary>
        Public Sub ApplyFontChange(ByVal newFont As Font)

            Fields.FieldsFont = New Font(newFont.Name, Fields.FieldsFont.Size, newFont.Style)
            Title.TitleFont = New Font(newFont.Name, Title.TitleFont.Size, newFont.Style)
            Instructions.InstructionsFont = New Font(newFont.Name, Instructions.InstructionsFont.Size, newFont.Style)

        End Sub

        ''' <summary>
        ''' Writes one DocumentTitleGroup element holding this object's own properties followed by
        ''' each child. With a Nothing writer, nothing is written and Nothing is returned.
        ''' </summary>
        Public Function WriteProperties(ByVal writer As XmlTextWriter) As XmlTextWriter

            If writer IsNot Nothing Then
                ' Uses the same element name and namespace that ReadProperties selects.
                writer.WriteStartElement("DocumentTitleGroup", "http://www.testbuilder.example")   'Start DocumentTitleGroup container
                writer = XmlUtilities.WriteProperties(writer, Me, String.Empty)
                writer = Fields.WriteProperties(writer)
                writer = Title.WriteProperties(writer)
                writer = Instructions.WriteProperties(writer)
                ' Picture is written before Lines, the same order ReadProperties reads them.
                writer = Picture.WriteProperties(writer)
                writer = Lines.WriteProperties(writer)
                writer.WriteEndElement()    'End DocumentTitleGroup container
            End If

            Return writer

        End Function

        ''' <summary>
        ''' Reads from the DocumentTitleGroup child of the iterator's current node and always
        ''' returns True.
        ''' </summary>
        Public Function ReadProperties(ByVal iterator As System.Xml.XPath.XPathNodeIterator) As Boolean

            ' A clone of the iterator is passed, so this read leaves the caller's iterator where
            ' it was.
            XmlUtilities.ReadProperties(iterator.Clone, Me, "DocumentTitleGroup")

            Dim iteratorTitleGroup As System.Xml.XPath.XPathNodeIterator = _
                iterator.Current.SelectChildren("DocumentTitleGroup", "http://www.testbuilder.example")
            ' MoveNext positions the child iterator on the first matching element before any child
            ' reads from it.
            iteratorTitleGroup.MoveNext()

            ' Children read in the order they were written: Fields, Title, Instructions, Picture,
            ' Lines.
            Fields.ReadProperties(iteratorTitleGroup)
            Title.ReadProperties(iteratorTitleGroup)
            Instructions.ReadProperties(iteratorTitleGroup)
            Picture.ReadProperties(iteratorTitleGroup)
            Lines.ReadProperties(iteratorTitleGroup)

            Return True

        End Function

        Public Function Clone() As Object _
        Implements System.ICloneable.Clone

            ' MemberwiseClone copies the flags, padding and marks text. Each child group is then
            ' replaced by the result of its own Clone, so the copy does not hold this object's
            ' child references.
            Dim newObj As DocumentTitleGroupProperties = CType(MemberwiseClone(), DocumentTitleGroupProperties)
            newObj.Fields = CType(Me.Fields.Clone(), TitleGroupFields)
            newObj.Title = CType(Me.Title.Clone(), TitleGroupTitle)
            newObj.Instructions = CType(Me.Instructions.Clone(), TitleGroupInstructions)
            newObj.Lines = CType(Me.Lines.Clone(), TitleGroupLines)
            newObj.Picture = CType(Me.Picture.Clone(), TitleGroupPicture)

            Return newObj

        End Function

#End Region

#Region " Disposal "
        Private disposedValue As Boolean = False        ' To detect redundant calls

        ' IDisposable

        Protected Overridable Sub Dispose(ByVal disposing As Boolean)
            ' Each child group is released on an explicit Dispose with disposing True.
            If Not Me.disposedValue Then
                If disposing Then
                    If _fields IsNot Nothing Then
                        _fields.Dispose()
                    End If

                    If _title IsNot Nothing Then
                        _title.Dispose()
                    End If

                    If _instructions IsNot Nothing Then
                        _instructions.Dispose()
                    End If

                    If _picture IsNot Nothing Then
                        _picture.Dispose()
                    End If

                    If _lines IsNot Nothing Then
                        _lines.Dispose()
                    End If
                End If
            End If

            Me.disposedValue = True

        End Sub

#Region " IDisposable Support "
        ' This code added by Visual Basic to correctly implement the disposable pattern.
        Public Sub Dispose() Implements IDisposable.Dispose
            ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
            Dispose(True)
            ' Nothing is left for a finalizer, so finalization is suppressed.
            GC.SuppressFinalize(Me)
        End Sub
#End Region


#End Region

    End Class

End Namespace
