Imports System.Drawing.Printing
Imports C1.C1Pdf

Namespace ZallaLor.ValraVo

   ''' <summary>
   ''' Base for anything placed in a column. With neither key flag set, an element is always drawn.
   ''' IsShowOnKey draws it only on the key, and IsHideOnKey only off the key.
   ''' </summary>
   Public MustInherit Class Particle : Implements IDisposable
#Region "Variables"
      Private _isShowOnKey As Boolean
      Private _isHideOnKey As Boolean
#End Region

#Region "Constructors"
      Public Sub New()
         '  The base constructor does not do anything
      End Sub
#End Region

#Region "Draw Methods"
      ''' <summary>
      ''' Every particle must draw to screen and printer. DrawPdf does nothing by default, so a
      ''' subclass that does not override it is missing from the PDF.
      ''' </summary>
      Public MustOverride Overloads Sub Draw(ByVal myGraphics As Graphics, ByVal zoom As Single, ByVal leftOffset As Integer, ByVal topOffset As Integer, ByVal objStringFormat As StringFormat, ByVal key As Boolean, ByVal drawToPrinter As Boolean)

      'changed to public for C1Pdf version 2002 SP2 Build 2002.7.753
      Public Overridable Sub DrawPdf(ByVal pdf As C1PdfDocument, ByVal key As Boolean, ByVal objStringFormat As StringFormat)
      End Sub
#End Region

#Region "Others"
      Public Property IsShowOnKey() As Boolean
         Get
            Return (_isShowOnKey)
         End Get
         Set(ByVal Value As Boolean)
            _isShowOnKey = Value
         End Set
      End Property

      Public Property IsHideOnKey() As Boolean
         Get
            Return (_isHideOnKey)
         End Get
         Set(ByVal Value As Boolean)
            _isHideOnKey = Value
         End Set
      End Property
#End Region

#Region "Interfaces"
#Region "IDisposable Support"
      Private disposedValue As Boolean = False        ' To detect redundant calls

      ' IDisposable
      Protected Overridable Sub Dispose(ByVal disposing As Boolean)
         ' The base holds nothing to release. Subclasses such as Picture keep their own
         ' disposedValue.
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
