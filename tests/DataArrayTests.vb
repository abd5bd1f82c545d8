Imports Lanmerel.Collections

Public Class DataArrayTests
    <Fact>
    Public Sub MissingSlotsSurviveSerializedStringRoundTrip()
        ' NaN marks a missing slot: DataExisted is False for it, and SerializedString writes it as
        ' an asterisk between space-separated values.
        Dim data As New DataArray(New Double() {1.5, Double.NaN, 3})

        Assert.Equal(New Boolean() {True, False, True}, New Boolean() {data.DataExisted(0), data.DataExisted(1), data.DataExisted(2)})
        Assert.Equal("1.5 * 3", data.SerializedString)

        Dim copy As New DataArray()
        copy.SerializedString = data.SerializedString
        Assert.Equal(3, copy.Count)
        Assert.False(copy.DataExisted(1))
        ' Double.Equals treats NaN as equal to NaN, so the missing slot compares equal here.
        Assert.Equal(New Double() {1.5, Double.NaN, 3}, copy.ToArray())
        Assert.Equal(3.0, copy.Item(2))
        Assert.True(Double.IsNaN(copy.Item(1)))

        ' An empty string clears the array to zero items.
        copy.SerializedString = ""
        Assert.Equal(0, copy.Count)
    End Sub
End Class
