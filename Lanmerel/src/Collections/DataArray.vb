' Holds a fixed number of doubles with a separate presence flag for each slot, so a slot can be
' missing without any sentinel being stored in it. Reads of missing slots, ToArray and the XML
' text substitute MissingDataValue or an asterisk. Writes of NaN or of the missing value leave a
' slot untouched.
Namespace Collections
Public Class DataArray
#Region "constructor"

    Public Sub New()
        ' _count is still 0 here, so this creates empty arrays and Count is 0.
        Clear()
    End Sub

    Public Sub New(ByVal count As Integer)
        Me.New()
        Me.Clear(count)
    End Sub
    
    Public Sub New(ByVal DoubleArray() As Double)
        ' Copies through the indexer, so NaN entries stay missing, e.g. {1, NaN, 3} gives Count 3
        ' with slot 1 absent.
        Me.New(DoubleArray.Length)
        For i As Integer = 0 To Me.Count - 1
            Me(i) = DoubleArray(i)
        Next
    End Sub
#End Region

#Region "missing data value"

    ' Introduced missing data value that are never included in the _values.
    ' e.g double.NaN, MaxValue, MinValue etc.

    Private _missingDataValue As Double = Double.NaN
    <Xml.Serialization.XmlIgnore()> _
    Public Property MissingDataValue() As Double
        Get
            Return _missingDataValue
        End Get
        Set(ByVal Value As Double)
            _missingDataValue = Value
        End Set
    End Property
#End Region

#Region "Clear etc"
    Private _count As Integer
    Public Sub Clear()
        Clear(_count)
    End Sub
    Public Sub Clear(ByVal count As Integer)
        _count = count
        ' ReDim without Preserve discards every value and flag; a count of 0 gives empty arrays.
        ReDim values(_count - 1)
        ReDim dataExistences(_count - 1)
    End Sub
#End Region

#Region "Value property"
    Default Public Property Item(ByVal index As Integer) As Double
        Get
            If dataExistences(index) Then
                Return values(index)
            Else
                Return _missingDataValue
            End If
        End Get
        Set(ByVal Value As Double)
            ' The IsNaN test is needed because NaN never equals itself, so with the default NaN
            ' missing value the first test alone would let NaN through. Such writes are ignored
            ' without clearing an existing value; set DataExisted to False to mark a slot missing.
            If Value = MissingDataValue Or Double.IsNaN(Value) Then
                Exit Property
            End If
            values(index) = Value
            dataExistences(index) = True
        End Set
    End Property

    Dim values() As Double
    Dim dataExistences() As Boolean

    Public Property DataExisted(ByVal index As Integer) As Boolean
        Get
            Return dataExistences(index)
        End Get
        Set(ByVal Value As Boolean)
            ' Setting True on a slot that was never written exposes the array's default value of
            ' 0.
            dataExistences(index) = Value
        End Set
    End Property

    Public ReadOnly Property Count() As Integer
        Get
            Return _count
        End Get
    End Property
#End Region

#Region "To array"
    Public Function ToArray() As Double()
        Dim result(Count - 1) As Double
        For i As Integer = 0 To Count - 1
            If dataExistences(i) Then
                result(i) = values(i)
            Else
                result(i) = _missingDataValue
            End If
        Next
        Return result
    End Function
#End Region

#Region "Serialization"
    '' Value should be saved <Value>* *</value>
    <Xml.Serialization.XmlElement(Elementname:="Value"), ComponentModel.EditorBrowsable(ComponentModel.EditorBrowsableState.Never)> _
    Public Property SerializedString() As String
        Get
            Dim entries(Count - 1) As String
            For i As Integer = 0 To Count - 1
                If dataExistences(i) Then
                    ' Numbers are formatted with the current culture, so {1.5, missing, 3} gives
                    ' "1.5 * 3".
                    entries(i) = CType(values(i), String)
                Else
                    entries(i) = "*"
                End If
            Next
            Return Join(entries)
        End Get
        Set(ByVal Value As String)
            ' Entries are separated by spaces, and "*" leaves its slot missing. Example:
            ' "1.5 * 3" gives Count 3 with slot 1 missing; "" or Nothing gives Count 0.
            Dim stringarray() As String = If(Value, "").Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
            Clear(stringarray.Length)
            For i As Integer = 0 To stringarray.Length - 1
                ' A star keeps the missing flag that Clear has just reset.
                If stringarray(i).Equals("*") Then
                Else
                    Me(i) = Double.Parse(stringarray(i))
                End If
            Next
        End Set
    End Property

#End Region

End Class
End Namespace
