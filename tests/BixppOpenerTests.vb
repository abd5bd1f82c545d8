Imports Lanmerel.Bixpp
Imports Lanmerel.Bixpp.Schema20

Public Class BixppOpenerTests
    ''' <summary>
    ''' Resolves a test data file against the test run's base directory, so the data folder must sit
    ''' beside the test assembly; the other test classes open their files through this helper too.
    ''' </summary>
    Friend Shared Function DataFile(ByVal name As String) As String
        Return Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data", name)
    End Function

    <Fact>
    Public Sub OpenReadsDataItemsAndRecordsAndRaisesBixppOpen()
        Dim opener As New BixppOpener()
        Dim raised As BIX_pp = Nothing
        ' The handler keeps the object that the BixppOpen event carries, so the test can check
        ' that it is the same instance Open returns.
        AddHandler opener.BixppOpen, Sub(sender, e) raised = e.BIX_pp

        Dim bixpp As BIX_pp = opener.Open(DataFile("sample.bixpp.xml"))

        Assert.Same(bixpp, raised)
        Assert.Equal("Test Farm", bixpp.Producer.Name)
        Dim items As DataItemCollection = bixpp.RecordingDefinition.DataItemCollection
        Assert.Equal(2, items.Count)
        ' The expected Index is written as 1.0 because boxed values in an Object array must match
        ' in type as well as in value.
        Assert.Equal(New Object() {1.0, "Temperature", "degC", "daily mean"}, New Object() {items(0).Index, items(0).Name, items(0).Unit, items(0).Comment})
        Assert.Equal(New Object() {2.0, "Yield", "kg"}, New Object() {items(1).Index, items(1).Name, items(1).Unit})
        Dim records As RecordSet = bixpp.RecordSet
        Assert.Equal(2, records.Count)
        ' Each record's Days is compared as a Double, and the ItemCollection indexes below pair an
        ' item's Index with its Value2.
        Assert.Equal(New Double() {0, 1}, New Double() {records(0).Days, records(1).Days})
        Assert.Equal(2, records(0).ItemCollection.Count)
        Assert.Equal(New Double() {1, 21.5, 2, 3}, New Double() {records(0).ItemCollection(0).Index, records(0).ItemCollection(0).Value2, records(0).ItemCollection(1).Index, records(0).ItemCollection(1).Value2})
        Assert.Equal(22.25, records(1).ItemCollection(0).Value2)
    End Sub

    <Fact>
    Public Sub OpenRejectsAFileThatIsNotBixpp()
        Dim opener As New BixppOpener()
        Dim raised As Boolean = False
        AddHandler opener.BixppOpen, Sub(sender, e) raised = True

        ' Open must throw InvalidOperationException for a file that is not BIX++, and the event
        ' must not have fired before the throw.
        Assert.Throws(Of InvalidOperationException)(Function() opener.Open(DataFile("not-bixpp.xml")))
        Assert.False(raised)
    End Sub
End Class
