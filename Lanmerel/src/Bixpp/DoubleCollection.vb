Namespace Bixpp
''' <summary>
''' A strongly typed list of Double. The members are Overridable so that a subclass such as
''' InterpolationCollection can keep other objects in List and still be used as a list of Double.
''' </summary>
Public Class DoubleCollection
    Inherits CollectionBase

    Public Overridable Function Add(ByVal value As Double) As Integer
        Return List.Add(value)
    End Function

    Public Overridable Function IndexOf(ByVal value As Double) As Integer
        Return List.IndexOf(value)
    End Function

    Public Overridable Sub Insert(ByVal index As Integer, ByVal value As Double)
        List.Insert(index, value)
    End Sub

    ''' <summary>
    ''' Removes the first equal value; nothing happens when there is none.
    ''' </summary>
    Public Overridable Sub Remove(ByVal value As Double)
        Dim index As Integer = IndexOf(value)
        If index >= 0 Then List.RemoveAt(index)
    End Sub

    Public Overridable Function Contains(ByVal value As Double) As Boolean
        Return IndexOf(value) >= 0
    End Function

    Default Public Overridable Property Item(ByVal index As Integer) As Double
        Get
            Return CDbl(List(index))
        End Get
        Set(ByVal Value As Double)
            List(index) = Value
        End Set
    End Property

    ''' <summary>
    ''' A new collection holding copies of count values from index on.
    ''' </summary>
    Public Overridable Function GetRange(ByVal index As Integer, ByVal count As Integer) As DoubleCollection
        Dim range As New DoubleCollection
        For i As Integer = index To index + count - 1
            range.Add(Me.Item(i))
        Next i
        Return range
    End Function

    Public Function ToArray() As Double()
        Dim result(Count - 1) As Double
        For i As Integer = 0 To Count - 1
            result(i) = Me.Item(i)
        Next i
        Return result
    End Function

    ''' <summary>
    ''' Only Double values may enter List.
    ''' </summary>
    Protected Overrides Sub OnValidate(ByVal value As Object)
        If Not TypeOf value Is Double Then
            Throw New ArgumentException("value must be of type Double.", "value")
        End If
    End Sub
End Class
End Namespace
