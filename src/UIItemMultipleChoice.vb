' A multiple-choice item control built on the text item: on construction it sets its item name and
' registers each rich text box from GetTextBoxArray with the spell checker, and it owns an image
' collection that it exposes read-only and disposes with its designer components.
Namespace ZallaLor.ValraVo
Partial Public Class UIItemMultipleChoice
    Inherits UTextItem


#Region "Private Members"

    ''' <summary>
    ''' Created with the control and never reassigned here, so ChoiceImages returns this same
    ''' instance for the control's lifetime.
    ''' </summary>
    Private _choiceImages As New MultipleChoiceImageCollection
#End Region

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

#Region "Constructors/Destructors"

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ItemName = "Multiple Choice"

        ' Add any initialization after the InitializeComponent() call.
        Dim textBoxes As ZallaLor.AYTRichTextBoxPrintControl.RichTextBoxControl() = GetTextBoxArray()
        ' Runs once per construction, so only the boxes the array holds at this point get spell
        ' checking.
        For i As Integer = 0 To textBoxes.Length - 1
            RapidSpell1.AddTextComponent(textBoxes(i))
        Next

    End Sub

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If

            ' Released only on the disposing path; finalizer-driven calls skip managed cleanup.
            If Not _choiceImages Is Nothing Then
                _choiceImages.Dispose()
            End If

        End If
        ' The base control is disposed last on both the disposing and finalizer paths.
        MyBase.Dispose(disposing)
    End Sub

#End Region

#Region "Properties"
    Public ReadOnly Property ChoiceImages() As MultipleChoiceImageCollection
        Get
            Return Me._choiceImages
        End Get
    End Property
#End Region

End Class
End Namespace
