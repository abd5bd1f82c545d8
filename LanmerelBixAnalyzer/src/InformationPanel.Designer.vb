Imports System.Windows.Forms
Imports System.ComponentModel

Partial Public Class InformationPanel
	Inherits Lanmerel.BixAnalyzer.ResultPanel

#Region " Windows フォーム デザイナで生成されたコード "

	'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not (components Is Nothing) Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub
	Friend WithEvents Label1 As System.Windows.Forms.Label

	'Windows フォーム デザイナで必要です。
	Private components As System.ComponentModel.IContainer

	'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
	'Windows フォーム デザイナを使用して変更できます。  
	'コード エディタを使って変更しないでください。
	Private WithEvents targetFactorTextBox As System.Windows.Forms.TextBox
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.Label1 = New System.Windows.Forms.Label
		Me.targetFactorTextBox = New System.Windows.Forms.TextBox
		Me.SuspendLayout()
		'
		'Label1
		'
		Me.Label1.Location = New System.Drawing.Point(32, 16)
		Me.Label1.Name = "Label1"
		Me.Label1.TabIndex = 0
		Me.Label1.Text = "目的変数 : "
		Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'targetFactorTextBox
		'
		Me.targetFactorTextBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.targetFactorTextBox.Location = New System.Drawing.Point(48, 40)
		Me.targetFactorTextBox.Name = "targetFactorTextBox"
		Me.targetFactorTextBox.ReadOnly = True
		Me.targetFactorTextBox.Size = New System.Drawing.Size(344, 19)
		Me.targetFactorTextBox.TabIndex = 1
		Me.targetFactorTextBox.Text = ""
		'
		'InformationPanel
		'
		Me.Controls.Add(Me.targetFactorTextBox)
		Me.Controls.Add(Me.Label1)
		Me.Name = "InformationPanel"
		Me.Size = New System.Drawing.Size(440, 432)
		Me.ResumeLayout(False)

	End Sub

#End Region

End Class
