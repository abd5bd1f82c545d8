Namespace Dialog
''' <summary>
''' Base form for dialogs. Derived forms override the empty hooks below.
''' </summary>
Public Class Dialog

    Public Sub New()
        MyBase.New()

        'この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        'InitializeComponent() 呼び出しの後で初期化処理を追加します。

    End Sub

#Region " Public API "
    ' override to be notified.
    Protected Overridable Sub ButtonPressed(ByVal buttonType As IDialogConstants.ButtonType)
    End Sub
    ' override to be notified.
    Protected Overridable Sub CancelPressed()
    End Sub

#End Region

End Class

End Namespace
