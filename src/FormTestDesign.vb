' Lets the user review and edit a test's items in a grid before they are written out as a modified
' collection. ShowData loads OriginalTestItems into cells 0 to 14 of each row, and from then on
' the grid itself is the working state. Activation, marks, level and category edits, fills,
' filters, random selection and sorts all read and write cells. Each change is followed by
' recomputing question numbers, row colours and the total marks label. Three flags gate the
' CellValueChanged handler so the initial load and bulk operations skip per-cell recalculation,
' and UpdateData turns the grid back into clones of the original items in ModifiedTestItems.
Imports System.ComponentModel
Imports DevComponents.DotNetBar.Controls

Namespace ZallaLor.ValraVo
Public Class FormTestDesign

    ''' <summary>
    ''' Stays True from construction until Load has filled the grid. While it is set,
    ''' CellStateChanged and CellValueChanged return at once, so the cell writes in ShowData do not
    ''' run recalculations against a half-built grid.
    ''' </summary>
    Private m_isLoading As Boolean = True
    ''' <summary>
    ''' Set to True after fills, question-number rebuilds and reorders.
    ''' </summary>
    Private m_isChanged As Boolean
    ''' <summary>
    ''' When True, CellValueChanged ignores changes to the Active column only. This lets FillDown
    ''' and FillUp copy check states row by row and recalculate once afterwards, while changes to
    ''' Marks, Level and Category are still handled as usual.
    ''' </summary>
    Private m_blockIndividualItemActivation As Boolean
    ''' <summary>
    ''' When True, CellValueChanged ignores every change. Bulk activation and selection routines set
    ''' it around their loops, then either recalculate once themselves or leave that to their
    ''' caller.
    ''' </summary>
    Private m_blockOnItemsActivation As Boolean

    ''' <summary>
    ''' Items supplied from outside. Load reads them through ShowData, and UpdateData clones from
    ''' them by position, so this must be set before the form loads.
    ''' </summary>
    Private _originalTestItems As TestItemCollection

    Friend Property OriginalTestItems() As TestItemCollection
        Get
            Return Me._originalTestItems
        End Get
        Set(ByVal value As TestItemCollection)
            Me._originalTestItems = value
        End Set
    End Property

    ''' <summary>
    ''' Starts empty. UpdateData appends one clone per grid row and then writes the grid's edits
    ''' into those clones by row position.
    ''' </summary>
    Private _modifiedTestItems As New TestItemCollection

    Friend Property ModifiedTestItems() As TestItemCollection
        Get
            Return Me._modifiedTestItems
        End Get
        Set(ByVal value As TestItemCollection)
            Me._modifiedTestItems = value
        End Set
    End Property

    ''' <summary>
    ''' Level filter entries kept between openings of the filter dialog. AcquireFilters syncs them
    ''' with the grid, and an entry's Selected choice survives for as long as its value still
    ''' appears in some row.
    ''' </summary>
    Private _filterLevels As New FilterLevelCollection

    Friend Property FilterLevels() As FilterLevelCollection
        Get
            Return Me._filterLevels
        End Get
        Set(ByVal value As FilterLevelCollection)
            Me._filterLevels = value
        End Set
    End Property

    ''' <summary>
    ''' Category filter entries, kept in step with the grid's Category column by AcquireFilters in
    ''' the same way as FilterLevels.
    ''' </summary>
    Private _filterCategories As New FilterCategoryCollection

    Friend Property FilterCategories() As FilterCategoryCollection
        Get
            Return Me._filterCategories
        End Get
        Set(ByVal value As FilterCategoryCollection)
            Me._filterCategories = value
        End Set
    End Property

    ''' <summary>
    ''' Text of the last computed total. UpdateTotalMarks writes it as the Decimal sum converted
    ''' with CStr, for example "7.5".
    ''' </summary>
    Private _totalMarks As String = "0"

    Public Property TotalMarks() As String
        Get
            Return Me._totalMarks
        End Get
        Set(ByVal value As String)
            Me._totalMarks = value
        End Set
    End Property

    ''' <summary>
    ''' Restores the size and position that FormClosing saved, then fills the grid and computes the
    ''' total. m_isLoading is cleared last, after both steps have run.
    ''' </summary>
    Private Sub FormTestDesign_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Font = FontUtilities.GetSafeFont("Segoe UI", 8.25!, FontStyle.Regular)

        ' Set the position and size
        Width = FormWorkspace.AppSettings.DesignEditorLocationSize.Width
        Height = FormWorkspace.AppSettings.DesignEditorLocationSize.Height
        Left = FormWorkspace.AppSettings.DesignEditorLocationSize.Left
        Top = FormWorkspace.AppSettings.DesignEditorLocationSize.Top

        ShowData()
        UpdateTotalMarks()

        m_isLoading = False
    End Sub

    ''' <summary>
    ''' Rebuilds the grid from OriginalTestItems, one row per item in collection order. With an
    ''' empty collection the existing rows are left in place, but row colours and back colours are
    ''' still refreshed.
    ''' </summary>
    Sub ShowData()
        If OriginalTestItems.Count > 0 Then
            DataGridViewX1.SuspendLayout()

            ' Clear the control
            DataGridViewX1.Rows.Clear()

            ' Create the cells and add data to cells

            For n As Integer = 0 To OriginalTestItems.Count - 1

                Dim ti As TestItem = OriginalTestItems.Item(n)

                ' Index and OriginalIndex both start equal to ItemNumber. Column 12 later lets
                ' UpdateData find the source item, and column 14 gives GetItemsBySortedInteger its
                ' position key.
                ti.Index = ti.ItemNumber
                ti.OriginalIndex = ti.ItemNumber

                Dim r As New DataGridViewRow
                r.CreateCells(DataGridViewX1)

                r.Cells.Item(0).Value = ti.IsActive
                r.Cells.Item(1).Value = ti.ItemNumber
                r.Cells.Item(2).Value = ti.QuestionNumber
                r.Cells.Item(3).Value = ti.MyTypeAndCount

                ' Non-question rows show a blank Marks cell. UpdateTotalMarks, the filters and the
                ' marks sort all treat a blank cell as having no marks.
                If ti.IsQuestion = True Then
                    r.Cells.Item(4).Value = ti.MarksValue
                Else
                    r.Cells.Item(4).Value = String.Empty
                End If

                r.Cells.Item(5).Value = ti.Level
                r.Cells.Item(6).Value = ti.Category
                r.Cells.Item(7).Value = ti.HasPicture
                r.Cells.Item(8).Value = ti.TextString1
                r.Cells.Item(9).Value = ti.IsQuestion
                r.Cells.Item(10).Value = ti.IsSample
                r.Cells.Item(11).Value = ti.FilterShow
                r.Cells.Item(12).Value = ti.OriginalIndex
                r.Cells.Item(13).Value = ti.IsNumberingRestart
                r.Cells.Item(14).Value = ti.Index

                DataGridViewX1.Rows.Add(r)
            Next

            DataGridViewX1.ResumeLayout()
        End If
        UpdateActiveForeColor()
        SetNonEditableCellsBackcolor()
    End Sub

    ''' <summary>
    ''' Writes the grid state back as new items. ItemNumber is first renumbered 1..N in the current
    ''' row order. Each row's source item is then found as OriginalTestItems(OriginalIndex - 1),
    ''' which assumes item numbers matched collection positions 1..N when ShowData ran. For example,
    ''' a row with OriginalIndex 4 clones OriginalTestItems(3).
    ''' </summary>
    Sub UpdateData()
        ' Renumber the index numbers
        ReorderIndexNumbering()
        ' Copies changed items to modified item collection.
        Dim originalItemNumber As Integer
        For n As Integer = 0 To DataGridViewX1.Rows.Count - 1
            Dim r As DataGridViewRow = DataGridViewX1.Rows(n)
            originalItemNumber = CInt(r.Cells.Item(12).Value) - 1
            ModifiedTestItems.Add(CType(OriginalTestItems(originalItemNumber).Clone, TestItem))
        Next
        ' Copys changed values to items in the modified item collection.
        For n As Integer = 0 To DataGridViewX1.Rows.Count - 1
            Dim r As DataGridViewRow = DataGridViewX1.Rows(n)
            ' ModifiedTestItems(n) is matched to grid row n by position, so the collection must be
            ' empty before UpdateData runs, or these edits land on the wrong clones.
            ModifiedTestItems(n).IsActive = CBool(r.Cells.Item(0).FormattedValue)
            ModifiedTestItems(n).QuestionNumber = CStr(r.Cells.Item(2).Value)
            ModifiedTestItems(n).MarksValue = CStr(r.Cells.Item(4).Value)
            ModifiedTestItems(n).IsSample = CBool(r.Cells.Item(10).FormattedValue)
            ModifiedTestItems(n).Level = CStr(r.Cells.Item(5).Value)
            ModifiedTestItems(n).Category = CStr(r.Cells.Item(6).Value)
            ModifiedTestItems(n).FilterShow = CBool(r.Cells.Item(11).FormattedValue)
        Next
    End Sub

    ''' <summary>
    ''' Stores the current geometry in the application settings so the next Load opens the editor at
    ''' the same place and size.
    ''' </summary>
    Private Sub FormTestDesign_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Saves size and position to application settings
        FormWorkspace.AppSettings.DesignEditorLocationSize.Width = Width
        FormWorkspace.AppSettings.DesignEditorLocationSize.Height = Height
        FormWorkspace.AppSettings.DesignEditorLocationSize.Left = Left
        FormWorkspace.AppSettings.DesignEditorLocationSize.Top = Top
    End Sub

    Private Sub ButtonItemActivateAll_Click(sender As Object, e As EventArgs) Handles ButtonItemActivateAll.Click
        Cursor.Current = Cursors.WaitCursor
        ItemActivation(True)
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub ButtonItemDeactivateAll_Click(sender As Object, e As EventArgs) Handles ButtonItemDeactivateAll.Click
        Cursor.Current = Cursors.WaitCursor
        ItemActivation(False)
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Applies DesignItemActivation(True), which sets Active only on rows whose IsQuestion is
    ''' false.
    ''' </summary>
    Private Sub ButtonItemActivateDesignItems_Click(sender As Object, e As EventArgs) Handles ButtonItemActivateDesignItems.Click
        Cursor.Current = Cursors.WaitCursor
        DesignItemActivation(True)
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Counterpart of ButtonItemActivateDesignItems: clears Active on every non-question row.
    ''' </summary>
    Private Sub ButtonItem3_Click(sender As Object, e As EventArgs) Handles ButtonItem3.Click
        Cursor.Current = Cursors.WaitCursor
        DesignItemActivation(False)
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub ButtonItemFillDown_Click(sender As Object, e As EventArgs) Handles ButtonItemFillDown.Click
        Cursor.Current = Cursors.WaitCursor
        FillDown()
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub ButtonItemFillUp_Click(sender As Object, e As EventArgs) Handles ButtonItemFillUp.Click
        Cursor.Current = Cursors.WaitCursor
        FillUp()
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub ButtonItemFilter_Click(sender As Object, e As EventArgs) Handles ButtonItemFilter.Click
        Filter()
    End Sub

    Private Sub ButtonItemSort_Click(sender As Object, e As EventArgs) Handles ButtonItemSort.Click
        Sort()
    End Sub

    ''' <summary>
    ''' Copies the topmost selected value in each of the Active, Marks, Level and Category columns
    ''' down to the other selected cells of that column. The first and last entries of SelectedCells
    ''' are compared to choose the walk direction, so each column list runs top to bottom. When both
    ''' ends are in the same row neither branch runs: nothing is filled and nothing is recalculated,
    ''' though m_isChanged is still set.
    ''' </summary>
    Private Sub FillDown()
        ' Exits if no cells are selected.
        If DataGridViewX1.SelectedCells.Count = 0 Then
            Return
        End If

        Dim activeCellsSelected As Boolean
        Dim activeCells As New ArrayList

        Dim marksCellsSelected As Boolean
        Dim marksCells As New ArrayList

        Dim levelCellsSelected As Boolean
        Dim levelCells As New ArrayList

        Dim categoryCellsSelected As Boolean
        Dim categoryCells As New ArrayList

        Dim t As DataGridViewCell = DataGridViewX1.SelectedCells.Item(0)
        Dim b As DataGridViewCell = DataGridViewX1.SelectedCells.Item(DataGridViewX1.SelectedCells.Count - 1)

        ' While values are copied into the Active column, the per-row handler is muted. The single
        ' ResetQuestionNumbers and UpdateTotalMarks calls below take its place.
        m_blockIndividualItemActivation = True

        ' Orders selected cells
        ' Separates selected cells according to column.
        If t.RowIndex > b.RowIndex Then

            For n As Integer = DataGridViewX1.SelectedCells.Count - 1 To 0 Step -1
                Dim cell As DataGridViewCell = DataGridViewX1.SelectedCells.Item(n)
                Select Case cell.ColumnIndex
                    Case 0
                        activeCells.Add(cell)
                        activeCellsSelected = True
                    Case 4
                        marksCells.Add(cell)
                        marksCellsSelected = True
                    Case 5
                        levelCells.Add(cell)
                        levelCellsSelected = True
                    Case 6
                        categoryCells.Add(cell)
                        categoryCellsSelected = True
                End Select
            Next

        ElseIf t.RowIndex < b.RowIndex Then

            For n As Integer = 0 To DataGridViewX1.SelectedCells.Count - 1
                Dim cell As DataGridViewCell = DataGridViewX1.SelectedCells.Item(n)
                Select Case cell.ColumnIndex
                    Case 0
                        activeCells.Add(cell)
                        activeCellsSelected = True
                    Case 4
                        marksCells.Add(cell)
                        marksCellsSelected = True
                    Case 5
                        levelCells.Add(cell)
                        levelCellsSelected = True
                    Case 6
                        categoryCells.Add(cell)
                        categoryCellsSelected = True
                End Select
            Next

        End If

        ' Fill cells.
        FillCells(activeCells)
        FillCells(marksCells)
        FillCells(levelCells)
        FillCells(categoryCells)
        m_blockIndividualItemActivation = False
        ' Resets Question Numbers
        ' Updates Active Fore Color
        ' Updates Total Marks
        If activeCellsSelected Then
            ResetQuestionNumbers()
            UpdateActiveForeColor()
            UpdateTotalMarks()
        End If
        ' Clear Non-Editable Cells
        ' Updates Total Marks
        ' Resets Question Numbers
        If marksCellsSelected Then
            ' UpdateTotalMarks sets IsSample from the marks, so ResetQuestionNumbers must run
            ' after it for zero-mark items to be numbered "S".
            ClearNonEditableCells()
            UpdateTotalMarks()
            ResetQuestionNumbers()
        End If
        ' Clear Non-Editable Cells
        If levelCellsSelected Or categoryCellsSelected Then
            ' A fill can copy a level or category into non-question rows, so those cells are
            ' blanked again here.
            ClearNonEditableCells()
        End If
        ' Sets the property value.
        m_isChanged = True

    End Sub

    ''' <summary>
    ''' Takes the first cell's value, converted to String, and writes it into every later cell in
    ''' the list. For example, Marks cells "5", "", "2" become "5", "5", "5". An empty list or a
    ''' list of one cell changes nothing.
    ''' </summary>
    Private Shared Sub FillCells(ByVal columnCells As ArrayList)

        Dim value As String = String.Empty
        Dim cell1, cell2 As DataGridViewCell

        For n As Integer = 0 To columnCells.Count - 1
            If n = 0 Then
                cell1 = DirectCast(columnCells(n), DataGridViewCell)
                value = CStr(cell1.Value)
            Else
                cell2 = DirectCast(columnCells(n), DataGridViewCell)
                cell2.Value = value
            End If
        Next

    End Sub

    ''' <summary>
    ''' Mirror of FillDown. The walk direction is reversed, so each column list starts at the
    ''' bottom-most selected cell, and that cell's value is copied upward.
    ''' </summary>
    Private Sub FillUp()
        ' Exits if no cell is selected.
        If DataGridViewX1.SelectedCells.Count = 0 Then
            Return
        End If
        ' Declare local variables for the column cells and boolean triggers to indicate whether a cell in a column is selected.
        Dim activeCellsSelected As Boolean
        Dim activeCells As New ArrayList

        Dim marksCellsSelected As Boolean
        Dim marksCells As New ArrayList

        Dim levelCellsSelected As Boolean
        Dim levelCells As New ArrayList

        Dim categoryCellsSelected As Boolean
        Dim categoryCells As New ArrayList
        ' Identify the top and bottom cells.
        Dim t As DataGridViewCell = DataGridViewX1.SelectedCells.Item(0)
        Dim b As DataGridViewCell = DataGridViewX1.SelectedCells.Item(DataGridViewX1.SelectedCells.Count - 1)
        ' Specifies that an active change does not trigger reordering
        m_blockIndividualItemActivation = True
        ' Orders selected cells and separates selected cells according to value column.
        If t.RowIndex < b.RowIndex Then

            For n As Integer = DataGridViewX1.SelectedCells.Count - 1 To 0 Step -1
                Dim cell As DataGridViewCell = DataGridViewX1.SelectedCells.Item(n)
                Select Case cell.ColumnIndex
                    Case 0
                        activeCells.Add(cell)
                        activeCellsSelected = True
                    Case 4
                        marksCells.Add(cell)
                        marksCellsSelected = True
                    Case 5
                        levelCells.Add(cell)
                        levelCellsSelected = True
                    Case 6
                        categoryCells.Add(cell)
                        categoryCellsSelected = True
                End Select
            Next

        ElseIf t.RowIndex > b.RowIndex Then

            For n As Integer = 0 To DataGridViewX1.SelectedCells.Count - 1
                Dim cell As DataGridViewCell = DataGridViewX1.SelectedCells.Item(n)
                Select Case cell.ColumnIndex
                    Case 0
                        activeCells.Add(cell)
                        activeCellsSelected = True
                    Case 4
                        marksCells.Add(cell)
                        marksCellsSelected = True
                    Case 5
                        levelCells.Add(cell)
                        levelCellsSelected = True
                    Case 6
                        categoryCells.Add(cell)
                        categoryCellsSelected = True
                End Select
            Next

        End If
        ' Fills cells.
        FillCells(activeCells)
        FillCells(marksCells)
        FillCells(levelCells)
        FillCells(categoryCells)
        ' Specifies that active change can trigger reordering
        m_blockIndividualItemActivation = False
        ' If a cell in the active column was selected, reset question numbers, update active fore color, and update total marks.
        If activeCellsSelected Then
            ResetQuestionNumbers()
            UpdateActiveForeColor()
            UpdateTotalMarks()
        End If
        ' If a cell in the marks column was selected, clear non-editable cells, update total marks, and reset question numbers.
        If marksCellsSelected Then
            ClearNonEditableCells()
            UpdateTotalMarks()
            ResetQuestionNumbers()
        End If
        ' If a cell in the level or category columns were selected, clear non-editable cells.
        If levelCellsSelected Or categoryCellsSelected Then
            ClearNonEditableCells()
        End If
        ' Sets the value of the IsChanged property.
        m_isChanged = True

    End Sub

    ''' <summary>
    ''' Sets Active on every row, non-question rows included, with all cell-change handling muted.
    ''' It then recalculates numbering, colours and the total once.
    ''' </summary>
    Private Sub ItemActivation(ByVal active As Boolean)
        ' Blocks reorder numbers and updating marks for individual item activations
        m_blockOnItemsActivation = True

        DataGridViewX1.SuspendLayout()
        ' Sets all rows as active or inactive.
        For n As Integer = 0 To DataGridViewX1.Rows.Count - 1
            DataGridViewX1.Rows.Item(n).Cells.Item(0).Value = active
        Next
        DataGridViewX1.ResumeLayout()
        ' Removes the block on updating marks, reordering numbering and updating the total marks
        m_blockOnItemsActivation = False

        ResetQuestionNumbers()
        UpdateActiveForeColor()
        UpdateTotalMarks()

    End Sub

    ''' <summary>
    ''' Changes only rows whose IsQuestion is false. Question numbers and the total depend only on
    ''' question rows, so just the row colours are refreshed.
    ''' </summary>
    Private Sub DesignItemActivation(ByVal active As Boolean)
        ' Blocks reorder numbers and updating marks for individual item activations
        m_blockOnItemsActivation = True

        DataGridViewX1.SuspendLayout()

        For n As Integer = 0 To DataGridViewX1.Rows.Count - 1

            If CBool(DataGridViewX1.Rows(n).Cells.Item("IsQuestion").FormattedValue) = False Then
                DataGridViewX1.Rows.Item(n).Cells.Item(0).Value = active
            End If

        Next

        DataGridViewX1.ResumeLayout()

        ' Removes the block on updating marks, reordering numbering and updating the total marks
        m_blockOnItemsActivation = False

        UpdateActiveForeColor()

    End Sub

    ''' <summary>
    ''' Counts the rows that are questions, active and not samples, which are exactly the rows that
    ''' receive numeric question numbers.
    ''' </summary>
    Private Function GetTotalActiveQuestionCount() As Integer

        Dim totalActiveQuestionItems As Integer

        For n As Integer = 0 To DataGridViewX1.Rows.Count - 1

            Dim r As DataGridViewRow = DataGridViewX1.Rows(n)

            If CBool(r.Cells.Item("IsQuestion").Value) AndAlso CBool(r.Cells.Item("Active").Value) AndAlso CBool(r.Cells.Item("IsSample").Value) = False Then
                totalActiveQuestionItems += 1
            End If
        Next

        GetTotalActiveQuestionCount = totalActiveQuestionItems

    End Function

    ''' <summary>
    ''' Walks the rows in display order and assigns QuestionNumber. Active non-sample questions get
    ''' a running count, samples get "S" whether active or not, and inactive non-samples get "X". A
    ''' non-question row with IsNumberingRestart set restarts the count. Example: active Q, active
    ''' sample, inactive Q, restart row, active Q gives "1", "S", "X", unchanged, "1".
    ''' </summary>
    Private Sub ResetQuestionNumbers()

        Dim qnCounter As Integer

        ' Gets the total number of active question items.
        Dim totalActiveQuestionItems As Integer = GetTotalActiveQuestionCount()

        For n As Integer = 0 To DataGridViewX1.Rows.Count - 1

            Dim r As DataGridViewRow = DataGridViewX1.Rows(n)

            If CBool(r.Cells.Item("IsQuestion").FormattedValue) = False Then
                If CBool(r.Cells.Item("IsNumberingRestart").FormattedValue) Then
                    qnCounter = 0
                End If
            End If

            If CBool(r.Cells.Item("IsQuestion").FormattedValue) Then
                If CBool(r.Cells.Item("Active").FormattedValue) Then
                    If CBool(r.Cells.Item("IsSample").FormattedValue) = False Then
                        qnCounter += 1
                        r.Cells.Item("QuestionNumber").Value = CStr(qnCounter)
                    Else
                        r.Cells.Item("QuestionNumber").Value = "S"
                    End If
                Else
                    If CBool(r.Cells.Item("IsSample").FormattedValue) = False Then
                        r.Cells.Item("QuestionNumber").Value = "X"
                    Else
                        r.Cells.Item("QuestionNumber").Value = "S"
                    End If
                End If
            End If

        Next

        m_isChanged = True

    End Sub

    ''' <summary>
    ''' Uses the same counting rule as ResetQuestionNumbers, but rewrites only active non-sample
    ''' questions. Inactive and sample rows keep whatever QuestionNumber they already had. Sort
    ''' calls this after the rows have been rearranged.
    ''' </summary>
    Private Sub ReorderQuestionNumbering()

        Dim qnCounter As Integer

        ' Gets the total number of active question items.
        Dim totalActiveQuestionItems As Integer = GetTotalActiveQuestionCount()

        For n As Integer = 0 To DataGridViewX1.Rows.Count - 1
            Dim r As DataGridViewRow = DataGridViewX1.Rows(n)
            If CBool(r.Cells.Item("IsQuestion").FormattedValue) = False Then
                If CBool(r.Cells.Item("IsNumberingRestart").FormattedValue) Then
                    qnCounter = 0
                End If
            End If
            If CBool(r.Cells.Item("IsQuestion").FormattedValue) AndAlso CBool(r.Cells.Item("Active").FormattedValue) AndAlso CBool(r.Cells.Item("IsSample").FormattedValue) = False Then
                qnCounter += 1
                r.Cells.Item("QuestionNumber").Value = CStr(qnCounter)
            End If
        Next

        m_isChanged = True

    End Sub

    ''' <summary>
    ''' Sets ItemNumber to each row's 1-based position, so after a sort the numbers follow the new
    ''' order; the third visible row gets 3.
    ''' </summary>
    Private Sub ReorderIndexNumbering()
        For n As Integer = 0 To DataGridViewX1.Rows.Count - 1

            Dim r As DataGridViewRow = DataGridViewX1.Rows(n)
            r.Cells.Item("ItemNumber").Value = CInt(n + 1)

        Next
    End Sub

    ''' <summary>
    ''' Sums the Marks of active question rows and keeps IsSample in step with them. A mark that
    ''' parses to zero makes the row a sample, and any other parsed mark clears that flag. Blank or
    ''' unparsable marks add nothing and leave IsSample as it was. Example: active "2.5", active "0"
    ''' and inactive "3" give a total of "2.5", and the middle row becomes a sample.
    ''' </summary>
    Private Sub UpdateTotalMarks()

        Dim marks As Decimal
        Dim totalMarks As Decimal

        For n As Integer = 0 To DataGridViewX1.Rows.Count - 1

            Dim r As DataGridViewRow = DataGridViewX1.Rows(n)

            If CBool(r.Cells.Item("IsQuestion").FormattedValue) Then
                If CStr(r.Cells.Item("Marks").Value) <> String.Empty Then
                    ' Decimal.TryParse uses the current culture, so the accepted decimal separator
                    ' follows the user's regional settings.
                    If Decimal.TryParse(CStr(r.Cells.Item("Marks").Value).Trim, marks) Then
                        If marks = 0 Then
                            r.Cells.Item("IsSample").Value = True
                        Else
                            r.Cells.Item("IsSample").Value = False
                            ' Inactive rows still have IsSample updated, but their marks do not
                            ' count toward the total.
                            If CBool(r.Cells.Item("Active").Value) Then
                                totalMarks += marks
                            End If
                        End If
                    End If
                End If
            Else
                ' Non-question rows never carry marks, so their Marks cell is blanked on every
                ' pass.
                r.Cells.Item("Marks").Value = String.Empty
            End If

        Next

        Me.TotalMarks = CStr(totalMarks)

        UpdateTotalMarks(TotalMarks)

    End Sub

    ''' <summary>
    ''' Shows the given text on the status label. The parameterless overload computes TotalMarks
    ''' first and then passes it here.
    ''' </summary>
    Private Sub UpdateTotalMarks(ByVal totalMarks As String)
        LabelItemTotalMarks.Text = "Total Marks: " & totalMarks
    End Sub

    ''' <summary>
    ''' Non-question rows carry no marks, level or category. Any value typed or filled into those
    ''' cells is blanked here.
    ''' </summary>
    Private Sub ClearNonEditableCells()

        For n As Integer = 0 To DataGridViewX1.Rows.Count - 1
            Dim r As DataGridViewRow = DataGridViewX1.Rows(n)
            If CBool(r.Cells.Item("IsQuestion").FormattedValue) = False Then
                r.Cells.Item("Marks").Value = String.Empty
                r.Cells.Item("Level").Value = String.Empty
                r.Cells.Item("Category").Value = String.Empty
            End If
        Next

    End Sub

    ''' <summary>
    ''' Refreshes the filter lists from the grid and lets the user edit them in
    ''' FormSelectionFilterEditor. On OK, deep clones of the dialog's lists are handed to GetCopy on
    ''' the form's collections, then the filters and the chosen selection mode are applied and
    ''' everything is recalculated. Cancelling leaves the grid untouched.
    ''' </summary>
    Private Sub Filter()
        AcquireFilters()
        Using test As New FormSelectionFilterEditor(FilterLevels, FilterCategories)

            Dim result As DialogResult = test.ShowDialog()
            If result = Windows.Forms.DialogResult.OK Then
                FilterLevels.GetCopy(CType(Utilities.DeepClone(test.FilterLevels), FilterLevelCollection))
                FilterCategories.GetCopy(CType(Utilities.DeepClone(test.FilterCategories), FilterCategoryCollection))

                Cursor.Current = Cursors.WaitCursor
                Try
                    ApplyFilters()
                    ' Select Case True runs the branch of the first checked radio button. If none
                    ' is checked, no activation changes, but numbering, colours and the total are
                    ' still refreshed.
                    Select Case True
                        Case test.RadioButtonSelectAll.Checked
                            ApplySelectionAll()
                        Case test.RadioButtonSelectNumber.Checked
                            ApplySelectionNumber(Convert.ToInt32(test.NumericUpDownSelectNumber.Value))
                        Case test.RadioButtonSelectPercent.Checked
                            ApplySelectionPercent(Convert.ToInt32(test.NumericUpDownSelectPercent.Value))
                    End Select
                    ResetQuestionNumbers()
                    UpdateActiveForeColor()
                    UpdateTotalMarks()
                Finally
                    ' The Finally block restores the normal cursor even if applying the filters or
                    ' the selection throws.
                    Cursor.Current = Cursors.Default
                End Try

            End If
        End Using
    End Sub

    ''' <summary>
    ''' Computes FilterShow for question rows only; non-question rows keep their value. The level
    ''' pass first hides each question, then shows it if its trimmed level is blank or equals a
    ''' selected level. With no level entries at all, every question is shown. Example: with level A
    ''' selected and B not, a B question is hidden, while an A or blank one is shown.
    ''' </summary>
    Private Sub ApplyFilters()
        Dim r As DataGridViewRow
        Dim n As Integer
        Dim fl As FilterLevel
        Dim fc As FilterCategory
        Dim m As Integer
        If FilterLevels.Count > 0 Then
            For m = 0 To DataGridViewX1.Rows.Count - 1
                r = DataGridViewX1.Rows(m)
                If CBool(r.Cells.Item("IsQuestion").FormattedValue) Then
                    r.Cells.Item("FilterShow").Value = False
                    If CStr(r.Cells.Item("Level").Value).Trim = String.Empty Then
                        r.Cells.Item("FilterShow").Value = True
                    Else
                        For Each fl In FilterLevels
                            If fl.Selected = True Then
                                If CStr(r.Cells.Item("Level").Value).Trim = fl.Value Then
                                    r.Cells.Item("FilterShow").Value = True
                                    Exit For
                                End If
                            End If
                        Next
                    End If
                End If
            Next
        Else
            For n = 0 To DataGridViewX1.Rows.Count - 1
                r = DataGridViewX1.Rows(n)
                If CBool(r.Cells.Item("IsQuestion").FormattedValue) Then
                    r.Cells.Item("FilterShow").Value = True
                End If
            Next
        End If
        ' Categories narrow the level result. Only questions still shown are tested, so a question
        ' must pass both filters. A blank category always passes, and with no categories the
        ' level result stands.
        If FilterCategories.Count > 0 Then
            For n = 0 To DataGridViewX1.Rows.Count - 1
                r = DataGridViewX1.Rows(n)
                If CBool(r.Cells.Item("IsQuestion").FormattedValue) Then
                    If CBool(r.Cells.Item("FilterShow").FormattedValue) Then
                        r.Cells.Item("FilterShow").Value = False
                        If CStr(r.Cells.Item("Category").Value).Trim = String.Empty Then
                            r.Cells.Item("FilterShow").Value = True
                        Else
                            ' If no selected category matches, the row ends up hidden: either the
                            ' initial False stays or the Else branch sets it again. Unselected
                            ' categories are skipped and never change the cell.
                            For Each fc In FilterCategories
                                If fc.Selected = True Then
                                    If CStr(r.Cells.Item("Category").Value).Trim = fc.Value Then
                                        r.Cells.Item("FilterShow").Value = True
                                        Exit For
                                    Else
                                        r.Cells.Item("FilterShow").Value = False
                                    End If
                                End If
                            Next
                        End If
                    End If
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Orders the grid by ItemNumber, then makes shown questions active and hidden ones inactive.
    ''' Non-question rows keep their Active state, and recalculation is left to Filter.
    ''' </summary>
    Private Sub ApplySelectionAll()
        ' Blocks reorder numbers and updating marks for individual item activations
        m_blockOnItemsActivation = True

        DataGridViewX1.SuspendLayout()

        DataGridViewX1.Sort(DataGridViewX1.Columns(1), System.ComponentModel.ListSortDirection.Ascending)
        Dim r As DataGridViewRow

        ' Filters the active items.
        For n As Integer = 0 To DataGridViewX1.Rows.Count - 1
            r = DataGridViewX1.Rows(n)
            If CBool(r.Cells.Item("IsQuestion").FormattedValue) Then
                If CBool(r.Cells.Item("FilterShow").FormattedValue) Then
                    DataGridViewX1.Rows.Item(n).Cells.Item("Active").Value = True
                Else
                    DataGridViewX1.Rows(n).Cells.Item("Active").Value = False
                End If
            End If
        Next

        DataGridViewX1.ResumeLayout()

        ' Removes the block on updating marks, reordering numbering and updating the total marks
        m_blockOnItemsActivation = False

    End Sub

    ''' <summary>
    ''' Example: 7 shown questions at 50 percent gives 350 \ 100 = 3, because integer division
    ''' truncates. A result of 0 leaves every question inactive.
    ''' </summary>
    Private Sub ApplySelectionPercent(ByVal percent As Integer)
        ' Gets the total number of filtered question items. 
        Dim totalFilteredItems As Integer
        For n As Integer = 0 To DataGridViewX1.Rows.Count - 1
            Dim r As DataGridViewRow = DataGridViewX1.Rows(n)
            If CBool(r.Cells.Item("IsQuestion").FormattedValue) AndAlso CBool(r.Cells.Item("FilterShow").FormattedValue) Then
                totalFilteredItems += 1
            End If
        Next

        Dim number As Integer = (totalFilteredItems * percent) \ 100

        ApplySelectionNumber(number)
    End Sub

    ''' <summary>
    ''' Deactivates all questions and shuffles the zero-based ItemNumbers of the shown ones. It then
    ''' sorts by ItemNumber and activates the first number of the shuffled entries. After the sort,
    ''' row index equals ItemNumber - 1 only while item numbers run 1..N without gaps. Asking for
    ''' more rows than are shown activates all of them.
    ''' </summary>
    Private Sub ApplySelectionNumber(ByVal number As Integer)

        Dim itemNumber As Integer

        Dim randomCollection As New ArrayList

        For n As Integer = 0 To DataGridViewX1.Rows.Count - 1
            Dim r As DataGridViewRow = DataGridViewX1.Rows(n)
            If CBool(r.Cells.Item("IsQuestion").FormattedValue) Then
                r.Cells.Item("Active").Value = False
                If CBool(r.Cells.Item("FilterShow").FormattedValue) Then
                    itemNumber = CInt(r.Cells.Item("ItemNumber").Value) - 1
                    randomCollection.Add(itemNumber)
                End If
            End If
        Next

        randomCollection = Utilities.RandomizeObjects(randomCollection)

        ' Blocks reorder numbers and updating marks for individual item activations
        m_blockOnItemsActivation = True

        DataGridViewX1.SuspendLayout()

        ' Sort by ItemNumber ascending
        DataGridViewX1.Sort(DataGridViewX1.Columns(1), System.ComponentModel.ListSortDirection.Ascending)

        ' Filters the active items.
        For n As Integer = 0 To number - 1
            ' This guard keeps a requested number larger than the shuffled list from reading past
            ' its end.
            If n < randomCollection.Count Then
                itemNumber = CInt(randomCollection.Item(n))
                DataGridViewX1.Rows.Item(itemNumber).Cells.Item(0).Value = True
            End If
        Next

        DataGridViewX1.ResumeLayout()

        ' Removes the block on updating marks, reordering numbering and updating the total marks
        m_blockOnItemsActivation = False

    End Sub

    ''' <summary>
    ''' Collects the distinct trimmed, non-blank level and category values from all rows, in
    ''' first-seen order. It then merges them into FilterLevels and FilterCategories: new values are
    ''' appended as selected, existing entries keep their Selected state, and entries whose value no
    ''' longer appears are removed. Example: FilterLevels holding A (unselected) and C, with a grid
    ''' holding A and B, ends as A unselected and B selected.
    ''' </summary>
    Private Sub AcquireFilters()

        Dim fl, fl2, cfl As FilterLevel
        Dim fc, fc2, cfc As FilterCategory
        Dim level As FilterLevel = Nothing
        Dim category As FilterCategory = Nothing
        Dim levels As New FilterLevelCollection
        Dim categories As New FilterCategoryCollection
        Dim exists As Boolean
        Dim categoryExists As Boolean
        Dim levelCell, categoryCell As DataGridViewCell
        Dim n, i, m As Integer

        For n = 0 To DataGridViewX1.Rows.Count - 1
            exists = False
            levelCell = DataGridViewX1.Rows(n).Cells.Item(5)
            If CStr(levelCell.FormattedValue).Trim <> String.Empty Then
                For Each level In levels
                    If CStr(levelCell.FormattedValue).Trim = level.Value Then
                        exists = True
                        Exit For
                    End If
                Next
                If exists = False Then
                    level = New FilterLevel
                    level.Value = CStr(levelCell.FormattedValue).Trim
                    level.Selected = True
                    levels.Add(level)
                End If
            End If
            categoryExists = False
            categoryCell = DataGridViewX1.Rows(n).Cells.Item(6)
            If CStr(categoryCell.FormattedValue).Trim <> String.Empty Then
                For Each category In categories
                    If CStr(categoryCell.FormattedValue).Trim = category.Value Then
                        categoryExists = True
                        Exit For
                    End If
                Next
                If categoryExists = False Then
                    category = New FilterCategory
                    category.Value = CStr(categoryCell.FormattedValue).Trim
                    category.Selected = True
                    categories.Add(category)
                End If
            End If
        Next

        ' Copy levels into memory and displayed level filters.
        For Each level In levels
            exists = False
            For Each fl In FilterLevels
                If fl.Value = level.Value Then
                    exists = True
                    Exit For
                End If
            Next
            If exists = False Then
                fl2 = New FilterLevel
                fl2.Value = level.Value
                fl2.Selected = level.Selected
                FilterLevels.Add(fl2)
            End If
        Next
        ' Copy categories into memory and displayed category filters.
        For Each category In categories
            categoryExists = False
            For Each fc In FilterCategories
                If fc.Value = category.Value Then
                    categoryExists = True
                    Exit For
                End If
            Next
            If categoryExists = False Then
                fc2 = New FilterCategory
                fc2.Value = category.Value
                fc2.Selected = category.Selected
                FilterCategories.Add(fc2)
            End If
        Next

        ' Remove filter from displayed levels.
        For m = FilterLevels.Count - 1 To 0 Step -1
            exists = False
            fl = FilterLevels.Item(m)
            For Each cfl In levels
                If cfl.Value = fl.Value Then
                    exists = True
                    Exit For
                End If
            Next
            If exists = False Then
                FilterLevels.Remove(fl)
            End If
        Next
        ' Remove filter from displayed categories.
        For i = FilterCategories.Count - 1 To 0 Step -1
            categoryExists = False
            fc = FilterCategories.Item(i)
            For Each cfc In categories
                If cfc.Value = fc.Value Then
                    categoryExists = True
                    Exit For
                End If
            Next
            If categoryExists = False Then
                FilterCategories.Remove(fc)
            End If
        Next

    End Sub

    ''' <summary>
    ''' Maps the dialog choice to a column name: "Type" becomes ItemType, "Item" becomes ItemNumber,
    ''' and other texts are used as they are. Index 0 of the order box means ascending. Active and
    ''' Marks get custom row rebuilds, and all other columns use the grid's own sort.
    ''' </summary>
    Private Sub Sort()

        Using test As New FormSort()

            Dim result As DialogResult = test.ShowDialog()

            If result = Windows.Forms.DialogResult.OK Then

                Dim comboItem As DevComponents.Editors.ComboItem = DirectCast(test.ComboBoxSort.SelectedItem, DevComponents.Editors.ComboItem)
                Dim column As String = String.Empty
                Dim direction As ListSortDirection
                Select Case comboItem.Text
                    Case "Type"
                        column = "ItemType"
                    Case "Item"
                        column = "ItemNumber"
                    Case Else
                        column = comboItem.Text
                End Select

                If test.ComboBoxOrder.SelectedIndex = 0 Then
                    direction = ListSortDirection.Ascending
                Else
                    direction = ListSortDirection.Descending
                End If

                Select Case column
                    Case "Active"
                        SortActive(direction)
                    Case "Marks"
                        SortMarks(direction)
                    Case Else
                        DataGridViewX1.Sort(DataGridViewX1.Columns(column), direction)
                End Select

                ' The custom sorts recreate rows and lose cell styles, so both colour passes are
                ' rerun. Question numbers are then re-derived from the new order.
                UpdateActiveForeColor()
                SetNonEditableCellsBackcolor()
                ReorderQuestionNumbering()

            End If

        End Using

    End Sub

    ''' <summary>
    ''' Gets the reordered items from GetItemsBySortedInteger and recreates every row from them.
    ''' ItemNumber, Index and OriginalIndex are carried across unchanged.
    ''' </summary>
    Private Sub SortMarks(ByVal sortDirection As System.ComponentModel.ListSortDirection)

        Dim tc As TestItemCollection = New TestItemCollection
        If sortDirection = ListSortDirection.Ascending Then
            tc = GetItemsBySortedInteger(4, True)
        Else
            tc = GetItemsBySortedInteger(4, False)
        End If

        DataGridViewX1.SuspendLayout()
        ' Clear the control
        DataGridViewX1.Rows.Clear()

        ' Create the cells and add data to cells
        For n As Integer = 0 To tc.Count - 1

            Dim ti As TestItem = tc.Item(n)

            Dim r As New DataGridViewRow
            r.CreateCells(DataGridViewX1)

            r.Cells.Item(0).Value = ti.IsActive
            r.Cells.Item(1).Value = ti.ItemNumber
            r.Cells.Item(2).Value = ti.QuestionNumber
            r.Cells.Item(3).Value = ti.MyTypeAndCount

            If ti.IsQuestion = True Then
                r.Cells.Item(4).Value = ti.MarksValue
            Else
                r.Cells.Item(4).Value = String.Empty
            End If

            r.Cells.Item(5).Value = ti.Level
            r.Cells.Item(6).Value = ti.Category
            r.Cells.Item(7).Value = ti.HasPicture
            r.Cells.Item(8).Value = ti.TextString1
            r.Cells.Item(9).Value = ti.IsQuestion
            r.Cells.Item(10).Value = ti.IsSample
            r.Cells.Item(11).Value = ti.FilterShow
            r.Cells.Item(12).Value = ti.OriginalIndex
            r.Cells.Item(13).Value = ti.IsNumberingRestart
            r.Cells.Item(14).Value = ti.Index

            DataGridViewX1.Rows.Add(r)
        Next

        DataGridViewX1.ResumeLayout()

    End Sub

    ''' <summary>
    ''' Ascending puts all active rows first, then the inactive ones; descending does the reverse.
    ''' Within each group rows keep their current relative order, because GetTempItems appends them
    ''' in grid order.
    ''' </summary>
    Private Sub SortActive(ByVal sortDirection As System.ComponentModel.ListSortDirection)

        Dim tc As TestItemCollection = New TestItemCollection
        If sortDirection = ListSortDirection.Ascending Then
            tc = GetTempItems(tc, True)
            tc = GetTempItems(tc, False)
        Else
            tc = GetTempItems(tc, False)
            tc = GetTempItems(tc, True)
        End If

        DataGridViewX1.SuspendLayout()
        ' Clear the control
        DataGridViewX1.Rows.Clear()

        ' Create the cells and add data to cells
        For n As Integer = 0 To tc.Count - 1

            Dim ti As TestItem = tc.Item(n)

            Dim r As New DataGridViewRow
            r.CreateCells(DataGridViewX1)

            r.Cells.Item(0).Value = ti.IsActive
            r.Cells.Item(1).Value = ti.ItemNumber
            r.Cells.Item(2).Value = ti.QuestionNumber
            r.Cells.Item(3).Value = ti.MyTypeAndCount

            If ti.IsQuestion = True Then
                r.Cells.Item(4).Value = ti.MarksValue
            Else
                r.Cells.Item(4).Value = String.Empty
            End If

            r.Cells.Item(5).Value = ti.Level
            r.Cells.Item(6).Value = ti.Category
            r.Cells.Item(7).Value = ti.HasPicture
            r.Cells.Item(8).Value = ti.TextString1
            r.Cells.Item(9).Value = ti.IsQuestion
            r.Cells.Item(10).Value = ti.IsSample
            r.Cells.Item(11).Value = ti.FilterShow
            r.Cells.Item(12).Value = ti.OriginalIndex
            r.Cells.Item(13).Value = ti.IsNumberingRestart
            r.Cells.Item(14).Value = ti.Index

            DataGridViewX1.Rows.Add(r)
        Next

        DataGridViewX1.ResumeLayout()

    End Sub

    ''' <summary>
    ''' For each row whose Active state equals active, appends a new TestItem built from all fifteen
    ''' cells to the given collection. It returns the same collection, so two calls chain into one
    ''' ordered list.
    ''' </summary>
    Private Function GetTempItems(ByVal tempTestItems As TestItemCollection, ByVal active As Boolean) As TestItemCollection
        Dim ti As TestItem
        Dim r As DataGridViewRow
        For n As Integer = 0 To DataGridViewX1.Rows.Count - 1
            r = DataGridViewX1.Rows(n)
            ti = New TestItem
            If CBool(r.Cells.Item(0).FormattedValue) = active Then
                ti.IsActive = CBool(r.Cells.Item(0).FormattedValue)
                ti.ItemNumber = CInt(r.Cells.Item(1).Value)
                ti.QuestionNumber = CStr(r.Cells.Item(2).Value)
                ti.MyTypeAndCount = CStr(r.Cells.Item(3).Value)
                ti.MarksValue = CStr(r.Cells.Item(4).Value)
                ti.Level = CStr(r.Cells.Item(5).Value)
                ti.Category = CStr(r.Cells.Item(6).Value)
                ti.HasPicture = CStr(r.Cells.Item(7).Value)
                ti.TextString1 = CStr(r.Cells.Item(8).Value)
                ti.IsQuestion = CBool(r.Cells.Item(9).FormattedValue)
                ti.IsSample = CBool(r.Cells.Item(10).FormattedValue)
                ti.FilterShow = CBool(r.Cells.Item(11).FormattedValue)
                ti.OriginalIndex = CInt(r.Cells.Item(12).Value)
                ti.IsNumberingRestart = CBool(r.Cells.Item(13).FormattedValue)
                ti.Index = CInt(r.Cells.Item(14).Value)
                tempTestItems.Add(ti)
            End If
        Next
        Return tempTestItems
    End Function

    ''' <summary>
    ''' Re-sorts according to specified integer column.
    ''' </summary>
    ''' <param name="column">The zero-based column index.</param>
    ''' <param name="ascending">True if the list is to be sorted in ascending order; otherwise, False.</param>
    Private Function GetItemsBySortedInteger(ByVal column As Integer, ByVal ascending As Boolean) As TestItemCollection

        Dim tc As TestItemCollection = New TestItemCollection
        Dim ti As TestItem
        Dim r As DataGridViewRow
        ' After sorting by column 14, each row's snapshot position is Index - 1, and the lookup
        ' below relies on that. It holds only when Index values run 1..N.
        DataGridViewX1.Sort(DataGridViewX1.Columns(14), System.ComponentModel.ListSortDirection.Ascending)

        For n As Integer = 0 To DataGridViewX1.Rows.Count - 1
            r = DataGridViewX1.Rows(n)
            ti = New TestItem
            ti.IsActive = CBool(r.Cells.Item(0).FormattedValue)
            ti.ItemNumber = CInt(r.Cells.Item(1).Value)
            ti.QuestionNumber = CStr(r.Cells.Item(2).Value)
            ti.MyTypeAndCount = CStr(r.Cells.Item(3).Value)
            ti.MarksValue = CStr(r.Cells.Item(4).Value)
            ti.Level = CStr(r.Cells.Item(5).Value)
            ti.Category = CStr(r.Cells.Item(6).Value)
            ti.HasPicture = CStr(r.Cells.Item(7).Value)
            ti.TextString1 = CStr(r.Cells.Item(8).Value)
            ti.IsQuestion = CBool(r.Cells.Item(9).FormattedValue)
            ti.IsSample = CBool(r.Cells.Item(10).FormattedValue)
            ti.FilterShow = CBool(r.Cells.Item(11).FormattedValue)
            ti.OriginalIndex = CInt(r.Cells.Item(12).Value)
            ti.IsNumberingRestart = CBool(r.Cells.Item(13).FormattedValue)
            ti.Index = CInt(r.Cells.Item(14).Value)
            tc.Add(ti)
        Next

        ' Only marks that parse as Int32 are ordered through the DataView, and each table row
        ' keeps the item's Index so the item can be found again. Items with blank or
        ' non-whole-number marks are appended afterwards in Index order. Example: marks 3, blank
        ' and 1 at Index 1, 2 and 3 sort ascending as 1, 3, blank.
        Dim dt As New DataTable
        dt.Columns.Add("Marks", Type.GetType("System.Int32"))
        dt.Columns.Add("Index")
        Dim v As Integer
        For n As Integer = 0 To tc.Count - 1
            If Integer.TryParse(tc(n).MarksValue, v) Then
                Dim dr As DataRow = dt.NewRow
                dr(0) = v
                dr(1) = tc(n).Index
                dt.Rows.Add(dr)
            End If
        Next
        Dim dv As New DataView(dt)
        If ascending Then
            dv.Sort = "Marks ASC"
        Else
            dv.Sort = "Marks DESC"
        End If

        Dim tc2 As New TestItemCollection
        Dim intVal As Integer
        Dim drv As DataRowView
        For Each drv In dv
            intVal = CInt(drv("Index")) - 1
            tc2.Add(tc(intVal))
        Next
        For n As Integer = 0 To tc.Count - 1
            If Integer.TryParse(tc(n).MarksValue, v) = False Then
                tc2.Add(tc(n))
            End If
        Next

        Return tc2

    End Function

    ''' <summary>
    ''' Sets fore color of active items highlighted.
    ''' </summary>
    Private Sub UpdateActiveForeColor()

        Dim active As Boolean

        For n As Integer = 0 To DataGridViewX1.Rows.Count - 1
            ' This reads Value rather than FormattedValue. In Visual Basic CBool(Nothing) is
            ' False, so a row with no Active value is drawn grey.
            active = CBool(DataGridViewX1.Rows(n).Cells.Item(0).Value)
            UpdateRowActiveForeColor(active, n)
        Next

    End Sub

    ''' <summary>
    ''' Sets row fore color according to Active status.
    ''' </summary>
    ''' <param name="active">Active status.</param>
    ''' <param name="rowIndex">RowIndex.</param>
    Private Sub UpdateRowActiveForeColor(ByVal active As Boolean, ByVal rowIndex As Integer)

        Dim rowColor As Color
        If active Then
            rowColor = Color.Black
        Else
            rowColor = Color.Gray
        End If

        For n As Integer = 0 To DataGridViewX1.Rows(rowIndex).Cells.Count - 1
            DataGridViewX1.Rows(rowIndex).Cells.Item(n).Style.ForeColor = rowColor
        Next

    End Sub

    ''' <summary>
    ''' Gives the Marks, Level and Category cells of non-question rows a light grey back colour.
    ''' Question rows are not touched, so this pass only adds shading and never removes it.
    ''' </summary>
    Private Sub SetNonEditableCellsBackcolor()

        For n As Integer = 0 To DataGridViewX1.Rows.Count - 1
            Dim r As DataGridViewRow = DataGridViewX1.Rows(n)
            If CBool(r.Cells.Item("IsQuestion").FormattedValue) = False Then
                DataGridViewX1.Rows(n).Cells.Item(4).Style.BackColor = Color.FromArgb(230, 230, 230)
                DataGridViewX1.Rows(n).Cells.Item(5).Style.BackColor = Color.FromArgb(230, 230, 230)
                DataGridViewX1.Rows(n).Cells.Item(6).Style.BackColor = Color.FromArgb(230, 230, 230)
            End If
        Next

    End Sub

    ''' <summary>
    ''' The grid raises CellValueChanged for a check box only when its edit is committed. Ending the
    ''' edit on click makes Active changes take effect at once.
    ''' </summary>
    Private Sub DataGridViewX1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridViewX1.CellContentClick
        If e.ColumnIndex = 0 Then
            DataGridViewX1.EndEdit()
        End If
    End Sub

    ''' <summary>
    ''' Deselects any cell in columns 1, 2, 3, 7 or 8 as soon as it becomes selected, so the fill
    ''' commands only ever see editable columns.
    ''' </summary>
    Private Sub DataGridViewX1_CellStateChanged(sender As Object, e As DataGridViewCellStateChangedEventArgs) Handles DataGridViewX1.CellStateChanged
        If m_isLoading Then Exit Sub
        Try
            Select Case e.Cell.ColumnIndex
                Case 1, 2, 3, 7, 8 ' Item number, question number, type, picture, and question column
                    e.Cell.Selected = False ' Suppress cells in these columns to be selected.
            End Select
        Catch ex As NullReferenceException
        End Try


    End Sub

    ''' <summary>
    ''' Handles user edits. Active changes, unless muted, recolour the row and rerun numbering and
    ''' the total. Marks changes rerun the total before numbering, because the total pass sets
    ''' IsSample. Level and Category changes blank those cells on non-question rows.
    ''' </summary>
    Private Sub DataGridViewX1_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridViewX1.CellValueChanged

        ' Return if the form is loading.
        If m_isLoading Then Exit Sub

        If m_blockOnItemsActivation Then Exit Sub

        If e.ColumnIndex = 0 Then
            ' Updates row fore color if value in Active column changed and the user triggered the change.
            ' Resets question numbers if value in Active column changed and the user triggered the change.
            ' Updates total marks if value in Active column changed and the user triggered the change.
            If Not m_blockIndividualItemActivation Then
                Dim chkBoxCell As DataGridViewCheckBoxCell
                chkBoxCell = DirectCast(DataGridViewX1.Rows(e.RowIndex).Cells(e.ColumnIndex), DataGridViewCheckBoxCell)
                UpdateRowActiveForeColor(CBool(chkBoxCell.Value), chkBoxCell.RowIndex)
                ResetQuestionNumbers()
                UpdateTotalMarks()
            End If
        End If

        If e.ColumnIndex = 4 Then
            UpdateTotalMarks()
            ResetQuestionNumbers()
        End If

        If e.ColumnIndex = 5 Or e.ColumnIndex = 6 Then
            ClearNonEditableCells()
        End If

    End Sub

    ''' <summary>
    ''' Closing raises FormClosing, which saves the form's geometry.
    ''' </summary>
    Private Sub ButtonOk_Click(sender As Object, e As EventArgs) Handles ButtonOk.Click
        Close()
    End Sub
End Class
End Namespace
