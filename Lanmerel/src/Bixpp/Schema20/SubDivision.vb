Imports System.Xml.Serialization

Namespace Bixpp.Schema20
    ''' <summary>
    ''' SubDivision of a Producer: the part of the organisation (department, section) the producer belongs to.
    ''' </summary>
    <Serializable(), XmlRoot("SubDivision", Namespace:="http://schema.example/BIX-pp/XMLSchema", IsNullable:=False)> _
    Public Class SubDivision
        Public Sub New()
        End Sub

        Public Shared Event DepthFirstTraversalEvent As DepthFirstTraversalDelegate

        ''' <summary>
        ''' SubDivision has no child elements, so the walk ends after the Shared event is raised.
        ''' </summary>
        Public Sub DepthFirstTraversal(ByVal parent As Object, ByVal context As Object)
            RaiseEvent DepthFirstTraversalEvent(Me, parent, context)
        End Sub
    End Class
End Namespace
