Namespace Bixpp
''' <summary>
''' Carries the document that BixppOpener has just read.
''' </summary>
Public Class BixppOpenEventArgs
    Inherits EventArgs

    Private ReadOnly _bixpp As Schema20.BIX_pp

    Public Sub New(ByVal bixpp As Schema20.BIX_pp)
        _bixpp = bixpp
    End Sub

    Public ReadOnly Property BIX_pp() As Schema20.BIX_pp
        Get
            Return _bixpp
        End Get
    End Property
End Class
End Namespace
