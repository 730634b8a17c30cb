' Keeps one program-wide collection of clipart items that all callers share.
Namespace ZallaLor.ValraVo
Module ImageElementUtilities
    Private _clipartItems As New MyCollections.TCollection(Of ClipartItem)
    Public ReadOnly Property ClipartItems() As MyCollections.TCollection(Of ClipartItem)
        Get
            ' Returns the same instance on every call, so the property prevents replacing it but
            ' not changing its contents.
            Return _clipartItems
        End Get
    End Property

End Module
End Namespace
