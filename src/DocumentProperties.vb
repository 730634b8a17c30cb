' Groups all settings of a document and routes grid display and XML reading and writing to each
' group. WriteProperties wraps the groups in a DocumentOptions element, and ReadProperties reads
' them back in the same order. On both sides, the extended flag decides whether header, footer and
' title group settings take part, so a reader must pass the same flag the writer used. The
' constructor starts the header, footer and title group settings as deep copies of the application
' defaults.
Imports VisualHint.SmartPropertyGrid
Imports System.Xml

Namespace ZallaLor.ValraVo
    Public Class DocumentProperties
        Implements IDisposable


#Region "Class Members"
        ''' <summary>
        ''' Each settings group starts as a fresh instance, so these properties are never Nothing
        ''' unless a caller assigns Nothing. The constructor replaces the header, footer and title
        ''' group instances created here.
        ''' </summary>
        Private _documentLayout As New DocumentLayoutProperties

        Private _questionItems As New DocumentQuestionItemProperties

        Private _designItems As New DocumentDesignItemProperties

        ''' <summary>
        ''' Page settings are written and read after the three main groups but are given no rows in
        ''' the property grid.
        ''' </summary>
        Private _pageSettings As New MyPageSettings

        Private _headerProperties As New DocumentHeaderProperties
        Private _footerProperties As New DocumentFooterProperties
        Private _titleGroupProperties As New DocumentTitleGroupProperties
#End Region


#Region "Class Properties"
        Public Property DocumentLayout() As DocumentLayoutProperties
            Get
                Return _documentLayout
            End Get
            Set(value As DocumentLayoutProperties)
                _documentLayout = value
            End Set
        End Property

        Public Property QuestionItems() As DocumentQuestionItemProperties
            Get
                Return _questionItems
            End Get
            Set(value As DocumentQuestionItemProperties)
                _questionItems = value
            End Set
        End Property

        Public Property DesignItems() As DocumentDesignItemProperties
            Get
                Return _designItems
            End Get
            Set(value As DocumentDesignItemProperties)
                _designItems = value
            End Set
        End Property

        Public Property PageSettings() As MyPageSettings
            Get
                Return _pageSettings
            End Get
            Set(value As MyPageSettings)
                _pageSettings = value
            End Set
        End Property

        Public Property HeaderProperties() As DocumentHeaderProperties
            Get
                Return _headerProperties
            End Get
            Set(value As DocumentHeaderProperties)
                _headerProperties = value
            End Set
        End Property

        Public Property FooterProperties() As DocumentFooterProperties
            Get
                Return _footerProperties
            End Get
            Set(value As DocumentFooterProperties)
                _footerProperties = value
            End Set
        End Property

        Public Property TitleGroupProperties() As DocumentTitleGroupProperties
            Get
                Return _titleGroupProperties
            End Get
            Set(value As DocumentTitleGroupProperties)
                _titleGroupProperties = value
            End Set
        End Property
#End Region


#Region "Class Methods"
        ''' <summary>
        ''' Shows the layout, question items and design items groups, each as its own root category,
        ''' in that order. Page settings, header, footer and title group get no rows here.
        ''' </summary>
        Public Sub GetProperties(propGrid As PropertyGrid)
            If propGrid Is Nothing Then
                Throw New ArgumentNullException("propGrid")
            Else
                ' Display each of the subclass properties.
                Me.DocumentLayout.GetProperties(propGrid)
                ' The order of these calls sets the order of the root categories in the grid, so
                ' question items always appear below layout.
                Me.QuestionItems.GetProperties(propGrid)
                Me.DesignItems.GetProperties(propGrid)
            End If
        End Sub

        ''' <summary>
        ''' Deep copies keep edits to this document's header, footer and title group settings from
        ''' changing the defaults held in FormWorkspace.AppSettings, and from reaching other
        ''' documents built from those same defaults.
        ''' </summary>
        Public Sub New()
            Me.HeaderProperties = CType(Utilities.DeepClone(FormWorkspace.AppSettings.DefaultDocumentHeaderProperties), DocumentHeaderProperties)
            Me.FooterProperties = CType(Utilities.DeepClone(FormWorkspace.AppSettings.DefaultDocumentFooterProperties), DocumentFooterProperties)
            Me.TitleGroupProperties = CType(Utilities.DeepClone(FormWorkspace.AppSettings.DefaultDocumentTitleGroupProperties), DocumentTitleGroupProperties)
        End Sub

        ''' <summary>
        ''' Returns the writer it was given, so Nothing is passed back with no output. Otherwise it
        ''' writes a DocumentOptions element holding this object's own properties, then each group's
        ''' element in a fixed order that ReadProperties follows.
        ''' </summary>
        Public Function WriteProperties(writer As XmlTextWriter, extended As Boolean) As XmlTextWriter
            If writer IsNot Nothing Then
                ' Record the document options.
                writer.WriteStartElement("DocumentOptions")

                ' Write the properties for the document options.
                writer = XmlUtilities.WriteProperties(writer, Me, String.Empty)

                ' Note: Add the subclass properties here.
                writer = Me.DocumentLayout.WriteProperties(writer)
                writer = Me.QuestionItems.WriteProperties(writer)
                writer = Me.DesignItems.WriteProperties(writer)
                writer = Me.PageSettings.WriteProperties(writer)

                ' When extended is False, only the four base groups are written. A reader must
                ' then also pass False, so that the header, footer and title group keep their
                ' deep-copied defaults.
                If extended Then
                    writer = Me.HeaderProperties.WriteProperties(writer)
                    writer = Me.FooterProperties.WriteProperties(writer)
                    writer = Me.TitleGroupProperties.WriteProperties(writer)
                End If

                ' End document options.
                writer.WriteEndElement()
            End If

            Return writer
        End Function

        ''' <summary>
        ''' Passes the same iterator to every group, so each group finds its own element relative to
        ''' it, as the layout and question items groups do by selecting their named child. Always
        ''' returns True.
        ''' </summary>
        Public Function ReadProperties(iterator As XPath.XPathNodeIterator, extended As Boolean) As Boolean
            ' Read the properties for the document options.
            XmlUtilities.ReadProperties(iterator, Me)

            ' Note: Retrieve properties for each subclass.
            Me.DocumentLayout.ReadProperties(iterator)
            Me.QuestionItems.ReadProperties(iterator)
            Me.DesignItems.ReadProperties(iterator)
            Me.PageSettings.ReadProperties(iterator)
            ' Must match the flag the writer used. The Nothing checks cover groups a caller has
            ' replaced with Nothing.
            If extended Then
                If Me.HeaderProperties IsNot Nothing Then
                    Me.HeaderProperties.ReadProperties(iterator)
                End If
                If Me.FooterProperties IsNot Nothing Then
                    Me.FooterProperties.ReadProperties(iterator)
                End If
                If Me.TitleGroupProperties IsNot Nothing Then
                    Me.TitleGroupProperties.ReadProperties(iterator)
                End If
            End If

            Return True
        End Function
#End Region

#Region "IDisposable Support"
        ' To detect redundant calls
        Private disposedValue As Boolean

        ' IDisposable
        Protected Overridable Sub Dispose(disposing As Boolean)
            ' Disposes the groups only once; later calls just set the flag again.
            If Not Me.disposedValue Then
                If disposing Then
                    If _documentLayout IsNot Nothing Then
                        _documentLayout.Dispose()
                    End If

                    If _questionItems IsNot Nothing Then
                        _questionItems.Dispose()
                    End If

                    If _designItems IsNot Nothing Then
                        _designItems.Dispose()
                    End If

                    If _headerProperties IsNot Nothing Then
                        _headerProperties.Dispose()
                    End If

                    If _footerProperties IsNot Nothing Then
                        _footerProperties.Dispose()
                    End If

                    If _titleGroupProperties IsNot Nothing Then
                        _titleGroupProperties.Dispose()
                    End If
                End If
            End If
            Me.disposedValue = True
        End Sub

        ' This code added by Visual Basic to correctly implement the disposable pattern.
        Public Sub Dispose() Implements IDisposable.Dispose
            ' Do not change this code.  Put cleanup code in Dispose(disposing As Boolean) above.
            Dispose(True)
            GC.SuppressFinalize(Me)
        End Sub
#End Region

    End Class
End Namespace
