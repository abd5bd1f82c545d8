' Holds one point of a series. The constructor value is kept as the measured value, and Value is a
' working copy that interpolation may overwrite; Clear discards that overwrite along with the
' Interpolated flag.
Namespace Bixpp
Public Class InterpolationData
    Private _interpolated As Boolean
    Private _dataExisted As Boolean
    Private _trueValue As Double
    Private _value As Double

    ' 未設定データを設定する．
    Public Sub New()
        ' Placeholder: the measured and working values are both 0.0, so Clear also returns it to
        ' 0.0.
        _interpolated = False
        _dataExisted = False
        _trueValue = 0.0
        _value = _trueValue
    End Sub

    Public Sub New(ByVal value As Double)
        _interpolated = False
        _dataExisted = True   ' 測定により設定されたデータ
        _trueValue = value
        _value = _trueValue
    End Sub

    Public Property Interpolated() As Boolean
        Get
            Return _interpolated
        End Get
        Set(ByVal Value As Boolean)
            _interpolated = Value
        End Set
    End Property

    Public Property DataExisted() As Boolean
        Get
            Return _dataExisted
        End Get
        Set(ByVal Value As Boolean)
            _dataExisted = Value
        End Set
    End Property

    Public Property Value() As Double
        Get
            Return _value
        End Get
        Set(ByVal Value As Double)
            ' Leaves Interpolated unchanged; callers set that flag themselves.
            _value = Value
        End Set
    End Property

    Overrides Function toString() As String
        Return _value.ToString
    End Function

    Public Sub Clear()
        ' Example: after New(3.0) and Value = 4.5, Clear gives Value 3.0 and Interpolated False,
        ' while DataExisted is kept.
        _value = _trueValue
        _interpolated = False
    End Sub

End Class
End Namespace
