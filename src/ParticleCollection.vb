' Holds the positioned elements of a column and draws them to a Graphics surface or to a C1 PDF
' document, filtering each element by its key flags. Both draw methods apply the same three tests,
' and Dispose disposes every element before emptying the list.
Imports System.Drawing.Printing
Imports C1.C1Pdf

Namespace ZallaLor.ValraVo

   Public Class ParticleCollection : Inherits System.Collections.ObjectModel.Collection(Of Particle)
      Implements IDisposable

#Region "Constructors"
      Public Sub New()
      End Sub

#End Region

#Region "Draw Methods"
      Public Sub Draw(ByVal objGraphics As Graphics, ByVal zoom As Single, ByVal leftOffset As Integer, ByVal topOffset As Integer, ByVal objStringFormat As StringFormat, ByVal key As Boolean, ByVal drawToPrinter As Boolean)
         For Each element As Particle In Me
            ' Elements with neither flag are drawn in both modes. The three tests are independent,
            ' but for a given key value no element passes more than one of them, so an element
            ' with both flags set is drawn once in either mode.
            If (Not element.IsShowOnKey And Not element.IsHideOnKey) Then
               element.Draw(objGraphics, zoom, leftOffset, topOffset, objStringFormat, key, drawToPrinter)
            End If
            ' IsShowOnKey elements appear only when the key is drawn, and IsHideOnKey elements
            ' only when it is not.
            If (element.IsShowOnKey And key) Then
               element.Draw(objGraphics, zoom, leftOffset, topOffset, objStringFormat, key, drawToPrinter)
            End If
            If (element.IsHideOnKey And Not key) Then
               element.Draw(objGraphics, zoom, leftOffset, topOffset, objStringFormat, key, drawToPrinter)
            End If
         Next
      End Sub

      Public Sub DrawPdf(ByVal pdf As C1PdfDocument, ByVal key As Boolean, ByVal myStringFormat As StringFormat)
         For Each element As Particle In Me
            If (Not element.IsShowOnKey And Not element.IsHideOnKey) Then
               element.DrawPdf(pdf, key, myStringFormat)
            End If
            ' Same filtering as the Graphics path, so PDF output and screen or printer output
            ' contain the same elements.
            If (element.IsShowOnKey And key) Then
               element.DrawPdf(pdf, key, myStringFormat)
            End If
            If (element.IsHideOnKey And Not key) Then
               element.DrawPdf(pdf, key, myStringFormat)
            End If
         Next
      End Sub
#End Region

#Region "Interfaces"
#Region " IDisposable Support "
      Private disposedValue As Boolean = False        ' To detect redundant calls

      ' IDisposable
      Protected Overridable Sub Dispose(ByVal disposing As Boolean)
         If Not Me.disposedValue Then
            If disposing Then
               For Each element As Particle In Me
                  If Not element Is Nothing Then
                     element.Dispose()
                  End If
               Next
               ' Clearing after disposal leaves no disposed elements in the list.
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
