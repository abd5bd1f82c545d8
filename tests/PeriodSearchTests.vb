Imports Lanmerel.BixAnalyzer
Imports Lanmerel.Bixpp
Imports Lanmerel.Bixpp.Schema20
Imports Lanmerel.Collections

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class PeriodSearchTests
    ''' <summary>Factors built from the test file as EODWizard2 builds them: Target(t) = mean of Rain(t-4), Rain(t-3).</summary>
    Friend Shared Function LoadFactors() As AnalyzedData
        Dim data As New AnalyzedData()
        ' Opens factors.bixpp.xml and makes one Factor for each data item, in the file's order.
        data.BIX_pp = New BixppOpener().Open(BixppOpenerTests.DataFile("factors.bixpp.xml"))
        data.AllFactor = New FactorCollection()
        For Each item As DataItem In data.BIX_pp.RecordingDefinition.DataItemCollection
            data.AllFactor.Add(New Factor(data.BIX_pp, item))
        Next
        Return data
    End Function

    Friend Shared Function RunEod(ByVal data As AnalyzedData) As AnalyzedData
        ' Factor 1 is the target; the lag and term searches both go up to 6.
        data.TargetFactor = data.AllFactor.GetFactorByIndex(1)
        data.MaxReturnDays = 6
        data.MaxAverageTerm = 6
        Return Execute(New EODWizard.EODExecutor(data))
    End Function

    ''' <summary>Runs the executor as the main form does; the result comes with AnalyzeFinished, which may follow the progress window's close.</summary>
    Friend Shared Function Execute(ByVal executor As AnalyzeExecutor) As AnalyzedData
        Dim finished As AnalyzedData = Nothing
        Dim done As New Threading.ManualResetEvent(False)
        ' The handler is attached before Execute, so a result raised during Execute is still
        ' caught.
        AddHandler executor.AnalyzeFinished, Sub(sender, e)
                                                 finished = e.AnalyzedData
                                                 done.Set()
                                             End Sub
        executor.Execute()
        ' If the wait times out after 30 seconds, finished stays Nothing, which the callers check
        ' with Assert.NotNull.
        done.WaitOne(30000)
        Return finished
    End Function

    <Fact>
    Public Sub FindsTheLagAndTermOfAMovingAverageWithItsSign()
        Dim result As AnalyzedData = RunEod(LoadFactors())

        Assert.NotNull(result)
        Dim rain As Factor = result.AllFactor.GetFactorByIndex(2)
        Dim shade As Factor = result.AllFactor.GetFactorByIndex(3)
        ' Rain and Shade both come out at lag 3 and term 2, matching the two-day mean of Rain that
        ' the target is built from.
        Assert.Equal(New Integer() {3, 2, 3, 2}, New Integer() {rain.ReturnDays, rain.AverageTerm, shade.ReturnDays, shade.AverageTerm})
        Assert.True(rain.MaxR2 > 0.9999 And shade.MaxR2 > 0.9999)
        Assert.True(rain.IsPositiveCorrelation)
        Assert.False(shade.IsPositiveCorrelation)
        ' At the chosen cell Shade's R is -1 to 6 places, so it moves exactly against the target.
        Assert.Equal(-1.0, shade.RMatrix(3, 1), 6)
        Assert.True(result.AllFactor.GetFactorByIndex(4).MaxR2 < 0.5)
        Assert.Equal(New Integer() {0, 1}, New Integer() {result.TargetFactor.ReturnDays, result.TargetFactor.AverageTerm})
    End Sub

    <Fact>
    Public Sub AConstantFactorDoesNotStopTheSearch()
        Dim data As AnalyzedData = LoadFactors()
        Dim noise As Factor = data.AllFactor.GetFactorByIndex(4)
        ' A constant column of 7s of the same length has no variance; the search must still
        ' finish, give this factor a MaxR2 of 0 and leave Rain's lag at 3.
        noise.Record = New DataArray(Enumerable.Repeat(7.0, noise.Record.Count).ToArray())

        Dim result As AnalyzedData
        ' Passing Nothing as owner leaves no form excluded, so any modal message during the run is
        ' answered with OK.
        Using Answer(Nothing, "OK")
            result = RunEod(data)
        End Using

        Assert.NotNull(result)
        Assert.Equal(0.0, noise.MaxR2)
        Assert.Equal(3, result.AllFactor.GetFactorByIndex(2).ReturnDays)
    End Sub

    <Fact>
    Public Sub RecordsArePlacedByTheirDayWhateverTheirOrder()
        Dim bixpp As BIX_pp = New BixppOpener().Open(BixppOpenerTests.DataFile("sample.bixpp.xml"))
        ' Record is placed by Days, so days 3 and 1 give four slots: slots 0 and 2 are NaN, slot 1
        ' holds 22.25 and slot 3 holds 21.5.
        bixpp.RecordSet(0).Days = 3

        Dim temperature As New Factor(bixpp, bixpp.RecordingDefinition.DataItemCollection(0))

        Assert.Equal(New Double() {Double.NaN, 22.25, Double.NaN, 21.5}, temperature.Record.ToArray())
    End Sub
End Class
