Imports System.Drawing
Imports System.Windows.Forms

Namespace ZallaLor.ValraVo
''' <summary>
''' Dialog for editing the instructions text. Set Instructions before showing it and read it back
''' after it closes.
''' </summary>
Public Class FormInstructionsTextEditor

#Region " Property Variables "

    Private _instructions As String = String.Empty

#End Region

#Region " Properties "

    Public Property Instructions() As String
        '******************************************************************
        'Procedure:		Instructions
        'Description:	Property idx 100003 TitleGroupInstructions - Text
        'Parameters:	[in, out] Instructions
        'Returns:		Instructions
        '
        'Modification history:
        '
        'Date		By		Reason
        '4/18/07            Initial code
        '******************************************************************
        Get
            Return _instructions
        End Get
        Set(ByVal value As String)
            _instructions = value
        End Set
    End Property

#End Region

#Region " InstructionsTextEditor Form Events "

    ''' <summary>
    ''' Copies Instructions into the text box on load, so the value must be set before the form is
    ''' shown.
    ''' </summary>
    Private Sub FInstructionsEditorLoad(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                            Handles MyBase.Load
        '******************************************************************
        'Procedure:		FInstructionsEditorLoad
        'Description:	Load the form
        'Parameters:	[in] sender
        '               [in] e
        'Returns:		Nothing
        '
        'Modification history:
        '
        'Date		By		Reason
        '4/18/07            Initial code
        '******************************************************************
        Me.Font = My.Forms.FormWorkspace.Font ' add the font defined in the main form
        ' Uses the main workspace form's font so the dialog text matches the rest of the
        ' application.
        TextBox.Text = Instructions
    End Sub

#End Region

#Region " Button Events "

    ''' <summary>
    ''' Only this handler copies the text box back to Instructions; edits are lost on any other way
    ''' of closing.
    ''' </summary>
    Private Sub ButtonOkClick(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                        Handles ButtonOk.Click
        '******************************************************************
        'Procedure:		ButtonOkClick
        'Description:	OK button is pressed
        'Parameters:	[in] sender
        '               [in] e
        'Returns:		Nothing
        '
        'Modification history:
        '
        'Date		By		Reason
        '4/18/07            Initial code
        '******************************************************************
        Instructions = TextBox.Text
        Me.Close()
    End Sub

    ''' <summary>
    ''' Closes without copying, so Instructions keeps the value it was given.
    ''' </summary>
    Private Sub ButtonCancelClick(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                            Handles ButtonCancel.Click
        '******************************************************************
        'Procedure:		ButtonCancelClick
        'Description:	Cancel button is pressed
        'Parameters:	[in] sender
        '               [in] e
        'Returns:		Nothing
        '
        'Modification history:
        '
        'Date		By		Reason
        '4/18/07            Initial code
        '******************************************************************
        Me.Close()
    End Sub

#End Region

End Class
End Namespace
