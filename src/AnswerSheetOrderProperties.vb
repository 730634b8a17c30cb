' Holds the settings for each part of an answer sheet and moves them between three places: a
' property grid, an XML writer and an XPath reader. Each class keeps its values in plain fields
' behind grid-visible properties. GetProperties adds a category, and for some classes value rows,
' to a grid. WriteProperties emits an element in a shared namespace and returns the writer so
' calls can be chained. ReadProperties restores the same values from an iterator. Container
' classes (design items, section title, footer) pass each step down to their children in a fixed
' order, so their written nesting and their read descent must stay in step.
Imports System.ComponentModel
Imports System.Xml
Imports System.Xml.XPath
Imports ZallaLor.ValraVo.Enumerations
Imports VisualHint.SmartPropertyGrid

Namespace ZallaLor.ValraVo

    ''' <summary>
    ''' Order settings: a single numbering style, shown in the grid under an "Order" category and
    ''' stored in an "Order" element.
    ''' </summary>
    Public Class AnswerSheetOrderProperties
        Implements IDisposable

        ''' <summary>
        ''' Starts as Uppercase until the grid or ReadProperties assigns another value.
        ''' </summary>
        Private _elementNumberingStyle As NumberingStyleEnumeration = NumberingStyleEnumeration.Uppercase

        ''' <summary>
        ''' Three display labels for the grid, one for each shown numbering choice; keep them
        ''' matched to the enumeration if values are added.
        ''' </summary>
        <PropertyValueDisplayedAs("Lower Case", "Upper Case", "Numeric")> _
        <Browsable(True)> _
        Public Property ElementNumberingStyle() As NumberingStyleEnumeration
            Get
                Return _elementNumberingStyle
            End Get
            Set(ByVal value As NumberingStyleEnumeration)
                _elementNumberingStyle = value
            End Set
        End Property


        ''' <summary>
        ''' Being Shared, this has no instance to bind rows to, so it adds only the category heading
        ''' under parentCategory and no row for ElementNumberingStyle. A null grid is rejected
        ''' before anything is appended.
        ''' </summary>
        Public Shared Sub GetProperties(ByVal propGrid As VisualHint.SmartPropertyGrid.PropertyGrid, ByVal parentCategory As VisualHint.SmartPropertyGrid.PropertyEnumerator)
            If propGrid Is Nothing Then Throw New ArgumentNullException("propGrid")

            Dim category As VisualHint.SmartPropertyGrid.PropertyEnumerator = Nothing

            ' create root category
            category = propGrid.AppendSubCategory(parentCategory, 1, "Order")
            category.Property.Tag = PropertyTagEnumeration.Category

        End Sub

        Public Sub New()
            Const NS As String = "AnswerSheetRoot(AnswerSheetOrderProperties.New)"
        End Sub

        ''' <summary>
        ''' A null writer is passed straight back and nothing is written, so a caller chaining
        ''' several WriteProperties calls gets Nothing back from every later call too.
        ''' </summary>
        Public Function WriteProperties(ByVal writer As XmlTextWriter) As XmlTextWriter
            Const NS As String = "AnswerSheetRoot(AnswerSheetOrderProperties.WriteProperties)"

            If writer IsNot Nothing Then
                'need namespace here
                writer.WriteStartElement("Order", "http://www.zallalor.com")
                ' The helper writes this object's properties inside the just-opened element and
                ' returns the writer to use next; the end tag must follow it, or later siblings
                ' would nest inside "Order".
                writer = XmlUtilities.WriteProperties(writer, Me, String.Empty)
                writer.WriteEndElement()
            End If

            Return writer
        End Function

        ''' <summary>
        ''' Expects a non-null iterator whose current node is the parent of the "Order" element; a
        ''' null iterator fails on Clone.
        ''' </summary>
        Public Function ReadProperties(ByVal iterator As XPathNodeIterator) As Boolean
            Const NS As String = "AnswerSheetRoot(AnswerSheetOrderProperties.ReadProperties)"

            ' Cloning gives the helper its own cursor, so whatever it moves leaves the caller's
            ' iterator where it was for sibling readers.
            XmlUtilities.ReadProperties(iterator.Clone, Me, "Order")
            ' The result is True whether or not an "Order" element was found, so callers cannot
            ' use it to detect missing data.
            Return True

        End Function

#Region " IDisposable Support "
        Private disposedValue As Boolean = False        ' To detect redundant calls

        ' IDisposable
        Protected Overridable Sub Dispose(ByVal disposing As Boolean)
            ' The flag makes repeat calls do nothing; this class owns no disposable fields, so the
            ' only effect is setting it.
            If Not Me.disposedValue Then
                If disposing Then
                End If
            End If
            Me.disposedValue = True
        End Sub

#Region " IDisposable Support "
        ' Do not change or add Overridable to these methods.
        ' Put cleanup code in Dispose(ByVal disposing As Boolean) above.
        Public Sub Dispose() Implements IDisposable.Dispose
            Dispose(True)
            ' Called after Dispose(True) so that cleanup has already run before the finalizer is
            ' skipped.
            GC.SuppressFinalize(Me)
        End Sub
#End Region

#End Region

    End Class

    ''' <summary>
    ''' Long-answer settings: whether ruled answer lines are drawn and how much extra space lies
    ''' between them. Its grid rows and element differ from the short-answer class only in the
    ''' category label and element name.
    ''' </summary>
    Public Class AnswerSheetLongAnswerProperties
        Implements IDisposable

        ''' <summary>
        ''' Lines show by default; spacing starts at zero, meaning no extra gap between lines.
        ''' </summary>
        Private _linesVisible As Boolean = True
        Private _lineSpacing As Integer

        <Browsable(True)>
        <PropertyValueDisplayedAs("", "")>
        Public Property LinesVisible() As Boolean
            Get
                Return _linesVisible
            End Get
            Set(ByVal value As Boolean)
                _linesVisible = value
            End Set
        End Property

        ''' <summary>
        ''' The 0 to 50 range is enforced only by this validator in the grid; the setter stores any
        ''' integer, so code that assigns directly or reads from XML is not held to it. In
        ''' hundredths of an inch, 50 gives half an inch of extra space and 25 a quarter inch.
        ''' </summary>
        <Browsable(True)>
        <PropertyValidator(GetType(PropertyValidatorMinMax), 0, 50)> _
        Public Property LineSpacing() As Integer
            Get
                Return _lineSpacing
            End Get
            Set(ByVal value As Integer)
                _lineSpacing = value
            End Set
        End Property


        ''' <summary>
        ''' Unlike the shared versions in other classes, this one binds rows to Me, so it must be
        ''' called on the instance whose values are edited.
        ''' </summary>
        Public Shadows Sub GetProperties(ByVal propGrid As VisualHint.SmartPropertyGrid.PropertyGrid, ByVal parentCategory As VisualHint.SmartPropertyGrid.PropertyEnumerator)
            If propGrid Is Nothing Then Throw New ArgumentNullException("propGrid")

            Dim category As VisualHint.SmartPropertyGrid.PropertyEnumerator = Nothing
            Dim prop As VisualHint.SmartPropertyGrid.PropertyEnumerator = Nothing

            ' create root category
            category = propGrid.AppendSubCategory(parentCategory, 1, "Long Answer")
            category.Property.Tag = PropertyTagEnumeration.Category

            ' The row is bound by the property name string, so renaming LinesVisible without
            ' changing this argument breaks the binding.
            prop = propGrid.AppendProperty(category, 2, "Show Answer Lines", Me, "LinesVisible", "")
            ' The checkbox feel handles input and the checkbox look draws the value; both are set
            ' so the row edits and displays as a tick box.
            prop.Property.Feel = propGrid.GetRegisteredFeel("checkbox")
            prop.Property.Value.Look = New PropertyCheckboxLook
            ' Tagged Refresh, unlike the category heading above, which is tagged Category.
            prop.Property.Tag = PropertyTagEnumeration.Refresh
            prop.Property.Comment = "If checked, answer lines are visible. If unchecked, answer lines are not visible but space for the answer is retained."

            ' Bound by name to LineSpacing; the up-down feel steps the value within the
            ' validator's 0 to 50 range.
            prop = propGrid.AppendProperty(category, 4, "Line Spacing", Me, "LineSpacing", "")
            prop.Property.Feel = propGrid.GetRegisteredFeel("editupdown")
            prop.Property.Tag = PropertyTagEnumeration.Refresh
            prop.Property.Comment = "Sets additional spacing between the answer lines in hundredths of an inch. Range 0 to 50."

        End Sub

        Public Sub New()
            Const NS As String = "AnswerSheetRoot(AnswerSheetLongAnswerProperties.New)"

        End Sub

        Public Function WriteProperties(ByVal writer As XmlTextWriter) As XmlTextWriter
            Const NS As String = "AnswerSheetRoot(AnswerSheetLongAnswerProperties.WriteProperties)"

            If writer IsNot Nothing Then
                'need namespace here
                writer.WriteStartElement("LongAnswer", "http://www.zallalor.com")
                writer = XmlUtilities.WriteProperties(writer, Me, String.Empty)
                writer.WriteEndElement()
            End If

            Return writer
        End Function

        Public Function ReadProperties(ByVal iterator As XPathNodeIterator) As Boolean
            Const NS As String = "AnswerSheetRoot(AnswerSheetLongAnswerProperties.ReadProperties)"

            ' Reads from a clone, so the caller's iterator stays in place.
            XmlUtilities.ReadProperties(iterator.Clone, Me, "LongAnswer")
            Return True

        End Function

#Region " IDisposable Support "
        Private disposedValue As Boolean = False        ' To detect redundant calls

        ' IDisposable
        Protected Overridable Sub Dispose(ByVal disposing As Boolean)
            If Not Me.disposedValue Then
                If disposing Then
                End If
            End If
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

    ''' <summary>
    ''' Short-answer settings with the same fields, defaults, grid rows and range as the long-answer
    ''' class; only the category label and XML element name differ, so a change to one usually
    ''' belongs in both.
    ''' </summary>
    Public Class AnswerSheetShortAnswerProperties
        Implements IDisposable

        Private _linesVisible As Boolean = True
        Private _lineSpacing As Integer

        <PropertyValueDisplayedAs("", "")> _
        <Browsable(True)> _
        Public Property LinesVisible() As Boolean
            Get
                Return _linesVisible
            End Get
            Set(ByVal value As Boolean)
                _linesVisible = value
            End Set
        End Property

        <Browsable(True)> _
        <PropertyValidator(GetType(PropertyValidatorMinMax), 0, 50)> _
        Public Property LineSpacing() As Integer
            Get
                Return _lineSpacing
            End Get
            Set(ByVal value As Integer)
                _lineSpacing = value
            End Set
        End Property


        Public Shadows Sub GetProperties(ByVal propGrid As VisualHint.SmartPropertyGrid.PropertyGrid, ByVal parentCategory As VisualHint.SmartPropertyGrid.PropertyEnumerator)
            If propGrid Is Nothing Then Throw New ArgumentNullException("propGrid")

            Dim category As VisualHint.SmartPropertyGrid.PropertyEnumerator = Nothing
            Dim prop As VisualHint.SmartPropertyGrid.PropertyEnumerator = Nothing

            ' create root category
            category = propGrid.AppendSubCategory(parentCategory, 1, "Short Answer")
            ' The category is the only row tagged Category; the two value rows below carry the
            ' Refresh tag.
            category.Property.Tag = PropertyTagEnumeration.Category

            prop = propGrid.AppendProperty(category, 2, "Show Answer Lines", Me, "LinesVisible", "")
            prop.Property.Feel = propGrid.GetRegisteredFeel("checkbox")
            prop.Property.Value.Look = New PropertyCheckboxLook
            prop.Property.Tag = PropertyTagEnumeration.Refresh
            prop.Property.Comment = "If checked, answer lines are visible. If unchecked, answer lines are not visible but space for the answer is retained."

            prop = propGrid.AppendProperty(category, 4, "Line Spacing", Me, "LineSpacing", "")
            prop.Property.Feel = propGrid.GetRegisteredFeel("editupdown")
            prop.Property.Tag = PropertyTagEnumeration.Refresh
            prop.Property.Comment = "Sets additional spacing between the answer lines in hundredths of an inch. Range 0 to 50."

        End Sub

        Public Sub New()
            Const NS As String = "AnswerSheetRoot(AnswerSheetShortAnswerProperties.New)"

        End Sub

        Public Function WriteProperties(ByVal writer As XmlTextWriter) As XmlTextWriter
            Const NS As String = "AnswerSheetRoot(AnswerSheetShortAnswerProperties.WriteProperties)"

            If writer IsNot Nothing Then
                'need namespace here
                writer.WriteStartElement("ShortAnswer", "http://www.zallalor.com")
                ' Written inside "ShortAnswer"; reading looks for that same element name, so the
                ' two strings must match.
                writer = XmlUtilities.WriteProperties(writer, Me, String.Empty)
                writer.WriteEndElement()
            End If

            Return writer
        End Function

        Public Function ReadProperties(ByVal iterator As XPathNodeIterator) As Boolean
            Const NS As String = "AnswerSheetRoot(AnswerSheetShortAnswerProperties.ReadProperties)"

            XmlUtilities.ReadProperties(iterator.Clone, Me, "ShortAnswer")
            Return True

        End Function

#Region " IDisposable Support "
        Private disposedValue As Boolean = False        ' To detect redundant calls

        ' IDisposable
        Protected Overridable Sub Dispose(ByVal disposing As Boolean)
            If Not Me.disposedValue Then
                If disposing Then
                End If
            End If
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

    ''' <summary>
    ''' Fill-in-the-blanks numbering style, using its own enumeration, which has a "None" choice the
    ''' other numbering classes lack.
    ''' </summary>
    Public Class AnswerSheetFillBlanksProperties
        Implements IDisposable

        Private _elementNumberingStyle As FillBlanksNumberingStyleEnumeration = FillBlanksNumberingStyleEnumeration.Uppercase

        ''' <summary>
        ''' Four labels here against three in the other numbering classes, the extra one shown for
        ''' None.
        ''' </summary>
        <PropertyValueDisplayedAs("Lower Case", "Upper Case", "Numeric", "None")> _
        <Browsable(True)> _
        Public Property ElementNumberingStyle() As FillBlanksNumberingStyleEnumeration
            Get
                Return _elementNumberingStyle
            End Get
            Set(ByVal value As FillBlanksNumberingStyleEnumeration)
                _elementNumberingStyle = value
            End Set
        End Property


        ''' <summary>
        ''' Like the Order version, it adds only a category heading, because a Shared method has no
        ''' instance to bind a numbering row to.
        ''' </summary>
        Public Shared Sub GetProperties(ByVal propGrid As VisualHint.SmartPropertyGrid.PropertyGrid, ByVal parentCategory As VisualHint.SmartPropertyGrid.PropertyEnumerator)
            If propGrid Is Nothing Then Throw New ArgumentNullException("propGrid")

            Dim category As VisualHint.SmartPropertyGrid.PropertyEnumerator = Nothing

            ' create root category
            category = propGrid.AppendSubCategory(parentCategory, 1, "Fill-in-the-Blanks")
            category.Property.Tag = PropertyTagEnumeration.Category

        End Sub

        Public Sub New()
            Const NS As String = "AnswerSheetRoot(AnswerSheetFillBlanksProperties.New)"

        End Sub

        Public Function WriteProperties(ByVal writer As XmlTextWriter) As XmlTextWriter
            Const NS As String = "AnswerSheetRoot(AnswerSheetFillBlanksProperties.WriteProperties)"

            If writer IsNot Nothing Then
                'need namespace here
                writer.WriteStartElement("FillBlanks", "http://www.zallalor.com")
                writer = XmlUtilities.WriteProperties(writer, Me, String.Empty)
                writer.WriteEndElement()
            End If

            Return writer
        End Function

        Public Function ReadProperties(ByVal iterator As XPathNodeIterator) As Boolean
            Const NS As String = "AnswerSheetRoot(AnswerSheetFillBlanksProperties.ReadProperties)"

            ' The element name here must match the one WriteProperties opens.
            XmlUtilities.ReadProperties(iterator.Clone, Me, "FillBlanks")
            Return True

        End Function

#Region " IDisposable Support "
        Private disposedValue As Boolean = False        ' To detect redundant calls

        ' IDisposable
        Protected Overridable Sub Dispose(ByVal disposing As Boolean)
            If Not Me.disposedValue Then
                If disposing Then
                End If
            End If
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

    ''' <summary>
    ''' Diagram numbering settings, built exactly like the Order class apart from the category label
    ''' and element name.
    ''' </summary>
    Public Class AnswerSheetDiagramProperties
        Implements IDisposable

        Private _elementNumberingStyle As NumberingStyleEnumeration = NumberingStyleEnumeration.Uppercase

        <PropertyValueDisplayedAs("Lower Case", "Upper Case", "Numeric")> _
        <Browsable(True)> _
        Public Property ElementNumberingStyle() As NumberingStyleEnumeration
            Get
                Return _elementNumberingStyle
            End Get
            Set(ByVal value As NumberingStyleEnumeration)
                _elementNumberingStyle = value
            End Set
        End Property


        Public Shared Sub GetProperties(ByVal propGrid As VisualHint.SmartPropertyGrid.PropertyGrid, ByVal parentCategory As VisualHint.SmartPropertyGrid.PropertyEnumerator)
            If propGrid Is Nothing Then Throw New ArgumentNullException("propGrid")

            Dim category As VisualHint.SmartPropertyGrid.PropertyEnumerator = Nothing

            ' create root category
            category = propGrid.AppendSubCategory(parentCategory, 1, "Diagram")
            category.Property.Tag = PropertyTagEnumeration.Category

        End Sub

        Public Sub New()
            Const NS As String = "AnswerSheetRoot(AnswerSheetDiagramProperties.New)"

        End Sub

        Public Function WriteProperties(ByVal writer As XmlTextWriter) As XmlTextWriter
            Const NS As String = "AnswerSheetRoot(AnswerSheetDiagramProperties.WriteProperties)"

            If writer IsNot Nothing Then
                'need namespace here
                writer.WriteStartElement("Diagram", "http://www.zallalor.com")
                writer = XmlUtilities.WriteProperties(writer, Me, String.Empty)
                writer.WriteEndElement()
            End If

            Return writer
        End Function

        Public Function ReadProperties(ByVal iterator As XPathNodeIterator) As Boolean
            Const NS As String = "AnswerSheetRoot(AnswerSheetDiagramProperties.ReadProperties)"

            XmlUtilities.ReadProperties(iterator.Clone, Me, "Diagram")
            Return True

        End Function

#Region " IDisposable Support "
        Private disposedValue As Boolean = False        ' To detect redundant calls

        ' IDisposable
        Protected Overridable Sub Dispose(ByVal disposing As Boolean)
            If Not Me.disposedValue Then
                If disposing Then
                End If
            End If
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

    ''' <summary>
    ''' Container for the design-item settings, owning a section-title object and a divider object
    ''' and passing grid building, writing, reading and disposal to them.
    ''' </summary>
    Public Class AnswerSheetDesignItemProperties
        Implements IDisposable

        ''' <summary>
        ''' Both children are created with this object, so the properties are not Nothing unless a
        ''' caller assigns Nothing.
        ''' </summary>
        Private _sectionTitle As New AnswerSheetSectionTitleProperties
        Private _divider As New AnswerSheetDividerProperties

        Public Property SectionTitle() As AnswerSheetSectionTitleProperties
            Get
                Return _sectionTitle
            End Get
            Set(ByVal Value As AnswerSheetSectionTitleProperties)
                _sectionTitle = Value
            End Set
        End Property

        Public Property Divider() As AnswerSheetDividerProperties
            Get
                Return _divider
            End Get
            Set(ByVal Value As AnswerSheetDividerProperties)
                _divider = Value
            End Set

        End Property

        ''' <summary>
        ''' Adds a top-level category instead of a subcategory; the children then hang their own
        ''' subcategories under it.
        ''' </summary>
        Public Sub GetProperties(ByVal propGrid As VisualHint.SmartPropertyGrid.PropertyGrid)
            If propGrid Is Nothing Then Throw New ArgumentNullException("propGrid")

            Dim category As VisualHint.SmartPropertyGrid.PropertyEnumerator = Nothing

            'create root category
            category = propGrid.AppendRootCategory(1, "Design Items")
            ' Divider is appended before Section Title, which sets their order under this
            ' category.
            category.Property.Tag = PropertyTagEnumeration.Category

            'recursively add properties and categories for child
            Me.Divider.GetProperties(propGrid, category)
            Me.SectionTitle.GetProperties(propGrid, category)

        End Sub

        Public Sub New()
            Const NS As String = "AnswerSheetRoot(AnswerSheetDesignItemProperties.New)"
        End Sub

        ''' <summary>
        ''' Output nests as DesignItems, then the divider's properties, then a SectionTitle element
        ''' with its border, all closed by one end tag; ReadProperties descends in the same shape.
        ''' </summary>
        Public Function WriteProperties(ByVal writer As XmlTextWriter) As XmlTextWriter
            Const NS As String = "AnswerSheetRoot(AnswerSheetDesignItemProperties.WriteProperties)"

            If writer IsNot Nothing Then

                'write this object's properties
                writer.WriteStartElement("DesignItems", "http://www.zallalor.com")
                ' The divider opens no element of its own and hands "Divider" to the helper
                ' instead, so its output appears inside "DesignItems" in the form the helper
                ' chooses.
                writer = XmlUtilities.WriteProperties(writer, Me, String.Empty)

                'recursively write section titles
                writer = Me.Divider.WriteProperties(writer)
                writer = Me.SectionTitle.WriteProperties(writer)
                writer.WriteEndElement()
            End If

            Return writer

        End Function

        ''' <summary>
        ''' Expects iterator.Current to be the parent of the "DesignItems" element; the helper reads
        ''' this object's own values from a clone, then the method steps down one level for the
        ''' children.
        ''' </summary>
        Public Function ReadProperties(ByVal iterator As XPathNodeIterator) As Boolean
            Const NS As String = "AnswerSheetRoot(AnswerSheetDesignItemProperties.ReadProperties)"

            Dim children As XPathNodeIterator

            XmlUtilities.ReadProperties(iterator.Clone, Me, "DesignItems")

            ' Selects the child elements named "DesignItems" in the shared namespace beneath the
            ' current node.
            children = iterator.Current.SelectChildren("DesignItems", "http://www.zallalor.com")
            ' Positions on the first match; the return value is ignored, so if no element exists
            ' the children are still called with this iterator.
            children.MoveNext()
            ' Both children receive this single clone, not the original selection.
            Dim cloneChildren = children.Clone

            ' Divider reads first and works on the shared clone directly, while SectionTitle
            ' clones it before reading; SectionTitle therefore sees the clone wherever the
            ' divider's read leaves it, so keep this order.
            Me.Divider.ReadProperties(cloneChildren)
            Me.SectionTitle.ReadProperties(cloneChildren)
            Return True

        End Function

#Region " IDisposable Support "
        Private disposedValue As Boolean = False        ' To detect redundant calls

        ' IDisposable
        Protected Overridable Sub Dispose(ByVal disposing As Boolean)
            If Not Me.disposedValue Then
                If disposing Then
                    ' The children are disposed only on an explicit Dispose, each guarded in case
                    ' a caller has set it to Nothing.
                    If _divider IsNot Nothing Then _divider.Dispose()
                    If _sectionTitle IsNot Nothing Then _sectionTitle.Dispose()
                End If
            End If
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

    ''' <summary>
    ''' Section-title appearance: font, color, text alignment and a nested border object, with the
    ''' border edited and stored as a child of this title.
    ''' </summary>
    Public Class AnswerSheetSectionTitleProperties
        Implements IDisposable

        Public Sub New()
            MyBase.New()
            Const NS As String = "AnswerSheetRoot(AnswerSheetSectionTitleProperties.New)"
            ' Assigned through the property so the setter's checks apply; a 10-point font passes
            ' them.
            Me.Font = FontUtilities.GetInitialDefaultFont(10.0F)
        End Sub

        Private _font As Font
        ''' <summary>
        ''' These attributes set the sub-rows of the font editor: a list for bold, italic and
        ''' underline with Yes/No labels, an up-down for size and an editable list for the name.
        ''' </summary>
        <PropertyLook("Name", GetType(PropertyFontNameLook))> _
        <PropertyFeel("Italic", "list")> _
        <PropertyFeel("Bold", "list")> _
        <PropertyValueDisplayedAs("Italic", "Yes", "No")> _
        <PropertyValueDisplayedAs("Bold", "Yes", "No")> _
        <PropertyFeel("Size", "editupdown")> _
        <PropertyFeel("Name", "editlist")> _
         <PropertyValueDisplayedAs("Underline", "Yes", "No")> _
         <Browsable(True)> _
        <PropertyFeel("Size", "editupdown")> _
        <PropertyFeel("Underline", "list")> _
        Public Property Font() As Font
            Get
                Return _font
            End Get
            Set(ByVal Value As Font)
                ' A Nothing value and any size of 145 or more are ignored, leaving the previous
                ' font in place; for example a font of 150 is rejected while one of 144 is stored.
                If Value IsNot Nothing Then
                    'As I make font selections, the property grid adds 2 points to size each time
                    If Value.Size < 145 Then Me._font = Value
                End If
            End Set
        End Property

        ''' <summary>
        ''' The attributes attach a color-picker editor and force it to appear in the grid.
        ''' </summary>
        Private _color As Color = Color.Black
        <Editor(GetType(PropertyEditors.EditorColorPicker), GetType(System.Drawing.Design.UITypeEditor)), _
        Browsable(True)> _
        <ForceEditor()> _
        Public Property Color() As Color
            Get
                Return _color
            End Get
            Set(ByVal value As Color)
                _color = value
            End Set
        End Property

        ''' <summary>
        ''' Created with this object; grid building, writing and reading all call into it, so it
        ''' must not be Nothing.
        ''' </summary>
        Private _border As New BorderProperties

        Public Property Border() As BorderProperties
            Get
                Return _border
            End Get
            Set(ByVal value As BorderProperties)
                _border = value
            End Set
        End Property

        ''' <summary>
        ''' Starts at Left.
        ''' </summary>
        Private _textAlignment As AlignmentEnumerationB = AlignmentEnumerationB.Left
        <Browsable(True)> _
        Public Property TextAlignment() As AlignmentEnumerationB
            Get
                Return _textAlignment
            End Get
            Set(ByVal Value As AlignmentEnumerationB)
                _textAlignment = Value
            End Set
        End Property
        ''' <summary>
        ''' Adds a "Section Title" subcategory with one alignment row, then lets the border add its
        ''' rows under that same category.
        ''' </summary>
        Public Sub GetProperties(ByVal propGrid As VisualHint.SmartPropertyGrid.PropertyGrid, ByVal parentCategory As VisualHint.SmartPropertyGrid.PropertyEnumerator)
            Const NS As String = "AnswerSheetRoot(AnswerSheetSectionTitleProperties.GetProperties)"
            If propGrid Is Nothing Then Throw New ArgumentNullException("propGrid")

            Dim category As VisualHint.SmartPropertyGrid.PropertyEnumerator = Nothing
            Dim prop As VisualHint.SmartPropertyGrid.PropertyEnumerator = Nothing

            'create root category
            category = propGrid.AppendSubCategory(parentCategory, 1, "Section Title")
            category.Property.Tag = PropertyTagEnumeration.Category

            ' Bound by name to TextAlignment and shown as radio buttons, one per displayed value.
            prop = propGrid.AppendProperty(category, 3, "Text Alignment", Me, "TextAlignment", "")
            prop.Property.Feel = propGrid.GetRegisteredFeel("radiobutton")
            prop.Property.Value.Look = New PropertyRadioButtonLook
            ' Sets the row height to one line per displayed option, so with three options the row
            ' is three lines high and every button shows.
            prop.Property.HeightMultiplier = prop.Property.Value.GetDisplayedValues.Length
            prop.Property.Tag = PropertyTagEnumeration.Refresh
            prop.Property.Comment = "Determines the alignment for the section title text."


            'recursively add properties and categories for child
            Me.Border.GetProperties(propGrid, category)

        End Sub


        ''' <summary>
        ''' The border is written after this object's own properties and before the end tag, so it
        ''' nests inside "SectionTitle"; ReadProperties expects it there.
        ''' </summary>
        Public Function WriteProperties(ByVal writer As XmlTextWriter) As XmlTextWriter
            Const NS As String = "AnswerSheetRoot(AnswerSheetSectionTitleProperties.WriteProperties)"

            If writer IsNot Nothing Then

                'write this object's properties
                writer.WriteStartElement("SectionTitle", "http://www.zallalor.com")
                writer = XmlUtilities.WriteProperties(writer, Me, String.Empty)

                'recursively write borders
                writer = Me.Border.WriteProperties(writer)

                ' Closes "SectionTitle" only after the border is written; moving this up would
                ' make the border a sibling and ReadProperties would miss it.
                writer.WriteEndElement()
            End If

            Return writer

        End Function

        ''' <summary>
        ''' Reads own values from a clone, then selects the "SectionTitle" child beneath the current
        ''' node and passes a clone positioned on it to the border.
        ''' </summary>
        Public Function ReadProperties(ByVal iterator As XPathNodeIterator) As Boolean
            Const NS As String = "AnswerSheetRoot(AnswerSheetSectionTitleProperties.ReadProperties)"

            Dim children As XPathNodeIterator

            XmlUtilities.ReadProperties(iterator.Clone, Me, "SectionTitle")

            ' The iterator passed in must sit on the node that contains "SectionTitle", which is
            ' the "DesignItems" element the container hands over.
            children = iterator.Current.SelectChildren("SectionTitle", "http://www.zallalor.com")
            children.MoveNext()
            Dim cloneChildren = children.Clone

            ' If no "SectionTitle" element was found, MoveNext's false result is ignored and the
            ' border reads from the unmoved clone.
            Me.Border.ReadProperties(cloneChildren)

            Return True

        End Function

#Region " IDisposable Support "
        Private disposedValue As Boolean = False        ' To detect redundant calls

        ' IDisposable
        Protected Overridable Sub Dispose(ByVal disposing As Boolean)
            If Not Me.disposedValue Then
                If disposing Then
                    ' The font is disposed on explicit Dispose because this object holds it.
                    If _font IsNot Nothing Then _font.Dispose()
                End If
            End If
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

    ''' <summary>
    ''' Divider line settings, color and width, written straight into the enclosing element without
    ''' an element opened here.
    ''' </summary>
    Public Class AnswerSheetDividerProperties
        Implements IDisposable

        Public Sub New()
            Const NS As String = "AnswerSheetRoot(AnswerSheetDividerProperties.New)"
        End Sub

        Private _color As Color = Color.Black
        <ForceEditor()> _
        <Editor(GetType(PropertyEditors.EditorColorPicker), GetType(System.Drawing.Design.UITypeEditor)), _
            Browsable(True)> _
        Public Property Color() As Color
            Get
                Return _color
            End Get
            Set(ByVal value As Color)
                _color = value
            End Set
        End Property

        ''' <summary>
        ''' Starts at 1; the validator limits grid entry to 1 through 10, while the setter accepts
        ''' any integer.
        ''' </summary>
        Private _lineWidth As Integer = 1
        <PropertyValidator(GetType(PropertyValidatorMinMax), 1, 10)> _
        <Browsable(True)> _
        Public Property LineWidth() As Integer
            Get
                Return _lineWidth
            End Get
            Set(ByVal value As Integer)
                _lineWidth = value
            End Set
        End Property

        ''' <summary>
        ''' Binds to Me, so it must be called on the instance being edited, as the design-items
        ''' container does.
        ''' </summary>
        Public Sub GetProperties(ByVal propGrid As VisualHint.SmartPropertyGrid.PropertyGrid, ByVal parentCategory As VisualHint.SmartPropertyGrid.PropertyEnumerator)
            Const NS As String = "AnswerSheetRoot(AnswerSheetDividerProperties.GetProperties)"

            If propGrid Is Nothing Then Throw New ArgumentNullException("propGrid")
            Dim category As VisualHint.SmartPropertyGrid.PropertyEnumerator = Nothing
            Dim prop As VisualHint.SmartPropertyGrid.PropertyEnumerator = Nothing

            'create root category
            category = propGrid.AppendSubCategory(parentCategory, 1, "Divider")
            category.Property.Tag = PropertyTagEnumeration.Category

            ' No feel is set, so the row uses the color editor named by the property's attributes.
            prop = propGrid.AppendProperty(category, 1, "Color", Me, "Color", "")
            prop.Property.Tag = PropertyTagEnumeration.Refresh
            prop.Property.Comment = "Specifies the color used to display the divider line. Press the ellipsis button to display the color selection dialog."

            ' Row label "Width" is bound to LineWidth; the string must keep matching the property
            ' name.
            prop = propGrid.AppendProperty(category, 4, "Width", Me, "LineWidth", "")
            prop.Property.Feel = propGrid.GetRegisteredFeel("editupdown")
            prop.Property.Tag = PropertyTagEnumeration.Refresh
            prop.Property.Comment = "Sets the width of the divider line. Range 1 to 10."

        End Sub

        ''' <summary>
        ''' Does not open an element; it passes "Divider" to the helper, so the caller's open
        ''' element receives the output.
        ''' </summary>
        Public Function WriteProperties(ByVal writer As XmlTextWriter) As XmlTextWriter
            Const NS As String = "AnswerSheetRoot(AnswerSheetDividerProperties.WriteProperties)"

            If writer IsNot Nothing Then

                'write this object's properties
                writer = XmlUtilities.WriteProperties(writer, Me, "Divider")

            End If

            Return writer

        End Function

        Public Function ReadProperties(ByVal iterator As XPathNodeIterator) As Boolean
            Const NS As String = "AnswerSheetRoot(AnswerSheetDividerProperties.ReadProperties)"

            ' Uses the iterator as given, without cloning, so any movement by the helper is seen
            ' by the caller and by later readers of the same iterator.
            XmlUtilities.ReadProperties(iterator, Me, "Divider")

            Return True

        End Function

#Region " IDisposable Support "
        Private disposedValue As Boolean = False        ' To detect redundant calls

        ' IDisposable
        Protected Overridable Sub Dispose(ByVal disposing As Boolean)
            If Not Me.disposedValue Then
                If disposing Then
                End If
            End If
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

    ''' <summary>
    ''' Footer settings: visibility, starting page, padding and a nested fields object. No grid
    ''' method appears here; it takes part only in writing, reading and disposal.
    ''' </summary>
    <Serializable()> _
    Public Class AnswerSheetFooterProperties
        Implements IDisposable

        ''' <summary>
        ''' Defaults: visible, starting at page 1, with padding 5.
        ''' </summary>
        Private _visible As Boolean = True
        Private _startPage As Integer = 1
        Private _padding As Integer = 5

        <Browsable(True)> _
        Public Property Visible() As Boolean
            Get
                Return _visible
            End Get
            Set(ByVal Value As Boolean)
                _visible = Value
            End Set
        End Property

        <Browsable(True)> _
        Public Property StartPage() As Integer
            Get
                Return _startPage
            End Get
            Set(ByVal Value As Integer)
                _startPage = Value
            End Set
        End Property


        <Browsable(True)> _
        Public Property Padding() As Integer
            Get
                Return _padding
            End Get
            Set(ByVal Value As Integer)
                _padding = Value
            End Set
        End Property

        Public Sub New()

            Const NS As String = "AnswerSheetRoot(AnswerSheetFooter.new)"
        End Sub

        ''' <summary>
        ''' Created with the footer; writing, reading and disposal all go through it.
        ''' </summary>
        Private _fields As New FieldProperties
        Public Property Fields() As FieldProperties
            Get
                Return _fields
            End Get
            Set(ByVal Value As FieldProperties)
                _fields = Value
            End Set
        End Property

        ''' <summary>
        ''' The fields are written after the footer's own properties and before the end tag, so they
        ''' nest inside "AnswerSheetFooter", where ReadProperties looks for them.
        ''' </summary>
        Public Function WriteProperties(ByVal writer As XmlTextWriter) As XmlTextWriter
            Const NS As String = "AnswerSheetRoot(AnswerSheetFooter.WriteProperties)"
            If writer IsNot Nothing Then

                'write this object's properties
                writer.WriteStartElement("AnswerSheetFooter", "http://www.zallalor.com")
                writer = XmlUtilities.WriteProperties(writer, Me, String.Empty)

                'recursively write fields
                writer = Fields.WriteProperties(writer)
                ' Closing here ends the footer only after its fields are written.
                writer.WriteEndElement()
            End If

            Return writer

        End Function

        ''' <summary>
        ''' Same descent as the other containers: read own values from a clone, then move to the
        ''' "AnswerSheetFooter" child and give the fields a clone positioned on it.
        ''' </summary>
        Public Function ReadProperties(ByVal iterator As System.Xml.XPath.XPathNodeIterator) As Boolean
            Const NS As String = "AnswerSheetRoot(AnswerSheetFooter.ReadProperties)"

            Dim children As XPathNodeIterator

            XmlUtilities.ReadProperties(iterator.Clone, Me, "AnswerSheetFooter")

            ' The incoming iterator must sit on the footer element's parent; the MoveNext result
            ' below is ignored, so a missing element still reaches the fields.
            children = iterator.Current.SelectChildren("AnswerSheetFooter", "http://www.zallalor.com")
            children.MoveNext()
            Dim cloneChildren = children.Clone

            Me.Fields.ReadProperties(cloneChildren)
            Return True

        End Function

#Region " IDisposable Support "
        Private disposedValue As Boolean = False        ' To detect redundant calls

        ' IDisposable
        Protected Overridable Sub Dispose(ByVal disposing As Boolean)
            If Not Me.disposedValue Then
                If disposing Then
                    ' The fields object is disposed with the footer on explicit Dispose, guarded
                    ' against Nothing.
                    If _fields IsNot Nothing Then _fields.Dispose()
                End If
            End If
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
