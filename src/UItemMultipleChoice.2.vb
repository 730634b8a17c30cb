#Region "Imports"
Imports System.Data.SqlClient
Imports ZallaLor.ValraVo.DatabaseOperations
#End Region

Namespace ZallaLor.ValraVo
Partial Public Class UItemMultipleChoice
    Inherits UTextItem

End Class
End Namespace
