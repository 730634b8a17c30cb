Imports VisualHint.SmartPropertyGrid
Imports System.Xml

Namespace ZallaLor.ValraVo
    ''' <summary>
    ''' Holds all settings of one answer sheet: layout, question item, design item and page
    ''' settings. It also holds header, footer and title group properties, which are saved only in
    ''' extended mode.
    ''' </summary>
    Public Class AnswerSheetProperties
        Implements IDisposable

#Region "Class Members"
        Private _answerSheetLayout As New AnswerSheetLayoutProperties

        Private _questionItems As New AnswerSheetQuestionItemProperties

        Private _designItems As New AnswerSheetDesignItemProperties

        Private _pageSettings As New MyPageSettings

        Private _headerProperties As New AnswerSheetHeaderProperties
        Private _footerProperties As New AnswerSheetFooterProperties
        Private _titleGroupProperties As New AnswerSheetTitleGroupProperties
#End Region

#Region "Class Properties"
        Public Property AnswerSheetLayout() As AnswerSheetLayoutProperties
            Get
                Return _answerSheetLayout
            End Get
            Set(value As AnswerSheetLayoutProperties)
                _answerSheetLayout = value
            End Set
        End Property

        Public Property QuestionItems() As AnswerSheetQuestionItemProperties
            Get
                Return _questionItems
            End Get
            Set(value As AnswerSheetQuestionItemProperties)
                _questionItems = value
            End Set
        End Property

        Public Property DesignItems() As AnswerSheetDesignItemProperties
            Get
                Return _designItems
            End Get
            Set(value As AnswerSheetDesignItemProperties)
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

        Public Property HeaderProperties() As AnswerSheetHeaderProperties
            Get
                Return _headerProperties
            End Get
            Set(value As AnswerSheetHeaderProperties)
                _headerProperties = value
            End Set
        End Property

        Public Property FooterProperties() As AnswerSheetFooterProperties
            Get
                Return _footerProperties
            End Get
            Set(value As AnswerSheetFooterProperties)
                _footerProperties = value
            End Set
        End Property

        Public Property TitleGroupProperties() As AnswerSheetTitleGroupProperties
            Get
                Return _titleGroupProperties
            End Get
            Set(value As AnswerSheetTitleGroupProperties)
                _titleGroupProperties = value
            End Set
        End Property
#End Region

#Region "Class Methods"
        ''' <summary>
        ''' Only the layout, question item and design item settings are placed in the grid. Header,
        ''' footer, title group and page settings have their own dialogs.
        ''' </summary>
        Public Sub GetProperties(propGrid As PropertyGrid)
            If propGrid Is Nothing Then
                Throw New ArgumentNullException("propGrid")
            Else
                Me.AnswerSheetLayout.GetProperties(propGrid)
                Me.QuestionItems.GetProperties(propGrid)
                Me.DesignItems.GetProperties(propGrid)
            End If
        End Sub

        ''' <summary>
        ''' The defaults are deep cloned, so edits to this sheet's header, footer and title group
        ''' never change the application defaults or other sheets built from them.
        ''' </summary>
        Public Sub New()
            Me.HeaderProperties = CType(Utilities.DeepClone(FormWorkspace.AppSettings.DefaultAnswerSheetHeaderProperties), AnswerSheetHeaderProperties)
            Me.FooterProperties = CType(Utilities.DeepClone(FormWorkspace.AppSettings.DefaultAnswerSheetFooterProperties), AnswerSheetFooterProperties)
            Me.TitleGroupProperties = CType(Utilities.DeepClone(FormWorkspace.AppSettings.DefaultAnswerSheetTitleGroupProperties), AnswerSheetTitleGroupProperties)
        End Sub

        ''' <summary>
        ''' Writes one AnswerSheetOptions element, the one AnswerSheet.ReadProperties looks for.
        ''' When writer is Nothing, nothing is written. ReadProperties mirrors the order.
        ''' </summary>
        Public Function WriteProperties(writer As XmlTextWriter, extended As Boolean) As XmlTextWriter
            If writer IsNot Nothing Then
                writer.WriteStartElement("AnswerSheetOptions", "http://www.zallalor.com")
                writer = XmlUtilities.WriteProperties(writer, Me, String.Empty)

                writer = Me.AnswerSheetLayout.WriteProperties(writer)
                writer = Me.QuestionItems.WriteProperties(writer)
                writer = Me.DesignItems.WriteProperties(writer)
                writer = Me.PageSettings.WriteProperties(writer)

                ' Header, footer and title group are written only when extended is True. The file
                ' must be read back with the same flag, or those sections are skipped.
                If extended Then
                    writer = Me.HeaderProperties.WriteProperties(writer)
                    writer = Me.FooterProperties.WriteProperties(writer)
                    writer = Me.TitleGroupProperties.WriteProperties(writer)
                End If

                writer.WriteEndElement()
            End If

            Return writer
        End Function

        ''' <summary>
        ''' The iterator must sit on the AnswerSheetOptions element. Always returns True.
        ''' </summary>
        Public Function ReadProperties(iterator As XPath.XPathNodeIterator, extended As Boolean) As Boolean
            XmlUtilities.ReadProperties(iterator, Me)

            Me.AnswerSheetLayout.ReadProperties(iterator)
            Me.QuestionItems.ReadProperties(iterator)
            Me.DesignItems.ReadProperties(iterator)
            Me.PageSettings.ReadProperties(iterator)
            ' With extended False, the header, footer and title group keep the cloned defaults set
            ' in the constructor.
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
            If Not Me.disposedValue Then
                If disposing Then
                    If _answerSheetLayout IsNot Nothing Then _answerSheetLayout.Dispose()
                    If _questionItems IsNot Nothing Then _questionItems.Dispose()
                    If _designItems IsNot Nothing Then _designItems.Dispose()
                    If _headerProperties IsNot Nothing Then _headerProperties.Dispose()
                    If _footerProperties IsNot Nothing Then _footerProperties.Dispose()
                    If _titleGroupProperties IsNot Nothing Then _titleGroupProperties.Dispose()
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
