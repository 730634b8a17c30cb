' Provides the editor for a diagram question: a rich-text question box, two pictures (the diagram
' and its key), marks, category, level, and layout options. SetValues fills the controls from an
' ItemDiagram data item and hides Panel1; the Load handler and PanelVisible show it again. The
' Load handler also attaches the spell checker to the question box, which Close detaches. Edits
' are reported to the base class through EventItemChanged, EventUpdateMarks or EventUpdateFilters,
' depending on which control changed.
Option Strict Off
Imports System.Runtime.InteropServices

Namespace ZallaLor.ValraVo
Public Class UItemDiagram
    Inherits ZallaLor.ValraVo.UTextItem

    Sub New()

        InitializeComponent()
        ItemName = "Diagram"
    End Sub

    ''' <summary>
    ''' Full-size images behind the picture boxes, which show only thumbnails; these are the images
    ''' passed to EditPicture and read back through the properties.
    ''' </summary>
    Private _imageDiagram As Image
    Private _imageDiagramKey As Image

    Public Property ImageDiagram() As Image
        Get
            Return _imageDiagram
        End Get
        Set(ByVal value As Image)
            _imageDiagram = value
        End Set
    End Property
    Public Property ImageDiagramKey() As Image
        Get
            Return _imageDiagramKey
        End Get
        Set(ByVal value As Image)
            _imageDiagramKey = value
        End Set
    End Property

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Panel1.Font = FontUtilities.GetSafeFont("Segoe UI", 9, FontStyle.Regular)

        ' In the Limited edition, typing in the question is capped at 100 characters; otherwise
        ' the designer's MaxLength stays in force.
        If MyGlobalVariables.Limited = True Then
            TextQuestion.MaxLength = 100
        End If
        ' Spell-checker registration can fail on missing folders, isolated storage or access
        ' rights. Those three exceptions are swallowed so the control still loads without spell
        ' checking, while any other exception propagates.
        Try
            Me.RapidSpell1.AddTextComponent(TextQuestion)
        Catch ex As System.IO.DirectoryNotFoundException

        Catch ioex As System.IO.IsolatedStorage.IsolatedStorageException

        Catch unEx As System.UnauthorizedAccessException

        End Try
        Panel1.Visible = True

        If MyGlobalVariables.Limited = True Then
            ' The stored flag is replaced by ShowNotification's result, so the notice keeps
            ' appearing on each load until that call returns True.
            If My.Forms.FormWorkspace.AppSettings.NotificationHideDiagramLimited = False Then
                ' Pending events run first, and the control may be disposed during the pause,
                ' which is why PointToScreen is guarded by the ObjectDisposedException catch.
                Utilities.PauseForEvents(100)
                Try
                    Dim pt As Point = Me.PointToScreen(New Point(0, 0))
                    ' Centres the notice on the control; for example, a 600x400 control at screen
                    ' (100,200) gives (400,400).
                    My.Forms.FormWorkspace.AppSettings.NotificationHideDiagramLimited = Utilities.ShowNotification("Question text limited to 100 characters in Limited edition (1000 characters in Professional edition).", pt.X + (Me.Width \ 2), pt.Y + (Me.Height \ 2))
                Catch ex As ObjectDisposedException

                End Try
            End If
        End If

    End Sub

#Region "Overrides"
    ''' <summary>
    ''' With Option Strict Off, the assignment below is a runtime cast, so passing any TestItem that
    ''' is not an ItemDiagram throws InvalidCastException.
    ''' </summary>
    Public Overrides Sub SetValues(ByVal objDataItem As TestItem)

        Panel1.Visible = False
        Dim currentDataItem As ItemDiagram = objDataItem
        ' A Nothing font leaves both the current font and colour untouched.
        ApplyTextBoxFontsAndColors(currentDataItem.TextFont, currentDataItem.TextColor)

        ' Empty RTF keeps whatever the question box already holds instead of clearing it.
        If currentDataItem.TextRtf1 <> String.Empty Then
            TextQuestion.Rtf = currentDataItem.TextRtf1
        End If
        ' When the data item has no image, the previous ImageDiagram and its thumbnail are left as
        ' they were.
        If currentDataItem.ImageDiagram IsNot Nothing Then
            ImageDiagram = ImageUtilities.GetClonedImage(currentDataItem.ImageDiagram)
            PictureBoxDiagram.Image = ImageUtilities.GetProportionalThumbnailImage(ImageDiagram, PictureBoxDiagram.Width, PictureBoxDiagram.Height)
        End If
        If currentDataItem.ImageDiagramKey IsNot Nothing Then
            ImageDiagramKey = ImageUtilities.GetClonedImage(currentDataItem.ImageDiagramKey)
            PictureBoxDiagramKey.Image = ImageUtilities.GetProportionalThumbnailImage(ImageDiagramKey, PictureBoxDiagramKey.Width, PictureBoxDiagramKey.Height)
        End If
        Me.QuestionNumber = currentDataItem.QuestionNumber

        ' MarksValue is converted implicitly to text, and assigning it raises
        ' TextMarks_TextChanged and therefore EventUpdateMarks.
        TextMarks.Text = currentDataItem.MarksValue
        TextCategory.Text = currentDataItem.Category
        TextLevel.Text = currentDataItem.Level
        CheckBoxKeepTogether.Checked = currentDataItem.KeepTogether
        ComboBoxAlignment.Text = currentDataItem.PictureAlignment
        CheckBoxBorder.Checked = currentDataItem.Border
    End Sub

    Public Overrides Sub PanelVisible()
        MyBase.PanelVisible()
        Panel1.Visible = True
    End Sub

    Private Sub ApplyTextBoxFontsAndColors(ByVal newFont As Font, ByVal newColor As Color)
        If newFont Is Nothing Then Exit Sub
        ' Uses the font returned by GetFontClone, not the data item's Font reference.
        TextQuestion.Font = FontUtilities.GetFontClone(newFont)
        TextQuestion.ForeColor = newColor
    End Sub

    Public Overrides Function GetTextBoxArray() As ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
        Return New ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl() _
            {TextQuestion}

    End Function

    Private Sub TextQuestion_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles TextQuestion.GotFocus

        ' Records which rich text box has focus for the base class before FocusGained runs.
        Me.CurrentRichTextBox = sender
        FocusGained()
    End Sub

    Public Overrides Sub SetFocus()
        ' Collapses any selection so focusing places a caret instead of leaving text highlighted.
        TextQuestion.SelectionLength = 0
        TextQuestion.Focus()
    End Sub

    Public Overrides Sub RefreshItem()
        MyBase.RefreshItem()
        TextQuestion.Focus()
    End Sub

    ''' <summary>
    ''' Normalises marks when the box loses focus: blank becomes "0", unparseable text becomes "1",
    ''' and a parseable value is rewritten from the Decimal (" 007 " becomes "7"). Parsing uses the
    ''' current culture.
    ''' </summary>
    Private Sub TextBoxValue_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles TextMarks.LostFocus
        If TextMarks.Text.Trim() = String.Empty Then
            TextMarks.Text = "0"
        End If
        Dim decValue As Decimal
        If Decimal.TryParse(TextMarks.Text.Trim(), decValue) = False Then
            TextMarks.Text = "1"
        Else
            TextMarks.Text = decValue
        End If
    End Sub

    Private Sub TextBoxValue_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
        Handles TextMarks.KeyPress
        ' LookForInvalid is always True, so each test is simply whether the character is a digit,
        ' a control key such as Backspace, or the decimal separator. Anything else is suppressed.
        ' Char.IsNumber also accepts numerals such as '½', which the LostFocus handler then turns
        ' into "1".
        Dim LookForInvalid As Boolean = True
        If LookForInvalid = Char.IsNumber(e.KeyChar) Then
            e.Handled = False
        ElseIf LookForInvalid = Char.IsControl(e.KeyChar) Then
            e.Handled = False
        ElseIf LookForInvalid = Utilities.IsDecimalSeparator(e.KeyChar) Then
            e.Handled = False
        Else
            e.Handled = True
        End If

    End Sub
#End Region

#Region " Picture and Page Break "

    Private Sub PictureBoxDiagram_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles PictureBoxDiagram.DoubleClick

        ChangeDiagramPicture()

    End Sub

    Private Sub PictureBoxDiagramKey_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles PictureBoxDiagramKey.DoubleClick

        ChangeDiagramKeyPicture()

    End Sub
    Private Sub ButtonDiagram_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles ButtonDiagram.Click

        ChangeDiagramPicture()

    End Sub
    Private Sub ButtonDiagramKey_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles ButtonDiagramKey.Click

        ChangeDiagramKeyPicture()

    End Sub

    ''' <summary>
    ''' EditPicture receives the current image and may return Nothing, which clears the thumbnail.
    ''' EventItemChanged is raised whether or not the picture actually changed.
    ''' </summary>
    Private Sub ChangeDiagramPicture()
        ImageDiagram = UTestItem.EditPicture(ImageDiagram)
        If ImageDiagram IsNot Nothing Then
            PictureBoxDiagram.Image = ImageUtilities.GetProportionalThumbnailImage(ImageDiagram, PictureBoxDiagram.Width, PictureBoxDiagram.Height)
        Else
            PictureBoxDiagram.Image = Nothing
        End If
        EventItemChanged()
    End Sub
    Private Sub ChangeDiagramKeyPicture()
        ImageDiagramKey = UTestItem.EditPicture(ImageDiagramKey)
        If ImageDiagramKey IsNot Nothing Then
            PictureBoxDiagramKey.Image = ImageUtilities.GetProportionalThumbnailImage(ImageDiagramKey, PictureBoxDiagramKey.Width, PictureBoxDiagramKey.Height)
        Else
            PictureBoxDiagramKey.Image = Nothing
        End If
        EventItemChanged()
    End Sub

    ''' <summary>
    ''' Clicking or scrolling the panel gives it focus so that it receives the PreviewKeyDown
    ''' handling below.
    ''' </summary>
    Private Sub Panel1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel1.Click
        Panel1.Focus()
    End Sub
    Private Sub Panel1_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles Panel1.Scroll
        Panel1.Focus()
    End Sub
    Private Sub Panel1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles Panel1.PreviewKeyDown
        ' PageDown and PageUp jump straight to the bottom or top of the panel instead of moving
        ' one page.
        If e.KeyCode = Keys.PageDown Then
            Panel1.VerticalScroll.Value = Panel1.VerticalScroll.Maximum
            Panel1.VerticalScroll.Value = Panel1.VerticalScroll.Maximum
        End If
        If e.KeyCode = Keys.PageUp Then
            Panel1.VerticalScroll.Value = Panel1.VerticalScroll.Minimum
            Panel1.VerticalScroll.Value = Panel1.VerticalScroll.Minimum
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Layout options raise EventItemChanged, marks raise EventUpdateMarks, and category or level
    ''' raise EventUpdateFilters.
    ''' </summary>
    Private Sub ComboBoxAlignment_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxAlignment.SelectedIndexChanged
        EventItemChanged()
    End Sub

    Private Sub CheckBoxKeepTogether_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxKeepTogether.CheckedChanged
        EventItemChanged()
    End Sub

    Private Sub TextMarks_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextMarks.TextChanged
        EventUpdateMarks()
    End Sub

    Private Sub TextLevel_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextLevel.TextChanged
        EventUpdateFilters()
    End Sub

    Private Sub TextCategory_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextCategory.TextChanged
        EventUpdateFilters()
    End Sub

    Public Overrides Sub Close()
        ' Undoes the AddTextComponent registration made in Me_Load.
        Me.RapidSpell1.RemoveTextComponent(TextQuestion)
    End Sub

    Private Sub CheckBoxBorder_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxBorder.CheckedChanged
        EventItemChanged()
    End Sub

    ''' <summary>
    ''' The tip is shown on click rather than only on hover.
    ''' </summary>
    Private Sub LabelTipHiddenText_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelTipHiddenText.Click
        MySuperTooltip1.ShowTooltip(LabelTipHiddenText)
    End Sub
End Class
End Namespace
