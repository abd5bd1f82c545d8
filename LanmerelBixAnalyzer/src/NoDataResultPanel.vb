Partial Public Class NoDataResultPanel

	''' <summary>
	''' Sets Name and 264x216 size, which subclasses keep unless they reassign.
	''' </summary>
	Public Sub New()
		MyBase.New()

		'この呼び出しは Windows フォーム デザイナで必要です。
		InitializeComponent()

	End Sub

End Class
