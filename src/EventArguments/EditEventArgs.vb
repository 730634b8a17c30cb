' Carries the edited property, as a PropertyIdEnumeration value plus its name, to handlers of an
' edit event; both are set through the constructor and stay writable afterwards.
Namespace ZallaLor.ValraVo.EventArguments

Public Class EditEventArgs
    Inherits EventArgs
    Private _propertyId As Enumerations.PropertyIdEnumeration
    Public Property PropertyId() As Enumerations.PropertyIdEnumeration
        Get
            Return _propertyId
        End Get
        Set(ByVal Value As Enumerations.PropertyIdEnumeration)
            _propertyId = Value
        End Set
    End Property

    ''' <summary>
    ''' Starts as an empty string, but the constructor overwrites it with whatever name is passed,
    ''' including Nothing.
    ''' </summary>
    Private _propertyName As String = String.Empty
    Public Property PropertyName() As String
        Get
            Return _propertyName
        End Get
        Set(ByVal Value As String)
            _propertyName = Value
        End Set
    End Property

    Public Sub New(ByVal propertyId As Enumerations.PropertyIdEnumeration, ByVal propertyName As String)
        Me.PropertyId = propertyId
        Me.PropertyName = propertyName
    End Sub

End Class
End Namespace
