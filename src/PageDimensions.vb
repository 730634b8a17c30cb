Namespace ZallaLor.ValraVo

   ''' <summary>
   ''' Holds the information about the size of a page
   ''' </summary>
   Public Class PageDimensions
      Implements IDisposable

#Region "Variables"
      ''' <summary>
      ''' Position and size fields only. No units or relations between them are enforced here.
      ''' </summary>
      Private _top As Integer
      Private _height As Integer
      Private _width As Integer
      Private _left As Integer
#End Region


#Region "Class Properties"
      Public Property Top() As Integer
         Get
            Return (_top)
         End Get
         Set(ByVal Value As Integer)
            _top = Value
         End Set
      End Property

      Public Property Height() As Integer
         Get
            Return (_height)
         End Get
         Set(ByVal Value As Integer)
            _height = Value
         End Set
      End Property

      Public Property Width() As Integer
         Get
            Return (_width)
         End Get
         Set(ByVal Value As Integer)
            _width = Value
         End Set
      End Property

      Public Property Left() As Integer
         Get
            Return (_left)
         End Get
         Set(ByVal Value As Integer)
            _left = Value
         End Set
      End Property
#End Region

#Region "Interfaces"

#Region "IDisposable Support"
      Private disposedValue As Boolean = False        ' To detect redundant calls

      ' IDisposable
      Protected Overridable Sub Dispose(ByVal disposing As Boolean)
         ' No resources are held. Dispose only marks the object disposed, so calling it has no
         ' effect on the values.
         If Not Me.disposedValue Then
            If disposing Then
            End If
         End If
         Me.disposedValue = True
      End Sub

      ' This code added by Visual Basic to correctly implement the disposable pattern.
      Public Sub Dispose() Implements IDisposable.Dispose
         ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
         Dispose(True)
         GC.SuppressFinalize(Me)
      End Sub
#End Region

#End Region

   End Class
End Namespace
