Imports System.ComponentModel
Imports System.Xml
Imports VisualHint.SmartPropertyGrid

Namespace ZallaLor.ValraVo

    ''' <summary>
    ''' Title-group settings of the answer sheet: marks, visibility, the key indicator and padding,
    ''' plus five sub-groups. These are edited in the grid, saved to XML and cloned.
    ''' </summary>
    <Serializable()> _
    Public Class AnswerSheetTitleGroupProperties
        Implements IDisposable, ICloneable

#Region " Variables "
        ''' <summary>
        ''' Empty by default. GetProperties below does not put this property in the grid.
        ''' </summary>
        Private _totalMarks As String = String.Empty
        ''' <summary>
        ''' Visible by default. In the grid it is the "Visible" checkbox.
        ''' </summary>
        Private _visible As Boolean = True
        ''' <summary>
        ''' Off by default. In the grid it is labelled "Answer Key Indicator".
        ''' </summary>
        Private _answerKeyImage As Boolean
        ''' <summary>
        ''' The default sits at the bottom of the grid validator's range of 5 to 100.
        ''' </summary>
        Private _bottomPadding As Integer = 5
        ''' <summary>
        ''' Each sub-group is created here and then cloned in Clone, disposed in Dispose, and
        ''' appended to the grid, written and read by its own methods.
        ''' </summary>
        Private _fields As New AnswerSheetTitleGroupFields
        Private _title As New AnswerSheetTitleGroupTitle
        Private _instructions As New AnswerSheetTitleGroupInstructions
        Private _lines As New AnswerSheetTitleGroupLines
        Private _picture As New AnswerSheetTitleGroupPicture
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
        ''' The setter accepts any integer. The 5 to 100 range is enforced only by this validator,
        ''' when the value is edited in the grid.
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
        ''' The sub-group setters do not dispose the object they replace. Dispose acts only on the
        ''' objects held at that time.
        ''' </summary>
        Public Property Fields() As AnswerSheetTitleGroupFields
            Get
                Return _fields
            End Get
            Set(ByVal value As AnswerSheetTitleGroupFields)
                _fields = value
            End Set
        End Property

        Public Property Title() As AnswerSheetTitleGroupTitle
            Get
                Return _title
            End Get
            Set(ByVal value As AnswerSheetTitleGroupTitle)
                _title = value
            End Set
        End Property

        Public Property Instructions() As AnswerSheetTitleGroupInstructions
            Get
                Return _instructions
            End Get
            Set(ByVal value As AnswerSheetTitleGroupInstructions)
                _instructions = value
            End Set
        End Property

        Public Property Lines() As AnswerSheetTitleGroupLines
            Get
                Return _lines
            End Get
            Set(ByVal value As AnswerSheetTitleGroupLines)
                _lines = value
            End Set
        End Property

        Public Property Picture() As AnswerSheetTitleGroupPicture
            Get
                Return _picture
            End Get
            Set(ByVal value As AnswerSheetTitleGroupPicture)
                _picture = value
            End Set
        End Property
#End Region

#Region " Methods "
        ''' <summary>
        ''' Adds a General category holding three properties, then lets each sub-group append its
        ''' own entries.
        ''' </summary>
        Public Sub GetProperties(ByVal propGrid As VisualHint.SmartPropertyGrid.PropertyGrid)
            ' Throws before anything is appended, so a Nothing grid never receives a partial
            ' General category.
            If propGrid Is Nothing Then Throw New ArgumentNullException("propGrid")

            Dim catProp As PropertyEnumerator = Nothing
            Dim prop As PropertyEnumerator = Nothing

            catProp = propGrid.AppendRootCategory(1, "General")
            ' The new category is tagged as a Category. The properties added under it are tagged
            ' Refresh.
            catProp.Property.Tag = Enumerations.PropertyTagEnumeration.Category

            prop = propGrid.AppendProperty(catProp, 2, "Visible", Me, "Visible", "")
            prop.Property.Feel = propGrid.GetRegisteredFeel("checkbox")
            prop.Property.Value.Look = New PropertyCheckboxLook
            prop.Property.Tag = Enumerations.PropertyTagEnumeration.Refresh
            prop.Property.Comment = "Determines whether the title group on the first page is visible."

            prop = propGrid.AppendProperty(catProp, 2, "Answer Key Indicator", Me, "AnswerKeyImage", "")
            prop.Property.Feel = propGrid.GetRegisteredFeel("checkbox")
            prop.Property.Value.Look = New PropertyCheckboxLook
            prop.Property.Tag = Enumerations.PropertyTagEnumeration.Refresh
            prop.Property.Comment = "Determines whether the answer key is identified by a check-mark indicator."

            ' In hundredths of an inch, the range of 5 to 100 is 0.05 to 1 inch.
            prop = propGrid.AppendProperty(catProp, 5, "Bottom Padding", Me, "BottomPadding", "")
            prop.Property.Feel = propGrid.GetRegisteredFeel("editupdown")
            prop.Property.Tag = Enumerations.PropertyTagEnumeration.Refresh
            prop.Property.Comment = "Sets the padding between the title group and the answers in hundredths of an inch. Range 5 to 100."

            ' Sub-groups are appended in the order Fields, Title, Instructions, Lines, Picture.
            ' The XML order below puts Picture before Lines, and the two orders are independent.
            Fields.GetProperties(propGrid)
            Title.GetProperties(propGrid)
            Instructions.GetProperties(propGrid)
            Lines.GetProperties(propGrid)
            Picture.GetProperties(propGrid)
        End Sub

        Public Function WriteProperties(ByVal writer As XmlTextWriter) As XmlTextWriter
            If writer IsNot Nothing Then
                ' ReadProperties selects children by this same element name and namespace.
                writer.WriteStartElement("AnswerSheetTitleGroup", "http://www.zallalor.com")
                ' This object's own simple properties are written first, followed by each
                ' sub-group's output nested inside the element.
                writer = XmlUtilities.WriteProperties(writer, Me, String.Empty)
                writer = Fields.WriteProperties(writer)
                writer = Title.WriteProperties(writer)
                writer = Instructions.WriteProperties(writer)
                ' Picture is written before Lines, and ReadProperties reads them in that same
                ' order.
                writer = Picture.WriteProperties(writer)
                writer = Lines.WriteProperties(writer)
                writer.WriteEndElement()
            End If

            Return writer
        End Function

        ''' <summary>
        ''' The iterator must sit on the node that contains AnswerSheetTitleGroup. Always returns
        ''' True.
        ''' </summary>
        Public Function ReadProperties(ByVal iterator As System.Xml.XPath.XPathNodeIterator) As Boolean
            ' The helper gets a clone of the iterator, so its reads do not move the caller's
            ' iterator. That iterator is used again on the next line.
            XmlUtilities.ReadProperties(iterator.Clone, Me, "AnswerSheetTitleGroup")

            ' Looks among the children of the caller's current node, and MoveNext positions the
            ' iterator on the first AnswerSheetTitleGroup found.
            Dim iteratorTitleGroup As System.Xml.XPath.XPathNodeIterator = _
                iterator.Current.SelectChildren("AnswerSheetTitleGroup", "http://www.zallalor.com")
            iteratorTitleGroup.MoveNext()

            ' Each sub-group reads from the title-group node in the same order WriteProperties
            ' wrote them.
            Fields.ReadProperties(iteratorTitleGroup)
            Title.ReadProperties(iteratorTitleGroup)
            Instructions.ReadProperties(iteratorTitleGroup)
            Picture.ReadProperties(iteratorTitleGroup)
            Lines.ReadProperties(iteratorTitleGroup)

            Return True
        End Function

        Public Function Clone() As Object Implements System.ICloneable.Clone
            ' MemberwiseClone copies the value fields and TotalMarks. The five sub-groups are then
            ' swapped for the objects their own Clone methods return.
            Dim newObj As AnswerSheetTitleGroupProperties = CType(MemberwiseClone(), AnswerSheetTitleGroupProperties)
            ' Each sub-group is replaced by its own clone, so editing the copy's sub-groups never
            ' changes this object's.
            newObj.Fields = CType(Me.Fields.Clone(), AnswerSheetTitleGroupFields)
            newObj.Title = CType(Me.Title.Clone(), AnswerSheetTitleGroupTitle)
            newObj.Instructions = CType(Me.Instructions.Clone(), AnswerSheetTitleGroupInstructions)
            newObj.Lines = CType(Me.Lines.Clone(), AnswerSheetTitleGroupLines)
            newObj.Picture = CType(Me.Picture.Clone(), AnswerSheetTitleGroupPicture)
            Return newObj
        End Function
#End Region

#Region " Disposal "
        ''' <summary>
        ''' MemberwiseClone copies this flag too, so cloning an already disposed object gives a copy
        ''' that is also marked disposed.
        ''' </summary>
        Private disposedValue As Boolean = False        ' To detect redundant calls

        ' IDisposable
        Protected Overridable Sub Dispose(ByVal disposing As Boolean)
            If Not Me.disposedValue Then
                If disposing Then
                    ' Only the five sub-groups are disposed. The value fields and TotalMarks hold
                    ' nothing to release.
                    If _fields IsNot Nothing Then _fields.Dispose()
                    If _title IsNot Nothing Then _title.Dispose()
                    If _instructions IsNot Nothing Then _instructions.Dispose()
                    If _picture IsNot Nothing Then _picture.Dispose()
                    If _lines IsNot Nothing Then _lines.Dispose()
                End If
            End If
            ' Set even when disposing is False, so any later call does nothing.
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

End Namespace
