Public Class AveragePanel

  ''' <summary>
  ''' ListBox1 and DataArrayChartPanel1 stay Nothing until InitializeComponent runs.
  ''' </summary>
  Public Sub New()
    MyBase.New()

    'This call is required by the Windows Form Designer.
    InitializeComponent()

  End Sub

End Class
