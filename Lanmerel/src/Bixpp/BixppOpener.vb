Imports System.Xml.Serialization

Namespace Bixpp
''' <summary>
''' Reads Bix-pp 2.0 files into Schema20.BIX_pp. One opener can read any number of files.
''' </summary>
Public Class BixppOpener

    ''' <summary>
    ''' Raised after each successful Open, with the document that was read.
    ''' </summary>
    Public Event BixppOpen(ByVal sender As Object, ByVal e As BixppOpenEventArgs)

    ' Building the serializer is the costly part, so it is built once and shared.
    Private Shared ReadOnly serializer As New XmlSerializer(GetType(Schema20.BIX_pp))

    ''' <summary>
    ''' Reads fileName with XmlSerializer. A file that is not Bix-pp 2.0 (not XML, or another root
    ''' element or namespace) ends in the InvalidOperationException the serializer throws, and
    ''' BixppOpen is not raised.
    ''' </summary>
    Public Function Open(ByVal fileName As String) As Schema20.BIX_pp
        Dim bixpp As Schema20.BIX_pp
        Using stream As New IO.FileStream(fileName, IO.FileMode.Open, IO.FileAccess.Read)
            bixpp = CType(serializer.Deserialize(stream), Schema20.BIX_pp)
        End Using
        OnBixppOpen(New BixppOpenEventArgs(bixpp))
        Return bixpp
    End Function

    Protected Overridable Sub OnBixppOpen(ByVal e As BixppOpenEventArgs)
        RaiseEvent BixppOpen(Me, e)
    End Sub
End Class
End Namespace
