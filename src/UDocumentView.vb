Imports C1.C1Pdf
Imports ZallaLor.ValraVo.EventArguments

Namespace ZallaLor.ValraVo
''' <summary>
''' The Document View of a test: its laid-out pages and the document options.
''' </summary>
Public Class UDocumentView
    Inherits UPageView

    ''' <summary>
    ''' Raised by DoChanged each time a document option changes, right after AnswerSheetMustRedraw
    ''' is set.
    ''' </summary>
    Public Event OnDocumentChanged As EventHandler(Of MyEventArgs)
    ''' <summary>
    ''' Invoked directly before Rebuild when the options grid reports a fill-blank style change, so
    ''' it must be assigned before that event can fire.
    ''' </summary>
    Public DelegateUpdateFillBlankStyle As DelegateUpdateFillBlankStyle
    Public Property Document As New Document
    ''' <summary>
    ''' Set when a document option changed, because the answer sheet takes its options from the
    ''' document.
    ''' </summary>
    Public Property AnswerSheetMustRedraw As Boolean

    Public Sub New()
        ' The zoom saved in the app settings is restored before SetupView, and ModelZoom writes
        ' each change back, so the last zoom carries over to the next view.
        Document.Zoom = FormWorkspace.AppSettings.DocumentZoom
        ' A printer chosen in the print dialog lays the pages out again.
        AddHandler Document.OnUpdateGraphics, AddressOf UpdateGraphics
        SetupView()
    End Sub

    Public Sub CreateView(ByVal testItems As TestItemCollection)
        ' The items go to the Document before ShowView runs, so the view is shown for this
        ' collection.
        Document.DataItems = testItems
        ShowView()
    End Sub

    Protected Overrides ReadOnly Property PageCount() As Integer
        Get
            Return Document.Pages.Count
        End Get
    End Property

    Protected Overrides Property PageCurrent() As Integer
        Get
            Return Document.PageCurrent
        End Get
        Set(ByVal value As Integer)
            Document.PageCurrent = value
        End Set
    End Property

    Protected Overrides Property KeyView() As Boolean
        Get
            Return Document.KeyView
        End Get
        Set(ByVal value As Boolean)
            Document.KeyView = value
        End Set
    End Property

    Protected Overrides ReadOnly Property PageSize() As Size
        Get
            ' The view's page size is the Document's bounds width and height.
            Return New Size(Document.BoundsWidth, Document.BoundsHeight)
        End Get
    End Property

    Protected Overrides Property ModelZoom() As Integer
        Get
            Return Document.Zoom
        End Get
        Set(ByVal value As Integer)
            Document.Zoom = value
            ' Storing the value here is what lets the constructor restore it next time.
            FormWorkspace.AppSettings.DocumentZoom = value
        End Set
    End Property

    Protected Overrides Property OptionsWidth() As Integer
        Get
            Return FormWorkspace.AppSettings.DocumentViewOptionsWidth
        End Get
        Set(ByVal value As Integer)
            FormWorkspace.AppSettings.DocumentViewOptionsWidth = value
        End Set
    End Property

    Protected Overrides ReadOnly Property PropertyExpansion() As PropertyExpansion
        Get
            Return FormWorkspace.AppSettings.DocumentPropertyExpansion
        End Get
    End Property

    Protected Overrides Sub BuildView()
        Document.BuildView()
    End Sub

    Protected Overrides Sub DrawPage(ByVal objGraphics As Graphics)
        Document.Draw(objGraphics)
    End Sub

    Protected Overrides Sub DrawPdfPage(ByVal pdf As C1PdfDocument, ByVal index As Integer)
        ' The index selects an entry of Document.Pages, and the current KeyView setting is passed
        ' through, so the PDF page uses the same key setting as the screen.
        Document.Pages(index).DrawPdf(pdf, Document.KeyView, New StringFormat)
    End Sub

    Protected Overrides Sub LoadOptions()
        PropertyGridOptions.LoadDocumentProperties(Document.Properties)
    End Sub

    Protected Overrides Sub DoChanged()
        ' This class only ever sets the flag; nothing here clears it.
        AnswerSheetMustRedraw = True
        RaiseEvent OnDocumentChanged(Me, New MyEventArgs)
    End Sub

    Private Sub PropertyGridOptions_OnUpdateFillBlankStyle(ByVal sender As Object, ByVal e As MyEventArgs) Handles PropertyGridOptions.OnUpdateFillBlankStyle
        DelegateUpdateFillBlankStyle.Invoke()
        ' Rebuild comes after the delegate, so the layout is redone only once the style update has
        ' run.
        Rebuild()
    End Sub

End Class
End Namespace
