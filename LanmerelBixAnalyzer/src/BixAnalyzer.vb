''' <summary>
''' Entry point: enables visual styles, then runs the main form.
''' </summary>
Public Class BixAnalyzer
  <STAThread()> Public Shared Sub Main()
    Application.EnableVisualStyles()
    Application.DoEvents()

    Dim mainForm As Form = New BixAnalyzerMainForm
    Application.Run(mainForm)
  End Sub
End Class
