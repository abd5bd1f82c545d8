Imports System.Windows.Forms
Imports Lanmerel.BixAnalyzer
Imports Lanmerel.Collections

Public Class ChartPanelTests
    ''' <summary>
    ''' Docks the panel in an 800 by 600 form, shows it and pumps messages once so the hosted
    ''' controls exist before the test touches them; the caller owns and disposes the form.
    ''' </summary>
    Private Shared Function Shown(ByVal panel As Control) As Form
        Dim form As New Form()
        form.Size = New Drawing.Size(800, 600)
        panel.Dock = DockStyle.Fill
        form.Controls.Add(panel)
        form.Show()
        Application.DoEvents()
        Return form
    End Function

    <Fact>
    Public Sub ResultGridAndChosenFactorShowTheSearchResult()
        Dim data As AnalyzedData = PeriodSearchTests.RunEod(PeriodSearchTests.LoadFactors())
        Dim grid As New EODResultGridPanel()
        Dim panel As New R2ChartPanel()
        Using gridForm As Form = Shown(grid), chartForm As Form = Shown(panel)
            grid.AnalyzedData = data
            ' Member reads a private designer property by reflection; because the result is typed
            ' Object, RowsCount and the two-index item access are late bound and resolve at run
            ' time.
            Dim rows As Object = Member(grid, "Grid")
            Assert.Equal(5, rows.RowsCount)
            ' Row 2 expects Rain with lag 3, term 2 and a plus sign, the values PeriodSearchTests
            ' finds; row 3 expects a minus in the sign column.
            Assert.Equal(New Object() {"Rain", 3, 2, "+"}, New Object() {rows(2, 0).Value, rows(2, 1).Value, rows(2, 2).Value, rows(2, 4).Value})
            Assert.Equal("-", rows(3, 4).Value)

            panel.AnalyzedData = data
            Dim shade As Factor = data.AllFactor.GetFactorByIndex(3)
            ' Selecting a factor in the list box is what fills the chart and table that are read
            ' next.
            CType(Member(panel, "dataItemListBox"), ListBox).SelectedItem = shade
            Dim elevation As Object = Member(panel, "Chart3D").ChartGroups(1).ElevationData
            ' The elevation grid is 7 rows by 6 columns with cells counted from 1, each holding
            ' the square of the RMatrix cell one row and one column lower; for example, cell (4,
            ' 2) holds RMatrix(3, 1) squared and cell (7, 6) holds RMatrix(6, 5) squared, both
            ' checked to 12 decimal places.
            Assert.Equal(New Integer() {7, 6}, New Integer() {elevation.RowCount, elevation.ColumnCount})
            Assert.Equal(shade.RMatrix(3, 1) * shade.RMatrix(3, 1), CDbl(elevation.Value(4, 2)), 12)
            Assert.Equal(shade.RMatrix(6, 5) * shade.RMatrix(6, 5), CDbl(elevation.Value(7, 6)), 12)
            Dim table As Object = Member(panel, "Grid")
            ' The table holds the lag and term as text with their Japanese day suffixes, then
            ' MaxR2 itself and a minus for the negative sign.
            Assert.Equal(New Object() {"3日", "2日間", shade.MaxR2, "-"}, New Object() {table(1, 0).Value, table(3, 0).Value, table(5, 0).Value, table(7, 0).Value})
        End Using
    End Sub

    <Fact>
    Public Sub ThreeDChartSavesBmpAndEmfAndRotatesByItsActionMap()
        Dim panel As New R2ChartPanel()
        Using form As Form = Shown(panel)
            panel.AnalyzedData = PeriodSearchTests.RunEod(PeriodSearchTests.LoadFactors())
            CType(Member(panel, "dataItemListBox"), ListBox).SelectedIndex = 1
            Dim chart As AxCybeTix.AxChart3D = CType(Member(panel, "Chart3D"), AxCybeTix.AxChart3D)
            Dim bmp As String = Path.GetTempFileName(), emf As String = Path.GetTempFileName(), turned As String = Path.GetTempFileName()
            chart.DrawToFile(bmp, CybeTix.FormatConstants.oc3dFormatBitmap)
            chart.DrawToFile(emf, CybeTix.FormatConstants.oc3dFormatEnhMetafile)
            Dim b As Byte() = File.ReadAllBytes(bmp), e As Byte() = File.ReadAllBytes(emf)
            ' The bitmap must start with BM and state its own length at offset 2, with a 54-byte
            ' header and 24-bit rows padded to 4 bytes; for example, a width of 10 gives (30 + 3)
            ' \ 4 * 4 = 32 bytes per row.
            Assert.Equal("BM", Text.Encoding.ASCII.GetString(b, 0, 2))
            Assert.Equal(b.Length, BitConverter.ToInt32(b, 2))
            Assert.Equal(54 + ((chart.Width * 3 + 3) \ 4) * 4 * chart.Height, b.Length)
            ' The metafile must have record type 1 at offset 0, the " EMF" signature at offset 40
            ' and its total size at offset 48.
            Assert.Equal(1, BitConverter.ToInt32(e, 0))
            Assert.Equal(" EMF", Text.Encoding.ASCII.GetString(e, 40, 4))
            Assert.Equal(e.Length, BitConverter.ToInt32(e, 48))

            ' Replaces every mouse binding with one mapping, then simulates a press at (100, 100)
            ' and a drag to (160, 130); the redrawn bitmap must differ from the first.
            chart.ActionMaps.RemoveAll()
            chart.ActionMaps.Add(&H200S, 1S, 0S, 4S)
            chart.CallAction(CybeTix.ActionConstants.CHART3DACTION_MOUSEDOWN, 100, 100)
            chart.CallAction(CybeTix.ActionConstants.CHART3DACTION_MOUSEMOVE, 160, 130)
            chart.DrawToFile(turned, CybeTix.FormatConstants.oc3dFormatBitmap)
            Assert.NotEqual(b, File.ReadAllBytes(turned))
        End Using
    End Sub

    <Fact>
    Public Sub TwoDChartPlotsEachValueOfTheDataArrayWithItsAxisTitles()
        Dim panel As New DataArrayChartPanel()
        Using form As Form = Shown(panel)
            panel.DataArray = New DataArray(New Double() {1.5, 4, 3})
            panel.HorizontalAxisTitle = "days"
            panel.VerticalAxisTitle = "kg"
            Dim series As Object = Member(panel, "chart2D").ChartGroups(1).Data
            ' Series 1 must hold one point per value; the chart's series and points are counted
            ' from 1.
            Assert.Equal(3, CInt(series.NumPoints(1)))
            ' X is each value's position counted from 0, and Y is the value itself.
            Assert.Equal(New Double() {0, 1, 2, 1.5, 4, 3}, New Double() {series.X(1, 1), series.X(1, 2), series.X(1, 3), series.Y(1, 1), series.Y(1, 2), series.Y(1, 3)})
            Assert.Equal(New String() {"days", "kg"}, New String() {panel.HorizontalAxisTitle, panel.VerticalAxisTitle})
        End Using
    End Sub
End Class
