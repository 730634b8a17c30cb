Option Strict On
Option Explicit On

Imports System.ComponentModel
Imports System.Drawing.Design 'UITypeEditor
Imports System.Drawing
Imports System.Windows.Forms.Design
Imports ZallaLor.ValraVo

Namespace ZallaLor.ValraVo.PropertyEditors
    ''' <summary>
    ''' Modal property-grid editor that edits a Font in FormFontDialog. The form is disposed after
    ''' every edit, so Dispose only has work when an edit was interrupted.
    ''' </summary>
    Friend Class EditorFontPicker
        Inherits UITypeEditor
        Implements IDisposable

        Private editor As FormFontDialog
        Private disposedValue As Boolean

        Public Overrides Function GetEditStyle(ByVal context As System.ComponentModel.ITypeDescriptorContext) As System.Drawing.Design.UITypeEditorEditStyle
            Return UITypeEditorEditStyle.Modal
        End Function

        Public Overrides Function EditValue(ByVal context As System.ComponentModel.ITypeDescriptorContext, ByVal provider As System.IServiceProvider, ByVal value As Object) As Object
            'create a new form and show it. the form lets you pick a font.
            'Its dialog result is set when it closed
            If editor Is Nothing Then editor = New FormFontDialog

            'The current font is passed in via value
            Dim myfont As Font = CType(value, Font)
            editor.MyFont = myfont
            editor.ShowDialog()
            ' MyFont is read however the dialog was closed, so what Cancel yields is decided by
            ' FormFontDialog.
            myfont = editor.MyFont
            editor.Dispose()
            ' Clearing the field makes the next edit build a fresh form and keeps Dispose away
            ' from the released one.
            editor = Nothing
            Return myfont
        End Function

        Protected Overridable Overloads Sub Dispose(ByVal disposing As Boolean)
            If Not disposedValue Then
                If disposing Then
                    If editor IsNot Nothing Then editor.Dispose()
                End If
            End If
            disposedValue = True
        End Sub

        Public Overloads Sub Dispose() Implements IDisposable.Dispose
            ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
            Dispose(True)
            GC.SuppressFinalize(Me)
        End Sub
    End Class

    ''' <summary>
    ''' Same pattern as the font editor, for a Color, plus a colour swatch painted in the grid.
    ''' </summary>
    Friend Class EditorColorPicker
        Inherits UITypeEditor
        Implements IDisposable

        Private editor As FormColorDialog
        Private disposedValue As Boolean

        Public Overrides Function GetEditStyle(ByVal context As System.ComponentModel.ITypeDescriptorContext) As System.Drawing.Design.UITypeEditorEditStyle
            Return UITypeEditorEditStyle.Modal
        End Function

        Public Overrides Function EditValue(ByVal context As System.ComponentModel.ITypeDescriptorContext, ByVal provider As System.IServiceProvider, ByVal value As Object) As Object
            'create a new form and show it. the form lets you pick a color
            'from a panel of choices.  Its dialog result is set when it closed
            If editor Is Nothing Then editor = New FormColorDialog

            'The current color is passed in via value
            Dim mycolor As Color = CType(value, Color)
            ' A Nothing value has already become Color.Empty at this point.
            editor.MyColor = mycolor
            editor.ShowDialog()
            mycolor = editor.MyColor
            editor.Dispose()
            editor = Nothing
            Return mycolor
        End Function

        Public Overrides Function GetPaintValueSupported(ByVal context As System.ComponentModel.ITypeDescriptorContext) As Boolean
            Return True
        End Function

        Public Overrides Sub PaintValue(ByVal e As System.Drawing.Design.PaintValueEventArgs)
            'accepts the chosen color and paints its
            'representation in the edit box
            If e Is Nothing Then Throw New ArgumentNullException("e")
            ' A Nothing value becomes Color.Empty, which has zero alpha, so the swatch paints
            ' nothing visible.
            Dim mycolor As Color = CType(e.Value, Color)

            Using current_brush As New SolidBrush(mycolor)
                e.Graphics.FillRectangle(current_brush, e.Bounds)
            End Using
        End Sub

        Protected Overridable Overloads Sub Dispose(ByVal disposing As Boolean)
            If Not disposedValue Then
                If disposing Then
                    If editor IsNot Nothing Then editor.Dispose()
                End If
            End If
            disposedValue = True
        End Sub

        Public Overloads Sub Dispose() Implements IDisposable.Dispose
            ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
            Dispose(True)
            GC.SuppressFinalize(Me)
        End Sub
    End Class

    ''' <summary>
    ''' Modal editor that edits instruction text in FormInstructionsTextEditor through the property
    ''' grid's editor service.
    ''' </summary>
    Public Class InstructionsEditor
        Inherits UITypeEditor
        Private edSvc As IWindowsFormsEditorService

        Public Sub New()
            MyBase.New()
        End Sub

        <System.Security.Permissions.PermissionSet(System.Security.Permissions.SecurityAction.LinkDemand, Name:="FullTrust")> _
        Public Overrides Function EditValue(ByVal context As ITypeDescriptorContext, ByVal provider As IServiceProvider, ByVal value As Object) As Object
            If context Is Nothing Then Throw New ArgumentNullException("context")
            If provider Is Nothing Then Throw New ArgumentNullException("provider")

            ' Both arguments are already checked above, so this returns the value unchanged only
            ' when there is no instance being edited.
            If context Is Nothing Or context.Instance Is Nothing Or provider Is Nothing Then
                Return value
            End If

            edSvc = CType(provider.GetService(GetType(IWindowsFormsEditorService)), IWindowsFormsEditorService)

            Using editor As New FormInstructionsTextEditor()
                ' Convert.ToString turns a Nothing value into an empty string.
                editor.Instructions = Convert.ToString(value, Globalization.CultureInfo.CurrentCulture)

                edSvc.ShowDialog(editor)

                'value now contains all the text
                value = editor.Instructions
            End Using

            Return value
        End Function

        <System.Security.Permissions.PermissionSet(System.Security.Permissions.SecurityAction.LinkDemand, Name:="FullTrust")> _
        Public Overrides Function GetEditStyle(ByVal context As ITypeDescriptorContext) As UITypeEditorEditStyle
            If context Is Nothing Then Throw New ArgumentNullException("context")
            ' Without an instance the base style, None, applies, so the grid shows no edit button.
            If context Is Nothing Or context.Instance Is Nothing Then
                Return MyBase.GetEditStyle(context)
            End If
            Return System.Drawing.Design.UITypeEditorEditStyle.Modal
        End Function 'GetEditStyle

    End Class

    ''' <summary>
    ''' File-name editor limited to picture files, opening in the clip-art folder.
    ''' </summary>
    Public Class OpenPictureDialog
        Inherits FileNameEditor

        Sub New()
            MyBase.New()
        End Sub

        ''' <summary>
        ''' Initializes the OpenFileDialog as an OpenPictureDialog.
        ''' </summary>
        ''' <param name="openFileDialog">The OpenFileDialog to initialize.</param>
        Protected Overrides Sub InitializeDialog(ByVal openFileDialog As System.Windows.Forms.OpenFileDialog)
            With openFileDialog
                .ValidateNames = True
                ' The pattern list also accepts .jpeg and .tiff, which the description text leaves
                ' out.
                .Filter = "Image Files (*.bmp;*.emf;*.gif;*.jpg;*.png;*.tif;*.wmf)|*.bmp;*.emf;*.gif;*.jpg;*.jpeg;*.png;*.tif;*.tiff;*.wmf"
                .InitialDirectory = AcquireClipartFolder()
            End With

        End Sub 'InitializeDialog
    End Class

End Namespace
