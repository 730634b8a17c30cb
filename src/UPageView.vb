Imports C1.C1Pdf
Imports ZallaLor.ValraVo.EventArguments

Namespace ZallaLor.ValraVo
''' <summary>
''' Shows the laid-out pages of a document or an answer sheet, one page at a time at its zoom,
''' beside the options grid. UDocumentView and UAnswerSheetView hand it their model.
''' </summary>
Public MustInherit Class UPageView

#Region "Model"
    Protected MustOverride ReadOnly Property PageCount() As Integer
    Protected MustOverride Property PageCurrent() As Integer
    Protected MustOverride Property KeyView() As Boolean
    Protected MustOverride ReadOnly Property PageSize() As Size
    Protected MustOverride Property ModelZoom() As Integer
    Protected MustOverride Property OptionsWidth() As Integer
    Protected MustOverride ReadOnly Property PropertyExpansion() As PropertyExpansion
    Protected MustOverride Sub BuildView()
    Protected MustOverride Sub DrawPage(ByVal objGraphics As Graphics)
    Protected MustOverride Sub DrawPdfPage(ByVal pdf As C1PdfDocument, ByVal index As Integer)
    Protected MustOverride Sub LoadOptions()
    Protected MustOverride Sub DoChanged()
#End Region

    Private m_blockOptionsWidth As Boolean = True

    Protected Sub SetupView()
        PropertyGridOptions.Setup()
    End Sub

    ''' <summary>
    ''' The options pane takes its saved width once the view is placed and scaled to its font.
    ''' </summary>
    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        MyBase.OnLoad(e)
        SplitContainer1.SplitterDistance = Math.Max(SplitContainer1.Panel1MinSize, SplitContainer1.Width - SplitContainer1.SplitterWidth - OptionsWidth)
        m_blockOptionsWidth = False
    End Sub

    Public Property Zoom() As Integer
        Get
            Return ModelZoom
        End Get
        Set(ByVal value As Integer)
            ModelZoom = value
            UpdatePage()
        End Set
    End Property

    ''' <summary>
    ''' Builds the pages from the items and reloads the options grid, keeping its expanded rows.
    ''' </summary>
    Protected Sub ShowView()
        BuildView()
        SaveExpansion()
        PropertyGridOptions.Clear()
        LoadOptions()
        UpdatePage()
    End Sub

    ''' <summary>
    ''' Lays the pages out again after an option, the page setup or a header changed.
    ''' </summary>
    Public Sub Rebuild()
        BuildView()
        UpdatePage()
        DoChanged()
    End Sub

    Private Sub SaveExpansion()
        If PropertyGridOptions.FirstProperty IsNot Nothing Then PropertyGridOptions.SavePropertyExpansion(PropertyExpansion)
    End Sub

    Protected Sub UpdatePage()
        If PageCurrent > PageCount - 1 Then PageCurrent = Math.Max(0, PageCount - 1)
        PanelPage.Size = New Size(CInt(PageSize.Width * ModelZoom / 100), CInt(PageSize.Height * ModelZoom / 100))
        Dim pageShown As Integer = 0
        If PageCount <> 0 Then pageShown = PageCurrent + 1
        ToolStripLabelPage.Text = "Page " & pageShown & " of " & PageCount
        PanelPage.Invalidate()
    End Sub

    ''' <summary>
    ''' Handles the model's OnUpdateGraphics, which it raises when it has laid its pages out again.
    ''' </summary>
    Protected Sub UpdateGraphics(ByVal sender As Object, ByVal e As MyEventArgs)
        UpdatePage()
    End Sub

    Private Sub MoveTo(ByVal page As Integer)
        If page < 0 OrElse page > PageCount - 1 Then Return
        PageCurrent = page
        UpdatePage()
    End Sub

    ''' <summary>
    ''' Writes every laid-out page, with the key when the key view is on, to one PDF file.
    ''' </summary>
    Public Sub ExportPdf(ByVal filePath As String)
        Dim pdf As New C1PdfDocument()
        pdf.PageSize = New SizeF(Utilities.ToPoints(PageSize.Width), Utilities.ToPoints(PageSize.Height))
        For index As Integer = 0 To PageCount - 1
            If index > 0 Then pdf.NewPage()
            DrawPdfPage(pdf, index)
        Next
        pdf.Save(filePath)
    End Sub

    Public Sub Close()
        SaveExpansion()
    End Sub

#Region "Handlers"
    Private Sub PanelPage_Paint(ByVal sender As Object, ByVal e As PaintEventArgs) Handles PanelPage.Paint
        If PageCount > 0 Then DrawPage(e.Graphics)
    End Sub

    Private Sub ButtonNavigateFirst_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonNavigateFirst.Click
        MoveTo(0)
    End Sub

    Private Sub ButtonNavigatePrevious_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonNavigatePrevious.Click
        MoveTo(PageCurrent - 1)
    End Sub

    Private Sub ButtonNavigateNext_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonNavigateNext.Click
        MoveTo(PageCurrent + 1)
    End Sub

    Private Sub ButtonNavigateLast_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonNavigateLast.Click
        MoveTo(PageCount - 1)
    End Sub

    Private Sub ButtonKeyView_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonKeyView.CheckedChanged
        KeyView = ButtonKeyView.Checked
        PanelPage.Invalidate()
    End Sub

    Private Sub PropertyGridOptions_OnRefresh(ByVal sender As Object, ByVal e As MyEventArgs) Handles PropertyGridOptions.OnRefresh
        Rebuild()
    End Sub

    Private Sub SplitContainer1_SplitterMoved(ByVal sender As Object, ByVal e As SplitterEventArgs) Handles SplitContainer1.SplitterMoved
        If Not m_blockOptionsWidth Then OptionsWidth = SplitContainer1.Panel2.Width
    End Sub
#End Region

End Class
End Namespace
