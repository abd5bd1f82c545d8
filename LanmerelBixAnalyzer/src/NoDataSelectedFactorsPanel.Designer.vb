Imports System.ComponentModel
Imports System.Windows.Forms

Partial Public Class NoDataSelectedFactorsPanel
	Inherits Lanmerel.BixAnalyzer.NoDataResultPanel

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

	'Windows フォーム デザイナで必要です。
	Private components As System.ComponentModel.IContainer

	'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
	'Windows フォーム デザイナを使用して変更できます。  
	'コード エディタを使って変更しないでください。
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		'
		'NoDataSelectedFactorsPanel
		'
		Me.components = New System.ComponentModel.Container
	End Sub

#End Region

End Class
