Imports System.ComponentModel
Imports System.ComponentModel.Design
Imports System.Drawing.Design


Namespace ZallaLor.ValraVo.PropertyEditors
	''' <summary>
	''' Modal picture editor for Image properties in a property grid; the grid preview is a fixed
	''' icon, not the image itself.
	''' </summary>
	Friend Class EditorPicture
		Inherits System.Drawing.Design.UITypeEditor

		Implements IDisposable
		Private m_editor As FormPictureEditor
		Private disposedValue As Boolean

		''' <summary>
		''' Override GetEditStyle.
		''' </summary>
		Public Overrides Function GetEditStyle(ByVal context As ITypeDescriptorContext) As UITypeEditorEditStyle
			Return UITypeEditorEditStyle.Modal
		End Function

		''' <summary>
		''' Override EditValue, shows the picture editor.
		''' </summary>
		Public Overrides Function EditValue(ByVal context As ITypeDescriptorContext, ByVal provider As IServiceProvider, ByVal value As Object) As Object
			If m_editor Is Nothing Then m_editor = New FormPictureEditor

			Dim image As System.Drawing.Image = CType(value, System.Drawing.Image)

			If image IsNot Nothing Then
				' The dialog gets a copy, so edits never touch the property's current image unless
				' the user confirms with OK.
				m_editor.OriginalImage = ImageUtilities.GetClonedImage(image)
			End If

			If m_editor.ShowDialog() = DialogResult.OK Then
				Try
					' OK with no modified image clears the property; Cancel returns the incoming
					' value unchanged.
					If Me.m_editor.ModifiedImage Is Nothing Then
						image = Nothing
					Else
						image = ImageUtilities.GetClonedImage(Me.m_editor.ModifiedImage)
					End If
				Catch ex As ArgumentException
				End Try
			End If

			' The form is disposed after every edit and rebuilt on the next call, so no image
			' carries over from one edit to the next.
			m_editor.Dispose()
			m_editor = Nothing

			Return image
		End Function

		''' <summary>
		''' Implements GetPaintValueSupported.
		''' </summary>
		Public Overrides Function GetPaintValueSupported(ByVal context As ITypeDescriptorContext) As Boolean
			Return True
		End Function

		''' <summary>
		''' Draws the picture icon of this property.
		''' </summary>
		Public Overrides Sub PaintValue(ByVal e As System.Drawing.Design.PaintValueEventArgs)

			If e Is Nothing Then

				Throw New ArgumentNullException("e")

			End If

			' Every value paints the same resource icon, whatever image is set.
			e.Graphics.DrawImage(My.Resources.Image16, e.Bounds)

		End Sub

#Region "IDisposable Support"
		' This code added by Visual Basic to correctly implement the disposable pattern.
		Protected Overridable Sub Dispose(ByVal disposing As Boolean)
			If Not Me.disposedValue Then
				If disposing Then
					If m_editor IsNot Nothing Then m_editor.Dispose()

				End If

			End If
			Me.disposedValue = True
		End Sub

		' This code added by Visual Basic to correctly implement the disposable pattern.
		Public Sub Dispose() Implements IDisposable.Dispose
			' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
			Me.Dispose(True)
			GC.SuppressFinalize(Me)
		End Sub
#End Region

	End Class
End Namespace
