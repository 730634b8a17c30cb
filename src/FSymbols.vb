' Shows a character picker: a combo box chooses a set of symbols, and the set is laid out one
' character per cell in a grid of 8 rows by 20 cells drawn onto picGrid. Clicking a cell appends
' its character to txtSelection. Changing the combo box runs SetCharacters, which clears m_rows
' and calls DisplayChars to rebuild the rows, fill their cells and paint them through DrawGrid.
' The mouse handlers hit-test the same cells in m_rows, and OK copies the collected text into
' Symbols.
Namespace ZallaLor.ValraVo
Public Class FSymbols

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#End Region

    ''' <summary>
    ''' Rows of the current grid in top-to-bottom order; drawing and hit testing both walk this
    ''' list, so it must hold exactly the rows last drawn.
    ''' </summary>
    Private m_rows As New MyCollections.TCollection(Of MyRow)
    ''' <summary>
    ''' Stays empty unless OK is clicked; Cancel closes without touching it.
    ''' </summary>
    Public Property Symbols() As String = String.Empty

    Private Sub FSymbols_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Font = FormWorkspace.Font

        Me.cboCharacterSets.Items.Add("All Symbols")
        Me.cboCharacterSets.Items.Add("Arrows")
        Me.cboCharacterSets.Items.Add("Currency")
        Me.cboCharacterSets.Items.Add("Greek")
        Me.cboCharacterSets.Items.Add("Latin")
        Me.cboCharacterSets.Items.Add("Mathematics")
        Me.cboCharacterSets.Items.Add("Miscellaneous")
        Me.cboCharacterSets.Text = My.Resources.stringAllSymbols

        ' Puts the form 10 px from the left and 50 px above the bottom of the primary working
        ' area; e.g. a working area 1040 high and a form 400 high give Top = 1040 - 400 - 50 =
        ' 590.
        Me.Left = 10
        Me.Top = Screen.PrimaryScreen.WorkingArea.Height - Me.Height - 50
    End Sub

    ''' <summary>
    ''' Appends 8 rows of 20 cells, each cell 30 by 30, so it expects m_rows to be empty, which
    ''' SetCharacters ensures. Rows sit at Top 0, 30, ..., 210, giving a 600 by 240 grid.
    ''' </summary>
    Private Sub DisplayChars(ByVal strChars As String)
        Dim intTop As Integer

        Dim objCell As MyCell
        Dim objRow As MyRow

        For x As Integer = 0 To 7
            objRow = New MyRow(600, 30, 0, intTop)
            m_rows.Add(objRow)

            intTop += 30
        Next x

        ' Fills cells row by row, left to right, one UTF-16 character each; with 160 cells,
        ' characters past the 160th are dropped, and for shorter strings the remaining cells keep
        ' empty Text.
        Dim intIndex As Integer = 0

        For Each objRow In m_rows
            For Each objCell In objRow.Cells
                If intIndex < strChars.Length Then
                    objCell.Text = strChars.Substring(intIndex, 1)
                    intIndex += 1
                End If
            Next objCell
        Next objRow

        DrawGrid()
    End Sub

    Private Sub DrawGrid()
        ' A fresh bitmap the size of picGrid is made on each call, so the whole grid is repainted
        ' from m_rows every time.
        picGrid.Image = New System.Drawing.Bitmap(picGrid.Width, picGrid.Height)
        Dim gr As Graphics = Graphics.FromImage(picGrid.Image)

        gr.Clear(Color.White)

        Dim objRow As MyRow
        For Each objRow In m_rows
            objRow.Draw(gr)
        Next
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Symbols = Me.txtSelection.Text
    End Sub

    ''' <summary>
    ''' Clears every highlight first, then shades only the first cell whose interior holds the
    ''' pointer and redraws.
    ''' </summary>
    Private Sub picGrid_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picGrid.MouseMove
        Dim objCell As MyCell
        For Each objRow As MyRow In m_rows
            For Each objCell In objRow.Cells
                objCell.Background = Color.White
            Next objCell
        Next objRow

        For Each objRow As MyRow In m_rows
            For Each objCell In objRow.Cells
                ' Strict comparisons mean a point exactly on a border, such as X = 30, hits no
                ' cell. Example: X = 45, Y = 10 lands in the second cell of the first row (Left
                ' 30, Top 0).
                If objCell.Left < e.X And objCell.Top < e.Y Then
                    If objCell.Left + objCell.Width > e.X And objCell.Top + objCell.Height > e.Y Then
                        objCell.Background = Color.Gainsboro

                        DrawGrid()

                        Exit Sub
                    End If
                End If
            Next objCell
        Next objRow
    End Sub

    Private Sub picGrid_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picGrid.MouseUp
        Dim objCell As MyCell

        For Each objRow As MyRow In m_rows
            For Each objCell In objRow.Cells
                If objCell.Left < e.X And objCell.Top < e.Y Then
                    If objCell.Left + objCell.Width > e.X And objCell.Top + objCell.Height > e.Y Then
                        ' A blank cell appends an empty string, and a click on a border appends
                        ' nothing.
                        txtSelection.Text = txtSelection.Text & objCell.Text
                        Exit Sub
                    End If
                End If
            Next objCell
        Next objRow
    End Sub

    Private Sub picGrid_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picGrid.MouseLeave
        Dim objCell As MyCell

        For Each objRow As MyRow In m_rows
            For Each objCell In objRow.Cells
                objCell.Background = Color.White
            Next objCell
        Next objRow

        DrawGrid()
    End Sub

    Private Sub SetCharacters()
        Dim strCharacters As String = String.Empty

        ' The characters depend on the combo box text; text that matches no Case leaves the string
        ' empty, which gives a grid of blank cells.
        Select Case Me.cboCharacterSets.Text
            Case "All Symbols"
                strCharacters = "¼½¾" & _
                    "⅓⅔⅛⅜⅝⅞" & _
                    "¹²³﴾﴿" & _
                    "+−±×÷∕√<>≤≥≈=≠≡" & _
                    "∞∂∆∏∑∩∟∫№℮°" & _
                    "←↑→↓↔↕" & _
                    "$¢£¤¥₣₤₧₪₫€" & _
                    "ΈΉΊΌΎΏΓΔΘΛΞΠαβγδεζηθλμξπρςσφχψωϊϋόύώΣΦΨΩΪΫάέήίΰ" & _
                    "ÀÂÄÇÈÉÊËÎÏÔŒÙÛÜàâäçèéêëîïôœùûüÿÿ" & _
                    "¡µ¶«»‹›¿" & _
                    "‰⌂▲►▼◄◊☺☻☼♠♣♥♦♪♫"
            Case "Arrows"
                strCharacters = "←↑→↓↔↕"
            Case "Currency"
                strCharacters = "$¢£¤¥₣₤₧₪₫€"
            Case "Greek"
                strCharacters = "ΈΉΊΌΎΏΓΔΘΛΞΠαβγδεζηθλμξπρςσφχψωϊϋόύώΣΦΨΩΪΫάέήίΰ"
            Case "Latin"
                strCharacters = "ÀÂÄÇÈÉÊËÎÏÔŒÙÛÜàâäçèéêëîïôœùûüÿÿ"
            Case "Mathematics"
                strCharacters = "¼½¾" & _
                    "⅓⅔⅛⅜⅝⅞" & _
                    "¹²³﴾﴿" & _
                    "+−±×÷∕√<>≤≥≈=≠≡" & _
                    "∞∂∆∏∑∩∟∫№℮°"
            Case "Miscellaneous"
                strCharacters = "¡µ¶«»‹›¿" & _
                    "‰⌂▲►▼◄◊☺☻☼♠♣♥♦♪♫"
        End Select

        ' Needed because DisplayChars only appends rows; without it, the old rows would stay first
        ' in m_rows, and hit tests would find their cells before the new ones.
        Me.m_rows.Clear()

        Me.DisplayChars(strCharacters)
    End Sub

    Private Sub cboCharacterSets_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCharacterSets.SelectedIndexChanged
        SetCharacters()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
End Namespace
