Partial Class SelectedFactorsPanel
    Inherits ResultPanel

    'コントロールがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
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


    Private WithEvents Grid As SourceGrid2.Grid

    '注意: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Grid = New SourceGrid2.Grid()
        Me.SuspendLayout()
        '
        'Grid
        '
        Me.Grid.AutoSizeMinHeight = 10
        Me.Grid.AutoSizeMinWidth = 10
        Me.Grid.AutoStretchColumnsToFitWidth = True
        Me.Grid.AutoStretchRowsToFitHeight = False
        Me.Grid.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Grid.ContextMenuStyle = SourceGrid2.ContextMenuStyle.None
        Me.Grid.CustomSort = False
        Me.Grid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid.GridToolTipActive = True
        Me.Grid.Location = New System.Drawing.Point(4, 4)
        Me.Grid.Name = "Grid"
        Me.Grid.Size = New System.Drawing.Size(456, 368)
        Me.Grid.SpecialKeys = SourceGrid2.GridSpecialKeys.Default
        Me.Grid.TabIndex = 2
        '
        'SelectedFactorsPanel
        '
        Me.Controls.Add(Me.Grid)
        Me.DockPadding.All = 4
        Me.Name = "SelectedFactorsPanel"
        Me.Size = New System.Drawing.Size(464, 376)
        Me.ResumeLayout(False)
    End Sub

End Class
