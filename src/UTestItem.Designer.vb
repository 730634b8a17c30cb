Namespace ZallaLor.ValraVo
    Partial Class UTestItem
        Inherits System.Windows.Forms.UserControl

        'UserControl overrides dispose to clean up the component list.
        <System.Diagnostics.DebuggerNonUserCode()> _
        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            Try
                If disposing AndAlso components IsNot Nothing Then
                    components.Dispose()
                End If
            Finally
                MyBase.Dispose(disposing)
            End Try
        End Sub

        'Required by the Windows Form Designer
        Private components As System.ComponentModel.IContainer

        'NOTE: The following procedure is required by the Windows Form Designer
        'It can be modified using the Windows Form Designer.  
        'Do not modify it using the code editor.
        <System.Diagnostics.DebuggerStepThrough()> _
        Private Sub InitializeComponent()
            Me.components = New System.ComponentModel.Container()
            Me.CommandFont = New DevComponents.DotNetBar.Command(Me.components)
            Me.CommandCopyText = New DevComponents.DotNetBar.Command(Me.components)
            Me.CommandCutText = New DevComponents.DotNetBar.Command(Me.components)
            Me.CommandPasteText = New DevComponents.DotNetBar.Command(Me.components)
            Me.CommandFontBold = New DevComponents.DotNetBar.Command(Me.components)
            Me.CommandFontItalic = New DevComponents.DotNetBar.Command(Me.components)
            Me.CommandFontUnderline = New DevComponents.DotNetBar.Command(Me.components)
            Me.CommandFontSuperscript = New DevComponents.DotNetBar.Command(Me.components)
            Me.CommandFontSubscript = New DevComponents.DotNetBar.Command(Me.components)
            Me.CommandFontClear = New DevComponents.DotNetBar.Command(Me.components)
            Me.CommandFontColor = New DevComponents.DotNetBar.Command(Me.components)
            Me.CommandThesaurus = New DevComponents.DotNetBar.Command(Me.components)
            Me.MySuperTooltip = New ZallaLor.ValraVo.MySuperTooltip()
            Me.CommandQuickSymbols = New DevComponents.DotNetBar.Command(Me.components)
            Me.CommandCharacterMap = New DevComponents.DotNetBar.Command(Me.components)
            Me.CommandPasteDropDown = New DevComponents.DotNetBar.Command(Me.components)
            Me.CommandPasteTextUnformatted = New DevComponents.DotNetBar.Command(Me.components)
            Me.SuspendLayout()
            '
            'CommandFont
            '
            Me.CommandFont.Name = "CommandFont"
            '
            'CommandCopyText
            '
            Me.CommandCopyText.Name = "CommandCopyText"
            '
            'CommandCutText
            '
            Me.CommandCutText.Name = "CommandCutText"
            '
            'CommandPasteText
            '
            Me.CommandPasteText.Name = "CommandPasteText"
            '
            'CommandFontBold
            '
            Me.CommandFontBold.Name = "CommandFontBold"
            '
            'CommandFontItalic
            '
            Me.CommandFontItalic.Name = "CommandFontItalic"
            '
            'CommandFontUnderline
            '
            Me.CommandFontUnderline.Name = "CommandFontUnderline"
            '
            'CommandFontSuperscript
            '
            Me.CommandFontSuperscript.Name = "CommandFontSuperscript"
            '
            'CommandFontSubscript
            '
            Me.CommandFontSubscript.Name = "CommandFontSubscript"
            '
            'CommandFontClear
            '
            Me.CommandFontClear.Name = "CommandFontClear"
            '
            'CommandFontColor
            '
            Me.CommandFontColor.Name = "CommandFontColor"
            '
            'CommandThesaurus
            '
            Me.CommandThesaurus.Name = "CommandThesaurus"
            '
            'MySuperTooltip
            '
            Me.MySuperTooltip.CheckTooltipPosition = False
            Me.MySuperTooltip.DelayTooltipHideDuration = 1000
            Me.MySuperTooltip.LicenseKey = "YOUR-LICENSE-KEY"
            Me.MySuperTooltip.PositionBelowControl = False
            '
            'CommandQuickSymbols
            '
            Me.CommandQuickSymbols.Name = "CommandQuickSymbols"
            '
            'CommandCharacterMap
            '
            Me.CommandCharacterMap.Name = "CommandCharacterMap"
            '
            'CommandPasteDropDown
            '
            Me.CommandPasteDropDown.Name = "CommandPasteDropDown"
            '
            'CommandPasteTextUnformatted
            '
            Me.CommandPasteTextUnformatted.Name = "CommandPasteTextUnformatted"
            '
            'UTestItem
            '
            Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
            Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
            Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(196, Byte), Integer))
            Me.DoubleBuffered = True
            Me.Name = "UTestItem"
            Me.Padding = New System.Windows.Forms.Padding(1)
            Me.Size = New System.Drawing.Size(654, 727)
            Me.ResumeLayout(False)

        End Sub
        Friend WithEvents MySuperTooltip As ZallaLor.ValraVo.MySuperTooltip
        Friend WithEvents CommandFont As DevComponents.DotNetBar.Command
        Friend WithEvents CommandCopyText As DevComponents.DotNetBar.Command
        Friend WithEvents CommandCutText As DevComponents.DotNetBar.Command
        Friend WithEvents CommandPasteText As DevComponents.DotNetBar.Command
        Friend WithEvents CommandFontBold As DevComponents.DotNetBar.Command
        Friend WithEvents CommandFontItalic As DevComponents.DotNetBar.Command
        Friend WithEvents CommandFontUnderline As DevComponents.DotNetBar.Command
        Friend WithEvents CommandFontSuperscript As DevComponents.DotNetBar.Command
        Friend WithEvents CommandFontSubscript As DevComponents.DotNetBar.Command
        Friend WithEvents CommandFontClear As DevComponents.DotNetBar.Command
        Friend WithEvents CommandFontColor As DevComponents.DotNetBar.Command
        Friend WithEvents CommandThesaurus As DevComponents.DotNetBar.Command
        Friend WithEvents CommandQuickSymbols As DevComponents.DotNetBar.Command
        Friend WithEvents CommandCharacterMap As DevComponents.DotNetBar.Command
        Friend WithEvents CommandPasteDropDown As DevComponents.DotNetBar.Command
        Friend WithEvents CommandPasteTextUnformatted As DevComponents.DotNetBar.Command

    End Class
End Namespace
