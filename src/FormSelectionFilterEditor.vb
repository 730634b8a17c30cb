Namespace ZallaLor.ValraVo
''' <summary>
''' Chooses which levels and categories pass the Design Edit filter, and how many of the filtered
''' questions to activate. It edits copies of the collections it is given; the caller reads
''' FilterLevels, FilterCategories and the selection controls after OK.
''' </summary>
Public Class FormSelectionFilterEditor

    ''' <summary>
    ''' Working copies of the filter entries. Only OK writes to them. The collections passed to New
    ''' are never written here, so the caller's originals stay as they were whatever the user picks.
    ''' </summary>
    Private _filterLevels As New FilterLevelCollection
    Private _filterCategories As New FilterCategoryCollection

    Public ReadOnly Property FilterLevels() As FilterLevelCollection
        Get
            Return _filterLevels
        End Get
    End Property

    Public ReadOnly Property FilterCategories() As FilterCategoryCollection
        Get
            Return _filterCategories
        End Get
    End Property

    ''' <summary>
    ''' Each level and category is copied and added as a list row in the same pass. Row i of each
    ''' list therefore matches item i of its collection, and ButtonOk_Click relies on that match.
    ''' Each row's check state starts from the entry's Selected.
    ''' </summary>
    Public Sub New(ByVal levels As FilterLevelCollection, ByVal categories As FilterCategoryCollection)

        InitializeComponent()

        For Each level As FilterLevel In levels
            Dim copy As New FilterLevel
            copy.Value = level.Value
            copy.Selected = level.Selected
            _filterLevels.Add(copy)
            CheckedListBoxLevels.Items.Add(copy.Value, copy.Selected)
        Next

        For Each category As FilterCategory In categories
            Dim copy As New FilterCategory
            copy.Value = category.Value
            copy.Selected = category.Selected
            _filterCategories.Add(copy)
            CheckedListBoxCategories.Items.Add(copy.Value, copy.Selected)
        Next

        ' Sets which count boxes are enabled from the radio buttons as the designer left them,
        ' because no CheckedChanged has fired yet.
        UpdateSelectionControls()

    End Sub

    Private Sub FormSelectionFilterEditor_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Font = FormWorkspace.Font
    End Sub

    ''' <summary>
    ''' Only the box of the checked option can be edited. With Select All checked, both boxes are
    ''' disabled.
    ''' </summary>
    Private Sub UpdateSelectionControls()
        NumericUpDownSelectNumber.Enabled = RadioButtonSelectNumber.Checked
        NumericUpDownSelectPercent.Enabled = RadioButtonSelectPercent.Checked
    End Sub

    Private Sub RadioButtons_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles RadioButtonSelectAll.CheckedChanged, RadioButtonSelectNumber.CheckedChanged, RadioButtonSelectPercent.CheckedChanged
        UpdateSelectionControls()
    End Sub

    ''' <summary>
    ''' Copies each row's checked state onto its working copy. This handler sets no DialogResult.
    ''' </summary>
    Private Sub ButtonOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOk.Click
        ' The list rows are in collection order.
        For i As Integer = 0 To _filterLevels.Count - 1
            _filterLevels(i).Selected = CheckedListBoxLevels.GetItemChecked(i)
        Next
        For i As Integer = 0 To _filterCategories.Count - 1
            _filterCategories(i).Selected = CheckedListBoxCategories.GetItemChecked(i)
        Next
    End Sub

End Class
End Namespace
