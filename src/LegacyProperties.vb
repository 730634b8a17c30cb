Imports System.Collections.ObjectModel

Namespace ZallaLor.ValraVo

    ''' <summary>
    ''' The answer sheet fonts and colors read from a legacy (version 2) test, held until they are
    ''' applied to the imported items.
    ''' </summary>
    Public Class LegacyAnswerSheetProperties
        Implements IDisposable

        Public Property TextFont As Font
        Public Property TextColor As Color
        Public Property SectionTitleFont As Font
        Public Property SectionTitleColor As Color

#Region " IDisposable Support "
        Private disposedValue As Boolean ' To detect redundant calls

        Protected Overridable Sub Dispose(ByVal disposing As Boolean)
            If Not Me.disposedValue AndAlso disposing Then
                If TextFont IsNot Nothing Then TextFont.Dispose()
                If SectionTitleFont IsNot Nothing Then SectionTitleFont.Dispose()
            End If
            Me.disposedValue = True
        End Sub

        ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
        Public Sub Dispose() Implements IDisposable.Dispose
            Dispose(True)
            GC.SuppressFinalize(Me)
        End Sub
#End Region

    End Class

    ''' <summary>
    ''' One setting of a legacy test: the name, type and value attributes of its element.
    ''' </summary>
    Public Class LegacyPropertyItem

        Public Property PropertyName As String = String.Empty
        Public Property PropertyType As String = String.Empty
        Public Property PropertyValue As String = String.Empty

    End Class

    ''' <summary>
    ''' The settings of one section of a legacy test, in file order.
    ''' </summary>
    Public Class LegacyPropertyCollection
        Inherits Collection(Of LegacyPropertyItem)
    End Class

End Namespace
