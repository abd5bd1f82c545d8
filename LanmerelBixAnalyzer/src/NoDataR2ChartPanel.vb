Partial Public Class NoDataR2ChartPanel

	''' <summary>
	''' Adds no controls; keeps the base's name and 264x216 size.
	''' </summary>
	Public Sub New()
		MyBase.New()

		'この呼び出しは Windows フォーム デザイナで必要です。
		InitializeComponent()

	End Sub

End Class
