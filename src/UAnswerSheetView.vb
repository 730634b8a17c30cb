Imports C1.C1Pdf
Imports ZallaLor.ValraVo.EventArguments

Namespace ZallaLor.ValraVo
''' <summary>
''' The Answer Sheet View of a test: its laid-out answer sheet and the answer sheet options.
''' </summary>
Public Class UAnswerSheetView
    Inherits UPageView

    ''' <summary>
    ''' Raised only by DoChanged, with empty event args, so handlers learn that the answer sheet
    ''' changed but not what changed.
    ''' </summary>
    Public Event OnAnswerSheetChanged As EventHandler(Of MyEventArgs)
    ''' <summary>
    ''' Every page, zoom, key and drawing override below reads or writes this AnswerSheet, so it is
    ''' the state the base page view works through.
    ''' </summary>
    Public Property AnswerSheet As New AnswerSheet

    Public Sub New()
        ' The zoom saved by the ModelZoom setter is restored here, before the graphics handler is
        ' attached and SetupView runs.
        AnswerSheet.Zoom = FormWorkspace.AppSettings.AnswerSheetZoom
        AddHandler AnswerSheet.OnUpdateGraphics, AddressOf UpdateGraphics
        SetupView()
    End Sub

    Public Sub CreateView(ByVal testItems As TestItemCollection)
        ' The items are given to the answer sheet before ShowView, so the view is shown with this
        ' test's items.
        AnswerSheet.DataItems = testItems
        ShowView()
    End Sub

    Protected Overrides ReadOnly Property PageCount() As Integer
        Get
            Return AnswerSheet.Pages.Count
        End Get
    End Property

    Protected Overrides Property PageCurrent() As Integer
        Get
            Return AnswerSheet.PageCurrent
        End Get
        Set(ByVal value As Integer)
            AnswerSheet.PageCurrent = value
        End Set
    End Property

    Protected Overrides Property KeyView() As Boolean
        Get
            Return AnswerSheet.KeyView
        End Get
        Set(ByVal value As Boolean)
            AnswerSheet.KeyView = value
        End Set
    End Property

    Protected Overrides ReadOnly Property PageSize() As Size
        Get
            ' The page size is the sheet's bounds, width first, then height.
            Return New Size(AnswerSheet.BoundsWidth, AnswerSheet.BoundsHeight)
        End Get
    End Property

    Protected Overrides Property ModelZoom() As Integer
        Get
            Return AnswerSheet.Zoom
        End Get
        Set(ByVal value As Integer)
            ' Each zoom change is also written to AppSettings, which is where the constructor
            ' reads it the next time.
            AnswerSheet.Zoom = value
            FormWorkspace.AppSettings.AnswerSheetZoom = value
        End Set
    End Property

    Protected Overrides Property OptionsWidth() As Integer
        Get
            Return FormWorkspace.AppSettings.AnswerSheetViewOptionsWidth
        End Get
        Set(ByVal value As Integer)
            FormWorkspace.AppSettings.AnswerSheetViewOptionsWidth = value
        End Set
    End Property

    Protected Overrides ReadOnly Property PropertyExpansion() As PropertyExpansion
        Get
            Return FormWorkspace.AppSettings.AnswerSheetPropertyExpansion
        End Get
    End Property

    Protected Overrides Sub BuildView()
        AnswerSheet.BuildView()
    End Sub

    Protected Overrides Sub DrawPage(ByVal objGraphics As Graphics)
        AnswerSheet.Draw(objGraphics)
    End Sub

    Protected Overrides Sub DrawPdfPage(ByVal pdf As C1PdfDocument, ByVal index As Integer)
        ' The index goes straight into Pages, so it must lie between 0 and PageCount minus 1. Each
        ' page is drawn with a new default StringFormat.
        AnswerSheet.Pages(index).DrawPdf(pdf, AnswerSheet.KeyView, New StringFormat)
    End Sub

    Protected Overrides Sub LoadOptions()
        PropertyGridOptions.LoadAnswerSheetProperties(AnswerSheet.Properties)
    End Sub

    Protected Overrides Sub DoChanged()
        RaiseEvent OnAnswerSheetChanged(Me, New MyEventArgs)
    End Sub

End Class
End Namespace
