Imports System.Windows.Forms
Imports Lanmerel.BixAnalyzer

Public Class MainFormTests
    <Fact>
    Public Sub MainWindowOpensWithToolbarInItsStartStateAndTheChartStandIn()
        Using form As New BixAnalyzerMainForm()
            form.Show()
            Application.DoEvents()

            Dim enabled As New Dictionary(Of String, Boolean)
            For Each button As ToolBarButton In CType(Member(form, "ToolBar1"), ToolBar).Buttons
                If button.Tag IsNot Nothing Then enabled(CStr(button.Tag)) = button.Enabled
            Next
            Assert.Equal(New Boolean() {True, True, False, False, False}, New Boolean() {enabled("OpenBixpp"), enabled("OpenAnalyzedData"), enabled("SaveAnalyzedData"), enabled("EOD"), enabled("SelectedFactor")})
            Dim chart As Control = CType(Member(Member(form, "R2ChartPanel1"), "Chart3D"), Control)
            Assert.IsType(Of Stubs.ActiveX.Chart3DControl)(chart.Controls(0))
        End Using
    End Sub
End Class
