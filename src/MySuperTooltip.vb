' Makes a SuperTooltip subclass whose constructor sets every instance's default tooltip colour, a
' help footer with link and image, positioning flags, and a 500 hide delay.
Imports DevComponents.DotNetBar

Namespace ZallaLor.ValraVo
Public Class MySuperTooltip
    Inherits SuperTooltip

    Public Sub New()
        DefaultTooltipSettings.Color = Global.DevComponents.DotNetBar.eTooltipColor.SunkenLight
        DefaultTooltipSettings.FooterText = "<a href=""Header"">Click here </a>for more help."
        DefaultTooltipSettings.FooterImage = My.Resources.Help_3
        Me.PositionBelowControl = False
        Me.CheckTooltipPosition = False
        Me.DelayTooltipHideDuration = 500
    End Sub
End Class
End Namespace
