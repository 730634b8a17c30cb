' A UTestItem whose constructor runs component setup, then sets the item's Kind to Design.
Imports System.Drawing
Imports ZallaLor.ValraVo

Namespace ZallaLor.ValraVo
Public Class UDesignItem
    Inherits UTestItem


#Region "Properties"

#End Region

#Region "Initialize"
    Public Sub New()
        InitializeComponent()
        Kind = "Design"
    End Sub
#End Region


End Class
End Namespace
