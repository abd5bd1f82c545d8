' Provides a panel whose progress API forwards straight to a designer-created progress bar and
' status label. The ProgressBar's own rules therefore apply, such as rejecting a Value outside
' Minimum to Maximum with ArgumentOutOfRangeException.
Namespace Forms
Public Class ProgressPanel

    Public Sub New()
        MyBase.New()

        'この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        'InitializeComponent() 呼び出しの後で初期化処理を追加します。
    End Sub

#Region " Public Progress Monitor API "
    Public Property Maximum() As Integer
        Get
            Return Me.progressBar.Maximum
        End Get
        Set(ByVal Value As Integer)
            Me.progressBar.Maximum = Value
        End Set
    End Property
    Public Property Minimum() As Integer
        Get
            Return Me.progressBar.Minimum
        End Get
        Set(ByVal Value As Integer)
            Me.progressBar.Minimum = Value
        End Set
    End Property
    Public Property Value() As Integer
        Get
            Return Me.progressBar.Value
        End Get
        Set(ByVal Value As Integer)
            Me.progressBar.Value = Value
        End Set
    End Property
    Public Property [Step]() As Integer
        Get
            Return Me.progressBar.Step
        End Get
        Set(ByVal Value As Integer)
            Me.progressBar.Step = Value
        End Set
    End Property
    ''' <summary>
    ''' Advances Value by Step, stopping at Maximum.
    ''' </summary>
    Public Sub PerformStep()
        Me.progressBar.PerformStep()
    End Sub

    ''' <summary>
    ''' Shadows Control.Text, so only calls made through a ProgressPanel reference reach the label;
    ''' through a Control reference, the panel's own Text changes instead.
    ''' </summary>
    Public Shadows Property Text() As String
        Get
            Return processingStatusLabel.Text
        End Get
        Set(ByVal Value As String)
            processingStatusLabel.Text = Value
        End Set
    End Property
#End Region

End Class
End Namespace
