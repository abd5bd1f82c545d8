Imports System.Reflection
Imports System.Windows.Forms
Imports Lanmerel.BixAnalyzer

Public Class MainFormTests
    <Fact>
    Public Sub MainWindowOpensWithToolbarInItsStartStateAndTheChartStandIn()
        Using form As New BixAnalyzerMainForm()
            form.Show()
            Application.DoEvents()

            Dim enabled As New Dictionary(Of String, Boolean)
            ' Buttons are keyed by their Tag text; buttons without a Tag are skipped.
            For Each button As ToolBarButton In CType(Member(form, "ToolBar1"), ToolBar).Buttons
                If button.Tag IsNot Nothing Then enabled(CStr(button.Tag)) = button.Enabled
            Next
            ' At start only the two open buttons are enabled; saving, EOD and factor selection
            ' stay disabled.
            Assert.Equal(New Boolean() {True, True, False, False, False}, New Boolean() {enabled("OpenBixpp"), enabled("OpenAnalyzedData"), enabled("SaveAnalyzedData"), enabled("EOD"), enabled("SelectedFactor")})
            Dim chart As Control = CType(Member(Member(form, "R2ChartPanel1"), "Chart3D"), Control)
            ' The Chart3D host's first child control must be the Chart3DControl type from the
            ' Stubs.ActiveX namespace.
            Assert.IsType(Of Stubs.ActiveX.Chart3DControl)(chart.Controls(0))
        End Using
    End Sub

    <Fact>
    Public Sub AFailedOpenOrACancelledSaveKeepsTheUnsavedResult()
        Dim data As AnalyzedData = PeriodSearchTests.RunEod(PeriodSearchTests.LoadFactors())
        Dim form As New BixAnalyzerMainForm()
        form.Show()
        ' Calls the private Executor_Finished handler by reflection with a finished result, as if
        ' an analysis had just completed, so the form holds a result that has not been saved.
        form.GetType().GetMethod("Executor_Finished", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(form, New Object() {Nothing, New AnalyzeFinishedEventArgs(data)})
        Application.DoEvents()

        ' The answers go in turn to No, to the bad file path in the open dialog and to OK;
        ' afterwards the form must still hold the same result object.
        Using Answer(form, "No", BixppOpenerTests.DataFile("not-bixpp.xml"), "OK")
            CType(Member(form, "MenuItem2"), MenuItem).PerformClick()
        End Using
        Assert.Same(data, form.GetType().GetField("_analyzedData", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(form))

        ' With Yes then Cancel the close does not go through, so the form is still undisposed and
        ' is disposed here by hand.
        Using Answer(form, "Yes", "Cancel")
            form.Close()
        End Using
        Assert.False(form.IsDisposed)
        form.Dispose()
    End Sub
End Class
