Namespace ZallaLor.ValraVo

   ''' <summary>
   ''' Labels in add order. Indexes and keys are assigned only by the Add overloads here.
   ''' </summary>
   <Serializable()> _
   Public Class MyRichLabelCollection : Inherits System.Collections.ObjectModel.Collection(Of MyRichLabel)
      Implements IDisposable

#Region "Constructors"
      Public Sub New()
      End Sub
#End Region

#Region "Add Methods"
      ''' <summary>
      ''' Index is the position at the time of adding. Removing or inserting through base members
      ''' does not renumber the others.
      ''' </summary>
      Public Overloads Sub Add(ByVal item As MyRichLabel)
         If item Is Nothing Then
            Throw New ArgumentNullException("item")
         Else
            MyBase.Add(item)
            item.Index = Me.Count - 1
         End If
      End Sub

      ''' <summary>
      ''' This overload sets Key but not Index. Keys are not checked for uniqueness.
      ''' </summary>
      Public Overloads Sub Add(ByVal item As MyRichLabel, ByVal key As String)
         If item Is Nothing Then
            Throw New ArgumentNullException("item")
         Else
            MyBase.Add(item)
            item.Key = key
         End If
      End Sub
#End Region

#Region "Properties"
      ''' <summary>
      ''' Returns a MyRichLabel for the specified key.
      ''' </summary>
      ''' <value></value>
      ''' <returns></returns>
      ''' <remarks></remarks>
      Default Public Overloads ReadOnly Property Item(ByVal key As String) As MyRichLabel
         Get
            ' Linear search returning the first match. Returns Nothing when no label has the key.
            For Each e As MyRichLabel In Me
               If (e.Key = key) Then
                  Return e
               End If
            Next
            Return Nothing
         End Get
      End Property
#End Region

#Region "Interfaces"
#Region "IDisposable Support"
      Private disposedValue As Boolean = False        ' To detect redundant calls

      ' IDisposable
      Protected Overridable Sub Dispose(ByVal disposing As Boolean)
         ' Disposes every label, then empties the collection. disposedValue stops a second call
         ' from repeating this.
         If Not Me.disposedValue Then
            If disposing Then
               For Each item As MyRichLabel In Me
                  If Not item Is Nothing Then
                     item.Dispose()
                  End If
               Next
               Clear()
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
