Namespace Forms
Partial Class ProgressPanel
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

    Private WithEvents progressBar As System.Windows.Forms.ProgressBar
    Private WithEvents processingStatusLabel As System.Windows.Forms.Label

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更可能です。  
    'コード エディタは使用しないでください。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.progressBar = New System.Windows.Forms.ProgressBar
        Me.processingStatusLabel = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'progressBar
        '
        Me.progressBar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right) _
                    Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.progressBar.Location = New System.Drawing.Point(8, 32)
        Me.progressBar.Name = "progressBar"
        Me.progressBar.Size = New System.Drawing.Size(408, 24)
        Me.progressBar.TabIndex = 0
        '
        'processingStatusLabel
        '
        Me.processingStatusLabel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right) _
                    Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.processingStatusLabel.Location = New System.Drawing.Point(8, 8)
        Me.processingStatusLabel.Name = "processingStatusLabel"
        Me.processingStatusLabel.Size = New System.Drawing.Size(408, 23)
        Me.processingStatusLabel.TabIndex = 1
        '
        'ProgressPanel
        '
        Me.Controls.Add(Me.processingStatusLabel)
        Me.Controls.Add(Me.progressBar)
        Me.Name = "ProgressPanel"
        Me.Size = New System.Drawing.Size(424, 64)
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
