' Stores MyLabel items in a Collection(Of MyLabel). It adds overloads that stamp each label with a
' position or a key, and a string indexer that finds a label by key. Disposing the collection
' disposes every label and empties the list.
Option Explicit On
Option Strict On

Imports System.ComponentModel
Imports System.Collections.ObjectModel

Namespace ZallaLor.ValraVo
<Serializable()> _
Public Class LabelCollection
    Inherits Collection(Of MyLabel)
    Implements IDisposable

    Private disposedValue As Boolean

    Public Sub New()
    End Sub

    ''' <summary>
    ''' The label gets its position in the list as Index. For example, adding to a collection that
    ''' already holds 3 labels sets Index to 3. A Nothing item throws before the list changes.
    ''' </summary>
    Public Overloads Sub Add(ByVal item As MyLabel)

        If item Is Nothing Then
            Throw New ArgumentNullException("item")
        End If

        MyBase.Add(item)
        item.Index = Me.Count - 1

    End Sub

    ''' <summary>
    ''' This overload stores the key but leaves Index at its current value.
    ''' </summary>
    Public Overloads Sub Add(ByVal item As MyLabel, ByVal key As String)

        If item Is Nothing Then
            Throw New ArgumentNullException("item")
        End If

        MyBase.Add(item)

        item.Key = key

    End Sub

    ''' <summary>
    ''' The search is linear, in insertion order. With duplicate keys, only the first matching label
    ''' is returned. Nothing is returned when no key matches.
    ''' </summary>
    Default Public Overloads ReadOnly Property Item(ByVal key As String) As MyLabel
        Get
            ' Loop thru the collection - match the item
            ' return the item if it is found
            For Each label As MyLabel In Me
                If label.Key = key Then
                    Return label
                End If
            Next
            ' return null if it is not found
            Return Nothing
        End Get
    End Property

    ''' <summary>
    ''' Every label is disposed, which also disposes its font, and the list is then cleared.
    ''' </summary>
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
                For Each element As IDisposable In Me
                    If element IsNot Nothing Then
                        element.Dispose()
                    End If
                Next
                Me.Clear()
            End If
        End If
        Me.disposedValue = True
    End Sub

#Region " IDisposable Support "
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region
End Class
End Namespace
