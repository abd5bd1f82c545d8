Imports Lanmerel.BixAnalyzer
Imports Lanmerel.Collections

Public Class FactorSelectionTests
    ''' <summary>Factor 1 is the target; each factor's averaged series is one column.</summary>
    Private Shared Function Select_(ByVal names As String(), ByVal columns As Double()()) As String()
        Dim data As New AnalyzedData()
        data.AllFactor = New FactorCollection()
        For i As Integer = 0 To names.Length - 1
            Dim f As New Factor()
            f.Index = i + 1
            f.Name = names(i)
            f.MaxR2Average = New DataArray(columns(i))
            data.AllFactor.Add(f)
        Next
        ' The first name becomes the target; the others are the candidates.
        data.TargetFactor = data.AllFactor(0)
        Dim selected As New List(Of String)
        For Each f As Factor In PeriodSearchTests.Execute(New StepwizeWizard.StepwizeExecutor(data)).SelectedFactor
            selected.Add(f.Name)
        Next
        selected.Sort()
        Return selected.ToArray()
    End Function

    Private Shared Function Columns(ByVal count As Integer, ByVal rows As Integer, ByVal seed As Integer) As Double()()
        ' A fixed seed gives the same columns on every run, each value in the range 0 to 10.
        Dim random As New Random(seed)
        Dim result(count - 1)() As Double
        For c As Integer = 0 To count - 1
            result(c) = New Double(rows - 1) {}
            For r As Integer = 0 To rows - 1
                result(c)(r) = random.NextDouble() * 10
            Next
        Next
        Return result
    End Function

    <Fact>
    Public Sub SelectsTheFactorsThatExplainTheTarget()
        Dim x As Double()() = Columns(4, 30, 3)
        For r As Integer = 0 To 29
            ' T = 2A + B plus a hundredth of its own random value, so A and B explain T and C does
            ' not.
            x(0)(r) = 2 * x(1)(r) + x(2)(r) + 0.01 * x(0)(r)
        Next
        Assert.Equal(New String() {"A", "B"}, Select_(New String() {"T", "A", "B", "C"}, x))
    End Sub

    <Fact>
    Public Sub AFactorRemovedAfterEntryIsNotListed()
        ' S = A + B + noise enters first; once A and B are in, S adds nothing and is removed.
        Dim x As Double()() = Columns(4, 30, 4)
        For r As Integer = 0 To 29
            x(3)(r) = x(1)(r) + x(2)(r) + x(3)(r)
            ' T is built from A, B and a hundredth of its own random value, never from S.
            x(0)(r) = x(1)(r) + x(2)(r) + 0.01 * x(0)(r)
        Next
        Assert.Equal(New String() {"A", "B"}, Select_(New String() {"T", "A", "B", "S"}, x))
    End Sub
End Class
