' Holds a single editable text note, shown under the Appearance category with a fixed description,
' which starts as a placeholder message until overwritten.
Imports ZallaLor.ValraVo

Namespace ZallaLor.ValraVo
Public Class DesignProperties

    Private _nosettings As String = "Currently no settings."

    <System.ComponentModel.Description("There are currently no settings for the design view.")> _
    <System.ComponentModel.Category("Appearance")> _
    Public Property Note() As String
        Get
            Return _nosettings
        End Get
        Set(ByVal Value As String)
            _nosettings = Value
        End Set
    End Property

End Class
End Namespace
