Imports System.Windows.Forms

Partial Public Class NoDataSelectedFactorsPanel

	''' <summary>
	''' Empty placeholder; the name and size come from NoDataResultPanel.
	''' </summary>
	Public Sub New()
		MyBase.New()

		'この呼び出しは Windows フォーム デザイナで必要です。
		InitializeComponent()

	End Sub

End Class
