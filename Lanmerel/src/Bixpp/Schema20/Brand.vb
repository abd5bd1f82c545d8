Imports System.Xml.Serialization

Namespace Bixpp.Schema20
    ''' <summary>
    ''' Brand of a Producer: the brand the producer sells under.
    ''' </summary>
    <Serializable(), XmlRoot("Brand", Namespace:="http://schema.example/BIX-pp/XMLSchema", IsNullable:=False)> _
    Public Class Brand
        Public Sub New()
        End Sub

        Public Shared Event DepthFirstTraversalEvent As DepthFirstTraversalDelegate

        ''' <summary>
        ''' Brand has no child elements, so the walk ends after the Shared event is raised.
        ''' </summary>
        Public Sub DepthFirstTraversal(ByVal parent As Object, ByVal context As Object)
            RaiseEvent DepthFirstTraversalEvent(Me, parent, context)
        End Sub
    End Class
End Namespace
