' Wraps a CalterixChart2D chart in a user control that plots a DataArray as one series. It also
' exposes the titles of the chart's first and second axes as text properties.
Imports Lanmerel.Collections

Imports CalterixChart2D
Imports System.Windows.Forms

Partial Public Class DataArrayChartPanel
    Inherits System.Windows.Forms.UserControl

    Public Sub New()
        MyBase.New()

        'この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()

        'InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub

    Private _dataArray As DataArray

    Public Property DataArray() As DataArray
        Get
            Return _dataArray
        End Get
        Set(ByVal Value As DataArray)
            _dataArray = Value
            ' A Nothing array is stored, but the chart keeps its previous points.
            If Value Is Nothing Then
                Return
            End If

            ' Batching holds redraws while the point count and every X/Y pair change. Group and
            ' series indices are 1-based, so point p gets X = p − 1 and element p − 1; for
            ' example, three values plot at X 0, 1 and 2.
            chart2D.IsBatched = True
            chart2D.ChartGroups(1).Data.NumPoints(1) = Value.Count
            For point As Integer = 1 To Value.Count
                chart2D.ChartGroups(1).Data.X(1, point) = point - 1
                chart2D.ChartGroups(1).Data.Y(1, point) = Value.Item(point - 1)
            Next
            chart2D.IsBatched = False
        End Set
    End Property

    Public Property HorizontalAxisTitle() As String
        Get
            Return chart2D.ChartArea.Axes(1).Title.Text
        End Get
        Set(ByVal Value As String)
            chart2D.ChartArea.Axes(1).Title.Text = Value
        End Set
    End Property

    Public Property VerticalAxisTitle() As String
        Get
            Return chart2D.ChartArea.Axes(2).Title.Text
        End Get
        Set(ByVal Value As String)
            chart2D.ChartArea.Axes(2).Title.Text = Value
        End Set
    End Property

End Class
