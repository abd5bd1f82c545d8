Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace Bixpp.Schema20
    ''' <summary>
    ''' Brand of a Producer: the brand the producer sells under.
    ''' </summary>
    <Serializable(), XmlRoot("Brand", Namespace:="http://schema.example/BIX-pp/XMLSchema", IsNullable:=False)> _
    Public Class Brand
        <XmlElement(ElementName:="Name", DataType:="string", IsNullable:=False), EditorBrowsable(EditorBrowsableState.Never)> Public __Name As String
        <XmlElement(ElementName:="Comment", DataType:="string", IsNullable:=False), EditorBrowsable(EditorBrowsableState.Never)> Public __Comment As String

        <XmlIgnore()> Public Property Name() As String
            Get
                Return __Name
            End Get
            Set(ByVal Value As String)
                __Name = Value
            End Set
        End Property
        <XmlIgnore()> Public Property Comment() As String
            Get
                Return __Comment
            End Get
            Set(ByVal Value As String)
                __Comment = Value
            End Set
        End Property

        ''' <summary>
        ''' Name starts empty so its element is always written; Comment is left out until set.
        ''' </summary>
        Public Sub New()
            Name = String.Empty
        End Sub

        Public Sub MakeSchemaCompliant()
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
