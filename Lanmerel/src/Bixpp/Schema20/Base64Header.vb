Option Strict Off
Option Explicit On

Imports System.ComponentModel

Namespace Bixpp.Schema20

    '''<summary>
    ''' Base64 エンコードされたバイナリデータのコンテナ
    ''' Base64Header要素中のコンテンツは下記のとおり
    ''' <Base64Header>
    ''' 	<Name>データ項目名_項目名 / データ項目名_項目名.base64</Name>
    ''' 	<データ形式>type(形式)[elemData/Arrangement][gFormat/asis_hex]</データ形式>
    ''' 	<Base64>ABCD1234......</Base64>
    ''' </Base64Header>
    '''</summary>
    <System.Serializable(), _
     System.Xml.Serialization.XmlRootAttribute(ElementName:="Base64Header", [Namespace]:="http://w3.bixpp.example/BIX-pp/XMLSchema", IsNullable:=False)> _
    Public Class Base64Header

        ''' <summary>
        ''' Fires when reaches an instance of this element (primitive or class) in traversal algorithm.
        ''' </summary>
        Public Shared Event DepthFirstTraversalEvent As DepthFirstTraversalDelegate


        ''' <comment>Use <see cref="Name">Name Property</see> instead of this public field.</comment>
        <EditorBrowsable(ComponentModel.EditorBrowsableState.Advanced), _
         System.Xml.Serialization.XmlElement(ElementName:="Name", IsNullable:=False, DataType:="string")> _
        Public __Name As String


        ''' <comment>Use <see cref="RecordFormat">RecordFormat Property</see> instead of this public field.</comment>
        <EditorBrowsable(ComponentModel.EditorBrowsableState.Advanced), _
         System.Xml.Serialization.XmlElement(ElementName:="RecordFormat", IsNullable:=False, DataType:="string")> _
        Public __RecordFormat As String


        ''' <comment>Use <see cref="Base64">Base64 Property</see> instead of this public field.</comment>
        <EditorBrowsable(ComponentModel.EditorBrowsableState.Advanced), _
         System.Xml.Serialization.XmlElement(ElementName:="Base64", IsNullable:=False, DataType:="base64Binary")> _
        Public __Base64() As Byte


        ''' <summary>
        ''' バイナリファイル名
        ''' </summary>
        <System.Xml.Serialization.XmlIgnore()> _
        Public Property Name() As String
            Get
                Return __Name
            End Get
            Set(ByVal Value As String)
                __Name = Value
            End Set
        End Property


        ''' <summary>
        ''' データ型，データフォーマット
        ''' </summary>
        <System.Xml.Serialization.XmlIgnore()> _
        Public Property RecordFormat() As String
            Get
                Return __RecordFormat
            End Get
            Set(ByVal Value As String)
                __RecordFormat = Value
            End Set
        End Property


        ''' <summary>
        ''' バイナリデータをBase64でエンコードした文字列
        ''' </summary>
        <System.Xml.Serialization.XmlIgnore()> _
        Public Property Base64() As Byte()
            Get
                Return __Base64
            End Get
            Set(ByVal Value As Byte())
                ' The value is raw bytes. Because of the base64Binary data type, XmlSerializer
                ' encodes it on write and decodes it on read. A Nothing array leaves the element
                ' out.
                __Base64 = Value
            End Set
        End Property


        ''' <summary>
        ''' RecordFormat starts empty so its element is always written. Name and Base64 stay Nothing
        ''' and are omitted until they are assigned.
        ''' </summary>
        Public Sub New()
            Me.RecordFormat = String.Empty
        End Sub


        Public Sub MakeSchemaCompliant()

        End Sub


        ''' <summary>
        ''' This is a leaf. Only the shared event is raised, with Me as the node and the parent
        ''' passed in unchanged.
        ''' </summary>
        Public Sub DepthFirstTraversal(ByVal parent As Object, ByVal context As Object)
            RaiseEvent DepthFirstTraversalEvent(Me, parent, context)
      End Sub

  End Class

End Namespace
