' Base type for the laid-out pieces of a document. Each element owns an optional number label,
' keyed collections of plain and rich labels, and a picture. A derived constructor measures these
' into Height. A derived SetLocation later places them on a PageColumn. Dispose releases all of
' these owned parts once.
Namespace ZallaLor.ValraVo

    Public MustInherit Class DocElement
        Implements IDisposable

#Region " Properties "

        Public Property NumberLabel() As MyLabel
        ''' <summary>
        ''' Read-only, but derived constructors fill it under string keys such as "answer",
        ''' "leftcolumn" or "index", and later look parts up by the same key.
        ''' </summary>
        Public ReadOnly Property Labels() As LabelCollection
        Public ReadOnly Property RichLabels() As MyRichLabelCollection
        Public Property Picture() As Picture
        Public Property Index() As Integer
        Public Property Key() As String
        ''' <summary>
        ''' Derived constructors add to Height before placement, so layout can compare it with a
        ''' column's SpaceRemaining to decide on a column break.
        ''' </summary>
        Public Property Height() As Integer
        ''' <summary>
        ''' The two-column true/false layout sets 1 for the left half and 2 for the right half;
        ''' other code paths leave it at 0.
        ''' </summary>
        Public Property ColumnIndex() As Integer

#End Region

#Region " Constructor "

        Protected Sub New()
            MyBase.New()
            Me._labels = New LabelCollection
            Me._richLabels = New MyRichLabelCollection
            Me._picture = New Picture
            ' Key starts as an empty string, not Nothing, so string comparisons on it need no null
            ' check.
            Me.Key = String.Empty
        End Sub

#End Region

#Region " Weirdness "

        Private disposedValue As Boolean = False    ' To detect redundant calls

        ' IDisposable
        Protected Overridable Sub Dispose(ByVal disposing As Boolean)
            If Not Me.disposedValue Then
                If disposing Then
                    If Me.NumberLabel IsNot Nothing Then
                        Me.NumberLabel.Dispose()
                    End If
                    If Me._labels IsNot Nothing Then
                        Me._labels.Dispose()
                    End If
                    If Me._richLabels IsNot Nothing Then
                        Me._richLabels.Dispose()
                    End If
                    If Me._picture IsNot Nothing Then
                        Me._picture.Dispose()
                    End If
                End If
            End If
            ' The flag is set even when disposing is False, so any later call skips all release
            ' work.
            Me.disposedValue = True
        End Sub

        ' IDisposable
        Public Sub Dispose() Implements IDisposable.Dispose
            ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
            Dispose(True)
            GC.SuppressFinalize(Me)
        End Sub

#End Region

#Region " SetLocation "

        ''' <summary>
        ''' Both overloads do nothing in the base. The PageColumn overload returns Nothing, so
        ''' callers that use its result rely on a derived override.
        ''' </summary>
        Public Overridable Sub SetLocation(ByVal left As Integer, ByVal top As Integer)
        End Sub

        Public Overridable Function SetLocation(ByVal column As PageColumn) As PageColumn
            Return Nothing
        End Function

#End Region

    End Class

End Namespace
