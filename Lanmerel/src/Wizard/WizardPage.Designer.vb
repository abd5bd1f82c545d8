Namespace Wizard
	Partial Class WizardPage
		Inherits System.Windows.Forms.UserControl

#Region "Windows フォーム デザイナで生成されたコード "

		'UserControlOK はコンポーネント一覧をクリーンアップするために Dispose をオーバーライドします。
		Protected Overloads Overrides Sub Dispose(disposing As Boolean)
			If disposing Then
				If Not (components Is Nothing) Then
					components.Dispose()
				End If
			End If
			MyBase.Dispose(disposing)
		End Sub

		'Windows フォーム デザイナで必要です。
		Private components As System.ComponentModel.IContainer

		'メモ : 以下のプロシージャは Windows フォーム デザイナで必要です。
		'Windows フォーム デザイナを使用して修正できます。  
		'コード エディタを使って修正しないでください。
		<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
			components = New System.ComponentModel.Container
		End Sub

#End Region

	End Class
End Namespace
