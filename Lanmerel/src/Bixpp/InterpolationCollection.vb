' Stores each Double as an InterpolationData item, so every position keeps a measured value, a
' working value and flags. Adds, inserts, lookups and removals work on the working value and match
' by exact equality. OnValidate stops any other object type from being stored. DataExisted exposes
' the per-item flag that the Double indexer cannot.
Namespace Bixpp
Public Class InterpolationCollection
    Inherits DoubleCollection

    Private _interpolationAlgorithm As InterpolationAlgorithm

    Public Sub New()
    End Sub

    Public Overrides Function Add(ByVal value As Double) As Integer
        ' DoubleCollectionの機能上再設定．
        Return List.Add(New InterpolationData(value))
    End Function

    ''' <summary>
    ''' Appends a placeholder with DataExisted False and value 0.0, marking a position with no
    ''' measurement.
    ''' </summary>
    Public Overloads Function Add() As Integer
        Return List.Add(New InterpolationData)
    End Function

    ''' <summary>
    ''' Linear scan that returns the first index whose working value equals value exactly, so with
    ''' duplicates the earliest wins.
    ''' </summary>
    Public Overrides Function IndexOf(ByVal value As Double) As Integer
        Dim i As Integer
        For i = 0 To List.Count - 1
            If (CType(List(i), InterpolationData).Value = value) Then
                Return i
            End If
        Next i
        ' 該当するデータがない．
        Return -1
    End Function

    Public Overrides Sub Insert(ByVal index As Integer, ByVal value As Double)
        List.Insert(index, New InterpolationData(value))
    End Sub

    ''' <summary>
    ''' Removes only the first match and does nothing when no item has that value.
    ''' </summary>
    Public Overrides Sub Remove(ByVal value As Double)
        Dim i As Integer
        For i = 0 To List.Count - 1
            If (CType(List(i), InterpolationData).Value = value) Then
                List.RemoveAt(i)
                Exit Sub
            End If
        Next i
    End Sub

    Public Overrides Function Contains(ByVal value As Double) As Boolean
        Return IndexOf(value) >= 0
    End Function

    Default Public Overrides Property Item(ByVal index As Integer) As Double
        Get
            Return CType(List(index), InterpolationData).Value
        End Get
        Set(ByVal Value As Double)
            ' Changes only the working value; the measured value stays, so the item's Clear can
            ' restore it.
            CType(List(index), InterpolationData).Value = Value
        End Set
    End Property

    Public Property DataExisted(ByVal index As Integer) As Boolean
        Get
            Return CType(List(index), InterpolationData).DataExisted
        End Get
        Set(ByVal Value As Boolean)
            CType(List(index), InterpolationData).DataExisted = Value
        End Set
    End Property

    Protected Overrides Sub OnValidate(ByVal value As Object)
        ' The type comparison is exact, so a subclass of InterpolationData is rejected too.
        If value.GetType IsNot System.Type.GetType("Lanmerel.Bixpp.InterpolationData") Then
            Throw New ArgumentException("value must be of type InterpolationData.", "value")
        End If
    End Sub

    Public Overrides Function GetRange(ByVal index As Integer, ByVal count As Integer) As DoubleCollection
        Dim range As DoubleCollection = New InterpolationCollection

        Dim i As Integer
        For i = index To (index + count - 1)
            ' Re-adding through Add(Double) rebuilds each item as measured: an interpolated entry
            ' at 2.5 is copied with DataExisted True, Interpolated False and measured value 2.5.
            range.Add(Me.Item(i))
        Next i

        Return range
    End Function

End Class
End Namespace
