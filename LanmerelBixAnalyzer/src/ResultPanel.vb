' Base panel that keeps AnalyzedData and calls the overridable Initialize on every non-Nothing
' assignment, so subclasses rebuild from the new data.
Imports System
Imports System.Windows.Forms

Public Class ResultPanel

    Public Sub New()
        MyBase.New()

        'この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()

    End Sub


    Private _analyzedData As AnalyzedData
    Public Property AnalyzedData() As AnalyzedData
        Get
            Return _analyzedData
        End Get
        Set(ByVal Value As AnalyzedData)
            _analyzedData = Value
            If IsNothing(_analyzedData) = False Then Me.Initialize()
        End Set
    End Property

    ''' <summary>
    ''' Empty here; subclasses override it to redraw.
    ''' </summary>
    Protected Overridable Sub Initialize()
    End Sub
End Class
