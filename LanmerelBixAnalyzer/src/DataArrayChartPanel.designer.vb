Partial Class DataArrayChartPanel
    Inherits System.Windows.Forms.UserControl

    'UserControl はコンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    Private WithEvents chart2D As AxCalterixChart2D.AxChart2D
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(DataArrayChartPanel))
        Me.chart2D = New AxCalterixChart2D.AxChart2D
        CType(Me.chart2D, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'chart2D
        '
        Me.chart2D.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chart2D.Enabled = True
        Me.chart2D.Location = New System.Drawing.Point(0, 0)
        Me.chart2D.Name = "chart2D"
        Me.chart2D.OcxState = CType(resources.GetObject("chart2D.OcxState"), System.Windows.Forms.AxHost.State)
        Me.chart2D.Size = New System.Drawing.Size(360, 240)
        Me.chart2D.TabIndex = 0
        '
        'DataArrayChartPanel
        '
        Me.Controls.Add(Me.chart2D)
        Me.Name = "DataArrayChartPanel"
        Me.Size = New System.Drawing.Size(360, 240)
        CType(Me.chart2D, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
