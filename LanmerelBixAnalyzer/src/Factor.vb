' Holds one analyzed data item: its metadata, its values laid out by day, and the analysis results
' (return days, average term, correlation sign, maximum R², R matrix and an averaged R² array).
' The two-argument constructor builds the day-indexed record from a BIX_pp record set, while the
' parameterless one lets XmlSerializer create instances under a DataItem element. The R matrix is
' kept out of the XML and travels as the R2Rows text lines instead, whose getter and setter
' convert it in both directions.
Imports Lanmerel.Bixpp.Schema20
Imports Lanmerel.Collections

Imports System.Xml.Serialization

<XmlRoot(elementname:="DataItem")>
Public Class Factor

    Private bixpp As BIX_pp

    Private _dataItem As DataItem

    Private _record As DataArray

    Private _maxR2Average As DataArray

    Private _returnDays As Integer
    Private _averageTerm As Integer

    Private _isPositiveCorrelation As Boolean

    Private _maxR2 As Double
    Private _rMatrix As Double(,)

    Private _useCurrentDay As Boolean = False

    Public Sub New()
        MyBase.New()
    End Sub

    Public Sub New(ByVal bixpp As BIX_pp, ByVal dataItem As DataItem)
        Me.New()

        Me.bixpp = bixpp
        _dataItem = dataItem

        If IsNothing(bixpp) Or IsNothing(dataItem) Then

        Else

            ' Index must be set first, because the fill loop below matches items against it.
            Me.Index = CInt(dataItem.Index)

            Me.Name = dataItem.Name
            Me.Unit = dataItem.Unit
            Me.Comment = dataItem.Comment

            ' This assumes RecordSet has at least one record. If the last record has Days 12.7,
            ' the start value is Int(12.7) + 1 = 13, then it is raised to one past any integer day
            ' that would not fit.
            Dim days As Integer = CType(Int(bixpp.RecordSet(bixpp.RecordSet.Count - 1).Days + 1), Integer)

            Dim r As Record
            For Each r In bixpp.RecordSet
                If Int(r.Days) >= days Then
                    days = CInt(Int(r.Days)) + 1
                End If
            Next

            ' There is one slot per integer day from 0 up to the largest day, so the record can be
            ' indexed directly by day number.
            Me._record = New DataArray(days)

            Dim rs As RecordSet = bixpp.RecordSet

            Dim day, item As Integer

            For day = 0 To rs.Count - 1

                ' Fractional days are truncated. Two records in the same integer day, such as 4.2
                ' and 4.8, write the same slot, and the later one wins.
                Dim i As Integer = CInt(Int(rs.Item(day).Days))

                For item = 0 To rs.Item(day).ItemCollection.Count - 1

                    ' Only the first item carrying this factor's Index in each record is taken. A
                    ' record without one leaves that day's slot untouched.
                    If rs.Item(day).ItemCollection.Item(item).Index = Me.Index Then

                        Me._record.Item(i) = rs.Item(day).ItemCollection.Item(item).Value2
                        Exit For

                    End If

                Next
            Next

            rs = Nothing

        End If

    End Sub


    Public Property Index() As Integer

    Public Property Record() As DataArray
        Get
            Return _record
        End Get
        Set(ByVal Value As DataArray)
            _record = Value
        End Set
    End Property

    Public Property Name() As String
    Public Property Unit() As String
    Public Property Comment() As String


    Public Overrides Function ToString() As String
        Return Me.Name
    End Function

    Public Property ReturnDays() As Integer
        Get
            Return _returnDays
        End Get
        Set(ByVal Value As Integer)
            _returnDays = Value
        End Set
    End Property

    Public Property AverageTerm() As Integer
        Get
            Return _averageTerm
        End Get
        Set(ByVal Value As Integer)
            _averageTerm = Value
        End Set
    End Property

    Public Property IsPositiveCorrelation() As Boolean
        Get
            Return _isPositiveCorrelation
        End Get
        Set(ByVal Value As Boolean)
            _isPositiveCorrelation = Value
        End Set
    End Property

    Public Property MaxR2() As Double
        Get
            Return _maxR2
        End Get
        Set(ByVal Value As Double)
            _maxR2 = Value
        End Set
    End Property

    ''' <summary>
    ''' XmlSerializer cannot write a two-dimensional array, so this property is ignored and R2Rows
    ''' carries the data instead.
    ''' </summary>
    <XmlIgnore()> _
    Public Property RMatrix() As Double(,)
        Get
            Return _rMatrix
        End Get
        Set(ByVal Value As Double(,))
            _rMatrix = Value
        End Set
    End Property

    Public Property MaxR2Average() As DataArray
        Get
            Return _maxR2Average
        End Get
        Set(ByVal Value As DataArray)
            _maxR2Average = Value
        End Set
    End Property


    Public Property UseCurrentDay() As Boolean
        Get
            Return _useCurrentDay
        End Get
        Set(ByVal Value As Boolean)
            _useCurrentDay = Value
        End Set
    End Property

    ''' <summary>
    ''' Text form of RMatrix for XML, with one string per row, values separated by single spaces and
    ''' NaN written as "*". For example, {{0.5, NaN}, {0.25, 1}} becomes "0.5 *" and "0.25 1".
    ''' </summary>
    <XmlArray(elementname:="RMatrix")> _
    <XmlArrayItem(elementname:="R", type:=GetType(String))> _
    <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never)> _
    Public Property R2Rows() As String()
        Get
            Try
                If IsNothing(Me._rMatrix) Then
                    Return Nothing
                End If
                Dim i, j As Integer

                Dim temp(Me._rMatrix.GetLength(0) - 1) As String
                ' One row buffer is reused, and Join copies it into a new string before the next
                ' row overwrites it.
                Dim temp2(Me._rMatrix.GetLength(1) - 1) As String

                For i = 0 To Me._rMatrix.GetLength(0) - 1
                    For j = 0 To Me._rMatrix.GetLength(1) - 1
                        If Double.IsNaN(Me._rMatrix(i, j)) Then
                            temp2(j) = "*"
                        Else
                            temp2(j) = CStr(Me._rMatrix(i, j))
                        End If
                    Next
                    temp(i) = Join(temp2, " ")
                Next
                Return temp
            Catch ex As Exception
                Return Nothing
            End Try

        End Get
        Set(ByVal Value As String())
            Try
                ' An empty array keeps the current matrix. A Nothing array throws here and reaches
                ' the Catch, which clears the matrix.
                If Value.Length = 0 Then
                    Return
                End If
                Dim temp() As String
                Dim i, j, rowCount, columnCount As Integer

                ' The first row fixes the column count. Later rows with fewer values throw and
                ' clear the matrix, and extra values are ignored.
                temp = Split(Value(0), " ")
                rowCount = Value.Length
                columnCount = temp.Length
                Me._rMatrix = New Double(rowCount - 1, columnCount - 1) {}

                For j = 0 To rowCount - 1
                    temp = Split(Value(j), " ")
                    For i = 0 To columnCount - 1
                        If temp(i).Equals("*") Then
                            Me._rMatrix(j, i) = Double.NaN
                        Else
                            ' CStr in the getter and Double.Parse here both follow the current
                            ' culture, so the text reads back only under the same culture
                            ' settings.
                            Me._rMatrix(j, i) = Double.Parse(temp(i))
                        End If
                    Next
                Next

            Catch ex As Exception
                ' Any parse or shape failure leaves no partial matrix behind.
                Me._rMatrix = Nothing
            End Try
        End Set
    End Property

End Class
