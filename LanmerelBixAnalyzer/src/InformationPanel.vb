' Fills a text box with the analyzed data's target factor name during initialization.
Imports System.Windows.Forms

Partial Public Class InformationPanel

	Public Sub New()
		MyBase.New()

		'この呼び出しは Windows フォーム デザイナで必要です。
		InitializeComponent()

	End Sub

	Protected Overrides Sub Initialize()
		' AnalyzedData and its TargetFactor must be non-null here, or this throws.
		Me.targetFactorTextBox.Text = Me.AnalyzedData.TargetFactor.Name
	End Sub


End Class
