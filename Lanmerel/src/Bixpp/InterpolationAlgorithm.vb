' Base for interpolation routines. Interpolate takes no arguments, so a subclass can get its data
' only from the InterpolationCollection property, which must be set before the call.
Namespace Bixpp
Public MustInherit Class InterpolationAlgorithm
    Private _interpolationCollection As InterpolationCollection

    Public MustOverride Sub Interpolate()

    Public Sub New()
    End Sub

    Public Property InterpolationCollection() As InterpolationCollection
        Get
            Return _interpolationCollection
        End Get
        Set(ByVal Value As InterpolationCollection)
            _interpolationCollection = Value
        End Set
    End Property

End Class
End Namespace
