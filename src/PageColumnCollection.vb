Namespace ZallaLor.ValraVo

   ''' <summary>
   ''' 
   ''' </summary>
   ''' <remarks>We use a collection instead of an array because we do not know reliably ahead of time
   ''' how many pages will be created.</remarks>
   Public Class PageColumnCollection : Inherits System.Collections.ObjectModel.Collection(Of PageColumn)
      Implements IDisposable

#Region "Variables"
      ''' <summary>
      ''' Cursor for AcquireNextColumn. It starts at 0 and is not reset by Add or Clear.
      ''' </summary>
      Private myIndex As Integer
#End Region

#Region "Constructors"
      Public Sub New()
      End Sub
#End Region

#Region "Methods"
      ''' <summary>
      ''' Hands out columns in add order. Past the end it returns Nothing but still advances.
      ''' </summary>
      Public Function AcquireNextColumn() As PageColumn
         Dim theReturn As PageColumn = Nothing
         If myIndex <= Me.Items.Count - 1 Then
            theReturn = Items(myIndex)
         End If
         myIndex += 1
         Return theReturn
      End Function

      ''' <summary>
      ''' Index becomes the position in this collection. Wrap logic compares it with
      ''' NumberOfColumns.
      ''' </summary>
      Public Overloads Sub Add(ByVal item As PageColumn)
         If item Is Nothing Then
            Throw New ArgumentNullException("item")
         Else
            MyBase.Add(item)
            item.Index = Me.Count - 1
         End If
      End Sub
#End Region

#Region "Interfaces"
#Region "IDisposable Support"
      Private disposedValue As Boolean = False        ' To detect redundant calls

      ' IDisposable
      Protected Overridable Sub Dispose(ByVal disposing As Boolean)
         ' Disposes every column and its particles, then empties the collection.
         If Not Me.disposedValue Then
            If disposing Then
               For Each column As PageColumn In Me
                  If Not column Is Nothing Then
                     column.Dispose()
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
