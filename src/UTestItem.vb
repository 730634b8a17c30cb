' Defines a base item that owns event-raising helpers, a shared spell-check loop and a shared
' picture-editing helper, and leaves most behaviour to empty overridable hooks. SpellCheck gets
' its text boxes from GetTextBoxArray and writes corrected text back into them, marking the item
' changed. EditPicture hands the editor a clone, shows it modally and returns a clone of the
' result. A companion collection disposes and clears its items when it is disposed itself.
Imports System.ComponentModel
Imports System.Drawing.Drawing2D
Imports System.Drawing
Imports System.Drawing.Text
Imports System.Windows.Forms
Imports System.Data.Common
Imports System.Data.OleDb
Imports Keyoti.RapidSpell
Imports Keyoti.Thesaurus.Windows
Imports C1.C1Pdf
Imports DevComponents
Imports DevComponents.DotNetBar
Imports ZallaLor.AYTRichTextBoxPrintControl

Namespace ZallaLor.ValraVo
    ''' <summary>
    ''' Overridable members with empty bodies do nothing here, so calling them on a plain instance
    ''' has no effect.
    ''' </summary>
    Public Class UTestItem

#Region " Properties "

        Public Property Index As Integer
        Public Property Key As String = String.Empty
        Public Property Kind As String = String.Empty
        Public Property ItemName As String = String.Empty
        Public Property QuestionNumber As String = String.Empty
        ''' <summary>
        ''' Set by SpellCheck and EventItemChanged and never cleared in this class.
        ''' </summary>
        Public Property IsChanged As Boolean
        Public Property ShowMore As Boolean

#End Region

        ''' <summary>
        ''' Each event is raised only through its matching public Event method below, always with
        ''' this item as sender and empty arguments.
        ''' </summary>
        Public Event UpdateItem As EventHandler(Of EventArgs)
        Public Event UpdateFilters As EventHandler(Of EventArgs)
        Public Event UpdateMarks As EventHandler(Of EventArgs)
        Public Event UpdateNumbering As EventHandler(Of EventArgs)
        Public Event ItemChanged As EventHandler(Of EventArgs)
        Public Event PictureChanged As EventHandler(Of EventArgs)
        Public Event AnswerPictureChanged As EventHandler(Of EventArgs)
        Public Event RunSpellCheck As EventHandler(Of EventArgs)

        Public Sub New()

            ' This call is required by the Windows Form Designer.
            InitializeComponent()

            ' Add any initialization after the InitializeComponent() call.

        End Sub

        Private Sub UTestItem_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
            ' Clone gives the tooltip its own Font instance rather than sharing the workspace
            ' font; it returns Object, hence the CType.
            Me.MySuperTooltip.DefaultFont = CType(FormWorkspace.Font.Clone, Font)
        End Sub

        Public Overridable Sub SetValues(ByVal objDataItem As TestItem)

        End Sub

        Public Overridable Sub PanelVisible()

        End Sub

        Public Overridable Sub Close()
        End Sub

        Public Overridable Sub SetFocus()
        End Sub

        Public Overridable Sub RefreshItem()
        End Sub

        Public Overridable Sub LoadSpellchecker()

        End Sub

        Public Overridable Sub SetAutoSpellCheck()

        End Sub

        ''' <summary>
        ''' Checks boxes in array order and stops at the first canceled dialog. With three boxes and
        ''' a cancel in the second, the first and second get new text, the third is untouched, and
        ''' Cancel is returned. OK is returned even when no box needed checking.
        ''' </summary>
        Public Overridable Function SpellCheck() As System.Windows.Forms.DialogResult
            Dim objTextBoxControls() As AYTRichTextBoxPrintControl.RichTextBoxControl = GetTextBoxArray()
            If objTextBoxControls Is Nothing Then Return Windows.Forms.DialogResult.Cancel
            Dim objResultsTotal As New SpellCheckResult
            For i As Integer = 0 To objTextBoxControls.Length - 1
                ' Blank boxes and those PreSpellCheck rejects are skipped. The trimmed text is
                ' what gets checked and written back, so surrounding whitespace is dropped.
                If objTextBoxControls(i).Text.Trim <> String.Empty AndAlso SpellingUtilities.PreSpellCheck(objTextBoxControls(i).Text.Trim) = True Then
                    objTextBoxControls(i).SelectionLength = 0
                    objTextBoxControls(i).Focus()
                    ' Highlights the box while its check runs; it is set back to White afterwards.
                    objTextBoxControls(i).BackColor = Color.LightGoldenrodYellow
                    objResultsTotal = SpellingUtilities.SpellCheckItem(objTextBoxControls(i).Text.Trim)
                    ' The corrected text is written back before Canceled is tested, so the box
                    ' that was canceled still gets the returned text.
                    objTextBoxControls(i).Text = objResultsTotal.CheckedText
                    ' Marked changed whether or not the text actually differs.
                    Me.IsChanged = True
                    objTextBoxControls(i).BackColor = Color.White
                    objTextBoxControls(i).Focus()
                    objTextBoxControls(i).SelectionLength = 0
                    If objResultsTotal.Canceled Then Return Windows.Forms.DialogResult.Cancel
                End If
            Next
            Return Windows.Forms.DialogResult.OK
        End Function

        ''' <summary>
        ''' Returning Nothing makes SpellCheck return Cancel at once unless a derived class supplies
        ''' boxes.
        ''' </summary>
        Public Overridable Function GetTextBoxArray() As ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl()
            Return Nothing
        End Function

        Public Overridable Sub Search(ByVal searchValue As String)
        End Sub

        Public Overridable Sub ChangeFontSize(ByVal fontSize As Single)
        End Sub

        Public Sub EventUpdateItem()
            RaiseEvent UpdateItem(Me, New EventArgs)
        End Sub

        Public Sub EventUpdateFilters()
            RaiseEvent UpdateFilters(Me, New EventArgs)
        End Sub

        Public Sub EventUpdateMarks()
            RaiseEvent UpdateMarks(Me, New EventArgs)
        End Sub

        Public Sub EventItemChanged()
            ' Set before raising so handlers already see the item as changed.
            Me.IsChanged = True
            RaiseEvent ItemChanged(Me, New EventArgs)
        End Sub

        Public Sub EventRunSpellCheck()
            RaiseEvent RunSpellCheck(Me, New EventArgs)
        End Sub

        Public Sub EventUpdateNumbering()
            RaiseEvent UpdateNumbering(Me, New EventArgs)
        End Sub

        Public Sub EventPictureChanged()
            RaiseEvent PictureChanged(Me, New EventArgs)
        End Sub

        Public Sub EventAnswerPictureChanged()
            RaiseEvent AnswerPictureChanged(Me, New EventArgs)
        End Sub

        ''' <summary>
        ''' Returns the input unchanged unless the user clicks OK. On OK it returns Nothing if no
        ''' modified image exists, otherwise a clone of it.
        ''' </summary>
        Public Shared Function EditPicture(ByVal image As Image) As Image
            Dim formPictureEditor As FormPictureEditor = Nothing
            Try
                formPictureEditor = New FormPictureEditor()

                ' give the picture form the image
                If Not (image Is Nothing) Then
                    ' The editor works on its own copy; with a Nothing input no original image is
                    ' given.
                    formPictureEditor.OriginalImage = ImageUtilities.GetClonedImage(image)
                End If

                ' view/edit the pix
                Dim dr As DialogResult = formPictureEditor.ShowDialog()

                ' user clicked OK?
                If dr = Windows.Forms.DialogResult.OK Then
                    ' If reading or cloning the modified image throws ArgumentException, the
                    ' caller's original image is returned.
                    Try
                        ' save the current image...
                        If formPictureEditor.ModifiedImage Is Nothing Then
                            image = Nothing
                        Else
                            image = ImageUtilities.GetClonedImage(formPictureEditor.ModifiedImage)
                        End If
                    Catch ex As ArgumentException
                        ' just incase the image gets disposed on close...
                    End Try
                End If

                Return image
            Finally
                ' The editor is disposed only after its result has been cloned, so the returned
                ' image does not depend on the editor.
                If Not (formPictureEditor Is Nothing) Then
                    formPictureEditor.Dispose()
                End If
            End Try
        End Function
    End Class

    ''' <summary>
    ''' Owns its items: disposing the collection disposes every non-Nothing item.
    ''' </summary>
    Public Class UTestItemCollection
        Inherits Collections.ObjectModel.Collection(Of UTestItem)
        Implements IDisposable

        ''' <summary>
        ''' Makes repeated Dispose calls do nothing after the first.
        ''' </summary>
        Private disposedValue As Boolean

        ''' <summary>
        ''' With disposing False only the flag is set. Items are disposed and the list emptied only
        ''' on the first call with True.
        ''' </summary>
        Protected Overridable Sub Dispose(ByVal disposing As Boolean)
            If Not Me.disposedValue Then
                If disposing Then
                    For Each item As UTestItem In Me
                        If item IsNot Nothing Then item.Dispose()
                    Next
                    Me.Clear()
                End If
            End If
            Me.disposedValue = True
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Dispose(True)
            ' Tells the runtime that finalization is not needed once disposal has run.
            GC.SuppressFinalize(Me)
        End Sub

    End Class
End Namespace
