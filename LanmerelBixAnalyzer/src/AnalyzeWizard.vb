' Keeps the settings and factor choices of one analysis and shapes them for XmlSerializer. The
' target and selected factors are written as Factor.Index numbers, not as Factor objects. On load
' only those numbers are stored. TargetFactor and SelectedFactor then look them up in AllFactor on
' first read and cache the result, so AllFactor has to be assigned before either is read.
' FactorCollection and IntegerCollection are ArrayList subclasses with typed members, and
' FactorCollection can also find a factor by its Index.
Imports Lanmerel.Bixpp.Schema20
Imports System.Xml.Serialization
Imports System.ComponentModel
Imports Lanmerel.Wizard

Public Class AnalyzedData
    Inherits WizardVisitor

#Region "Properties"

    Private bixpp As Lanmerel.Bixpp.Schema20.BIX_pp

    ''' <summary>
    ''' Only this number survives an XML round trip; _targetFactor is rebuilt from it on demand.
    ''' When nothing has set it, it stays 0, so the factor whose Index is 0 is picked.
    ''' </summary>
    Private _targetFactorIndex As Integer
    Private _targetFactor As Factor
    Private _maxReturn As Integer = 50
    Private _maxTerm As Integer = 50
    Private _minReturn As Integer = 1
    Private _currentDayIndices As Integer()
    Private _selectedFactorIndices As Integer()

    ''' <summary>
    ''' Fin and Fout default to 2; the stepwise wizard shows and edits them.
    ''' </summary>
    Private _fin As Double = 2
    Private _fout As Double = 2
    Private _allFactor As FactorCollection
    Private _currentDayFactor As FactorCollection
    Private _selectedFactor As FactorCollection
    Private _maxDays As Integer

    <XmlIgnore()> _
    Public Property BIX_pp() As Lanmerel.Bixpp.Schema20.BIX_pp
        Get
            Return bixpp
        End Get
        Set(ByVal Value As Lanmerel.Bixpp.Schema20.BIX_pp)
            bixpp = Value
        End Set
    End Property

    Public ReadOnly Property MaxDays() As Integer
        Get
            ' Takes the first factor's record count as the day count for every factor. An empty
            ' AllFactor makes Item(0) throw.
            Return AllFactor.Item(0).Record.Count
        End Get
    End Property

    Public Property MaxReturnDays() As Integer
        Get
            Return _maxReturn
        End Get
        Set(ByVal Value As Integer)
            _maxReturn = Value
        End Set
    End Property

    Public Property MaxAverageTerm() As Integer
        Get
            Return _maxTerm
        End Get
        Set(ByVal Value As Integer)
            _maxTerm = Value
        End Set
    End Property

    Public Property MinReturnDays() As Integer
        Get
            Return _minReturn
        End Get
        Set(ByVal Value As Integer)
            _minReturn = Value
        End Set
    End Property

    <XmlIgnore()> _
    Public Property TargetFactor() As Factor
        Get
            ' Without AllFactor there is nothing to resolve against. A failed lookup is not
            ' cached, so the next read tries again.
            If _allFactor Is Nothing Then
                Return Nothing
            Else
                If _targetFactor Is Nothing Then
                    _targetFactor = _allFactor.GetFactorByIndex(_targetFactorIndex)
                End If
                Return _targetFactor
            End If
        End Get
        Set(ByVal Value As Factor)
            ' Assigning Nothing is ignored, which keeps the previous target and index.
            If Value IsNot Nothing Then
                _targetFactor = Value
                _targetFactorIndex = Value.Index
            End If
        End Set
    End Property

    Public Property AllFactor() As FactorCollection
        Get
            Return _allFactor
        End Get
        Set(ByVal Value As FactorCollection)
            _allFactor = Value
        End Set
    End Property

    Public Property Fin() As Double
        Get
            Return _fin
        End Get
        Set(ByVal Value As Double)
            _fin = Value
        End Set
    End Property

    Public Property Fout() As Double
        Get
            Return _fout
        End Get
        Set(ByVal Value As Double)
            _fout = Value
        End Set
    End Property

    <XmlIgnore()> _
    Public Property SelectedFactor() As FactorCollection
        Get
            ' Built once from the stored indices and then cached. Indices with no match are
            ' dropped. For example, indices {3, 7} against factors with Index 3 and 5 give a
            ' one-item collection, and SelectedFactorIndices then writes {3}.
            If _selectedFactor Is Nothing Then
                If _selectedFactorIndices Is Nothing Then
                    Return Nothing
                Else
                    _selectedFactor = New FactorCollection()
                    Dim factor As Factor
                    For Each index As Integer In _selectedFactorIndices
                        factor = _allFactor.GetFactorByIndex(index)
                        If factor IsNot Nothing Then
                            _selectedFactor.Add(factor)
                        End If
                    Next
                End If
            End If
            Return _selectedFactor
        End Get
        Set(ByVal Value As FactorCollection)
            ' Once a collection is set, SelectedFactorIndices is derived from it rather than from
            ' the stored indices.
            _selectedFactor = Value
        End Set
    End Property

    ''' <summary>
    ''' XML form of TargetFactor. Reading TargetFactor here resolves an index loaded from XML, so
    ''' a loaded target is written back. With no target the element is left out.
    ''' </summary>
    <XmlElement(ElementName:="TargetFactor")> _
    <EditorBrowsable(ComponentModel.EditorBrowsableState.Never)> _
    Public Property TargetFactorIndex() As TargetFactor
        Get
            If TargetFactor Is Nothing Then
                Return Nothing
            Else
                Dim tf As New TargetFactor()
                tf.Index = TargetFactor.Index
                Return tf
            End If
        End Get
        Set(ByVal Value As TargetFactor)
            _targetFactorIndex = Value.Index
        End Set
    End Property

    <XmlArray(ElementName:="SelectedFactor")> _
    <XmlArrayItem(ElementName:="Index", Type:=GetType(Integer))> _
    <EditorBrowsable(ComponentModel.EditorBrowsableState.Advanced)> _
    Public Property SelectedFactorIndices() As Integer()
        Get
            ' Until SelectedFactor is read, the indices loaded from XML are written back as they are.
            If _selectedFactor Is Nothing Then
                Return _selectedFactorIndices
            Else
                ' The upper bound is Count - 1, so an empty selection gives a zero-length array
                ' rather than Nothing.
                Dim indices(_selectedFactor.Count - 1) As Integer
                For i As Integer = 0 To indices.Length - 1
                    indices(i) = _selectedFactor.Item(i).Index
                Next
                Return indices
            End If
        End Get
        Set(ByVal Value As Integer())
            _selectedFactorIndices = Value
        End Set
    End Property

#End Region

End Class

''' <summary>
''' Holds only the index, so XmlSerializer writes the target as a TargetFactor element with an Index
''' child.
''' </summary>
<EditorBrowsable(ComponentModel.EditorBrowsableState.Never)> _
Public NotInheritable Class TargetFactor
    Public Index As Integer
End Class

Public NotInheritable Class CurrentDayFactor
    Public Index As Integer
End Class

<Serializable(), EditorBrowsable(ComponentModel.EditorBrowsableState.Always)> _
Public Class IntegerCollection
    Inherits ArrayList

    ''' <summary>
    ''' Unlike ArrayList.Add, returns the value added, not its position. The Integer is boxed into
    ''' the list.
    ''' </summary>
    Public Shadows Function Add(ByVal obj As Integer) As Integer
        MyBase.Add(obj)
        Return obj
    End Function

    ''' <summary>
    ''' Appends 0 and returns 0.
    ''' </summary>
    Public Shadows Function Add() As Integer
        Return Add(New Integer)
    End Function

    Public Shadows Sub Insert(ByVal index As Integer, ByVal obj As Integer)
        MyBase.Insert(index, obj)
    End Sub

    Public Shadows Sub Remove(ByVal obj As Integer)
        ' ArrayList.Remove takes out only the first item equal to the value.
        MyBase.Remove(obj)
    End Sub

    Default Public Shadows Property Item(ByVal index As Integer) As Integer
        Get
            ' Shadows hides the base members only through this type; items added through an
            ' ArrayList reference that are not Integer make this unboxing throw
            ' InvalidCastException.
            Return DirectCast(MyBase.Item(index), Integer)
        End Get
        Set(ByVal value As Integer)
            MyBase.Item(index) = value
        End Set
    End Property
End Class

<Serializable(), EditorBrowsable(ComponentModel.EditorBrowsableState.Always)> _
Public Class FactorCollection
    Inherits ArrayList

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Copies the given collection's items in order, without checking that they are Factor objects.
    ''' </summary>
    Public Sub New(ByVal factors As ICollection)
        Me.New()
        MyBase.AddRange(factors)
    End Sub

    ''' <summary>
    ''' Returns the same factor so that a caller can add and use it in one expression.
    ''' </summary>
    Public Shadows Function Add(ByVal obj As Factor) As Factor
        MyBase.Add(obj)
        Return obj
    End Function

    Public Shadows Function Add() As Factor
        Return Add(New Factor)
    End Function

    Public Shadows Sub Insert(ByVal index As Integer, ByVal obj As Factor)
        MyBase.Insert(index, obj)
    End Sub

    Public Shadows Sub Remove(ByVal obj As Factor)
        MyBase.Remove(obj)
    End Sub

    Default Public Shadows Property Item(ByVal index As Integer) As Factor
        Get
            Return DirectCast(MyBase.Item(index), Factor)
        End Get
        Set(ByVal value As Factor)
            MyBase.Item(index) = value
        End Set
    End Property

    ''' <summary>
    ''' Linear scan by Factor.Index. With duplicate indices the first match wins, and Nothing means
    ''' no match.
    ''' </summary>
    Public Function GetFactorByIndex(ByVal index As Integer) As Factor
        For Each f As Factor In Me
            If f.Index = index Then
                Return f
            End If
        Next
        Return Nothing
    End Function

End Class
