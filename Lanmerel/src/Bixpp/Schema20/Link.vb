' Holds a named link with a URI as a leaf of the BIX-pp tree. The constructor sets URI to an empty
' string so the URI element is always written, while Name stays Nothing and is omitted until
' assigned. DepthFirstTraversal only raises the shared event, because Link has no children.
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace Bixpp.Schema20
    ''' <summary>
    ''' Linkクラスの定義
    ''' </summary>
    ''' <remarks>
    ''' Linkに関する属性情報をもつクラスの定義。
    ''' </remarks>
    <Serializable(), XmlRoot("Link", Namespace:="http://schema.example/BIX-pp/XMLSchema", IsNullable:=False)> _
  Public Class Link


#Region "プロパティ"
        <Xml.Serialization.XmlElement(ElementName:="Name", DataType:="string", IsNullable:=False), EditorBrowsableAttribute(EditorBrowsableState.Never)> Public __Name As String
        ''' <summary>
        ''' DataType anyURI on a String field makes the serializer write the text as an XML anyURI
        ''' value.
        ''' </summary>
        <Xml.Serialization.XmlElement(ElementName:="URI", DataType:="anyURI", IsNullable:=False), EditorBrowsableAttribute(EditorBrowsableState.Never)> Public __URI As String
        <Xml.Serialization.XmlIgnore()> _
        Public Property Name() As String
            Get
                Return __Name
            End Get
            Set(ByVal Value As String)
                __Name = Value
            End Set
        End Property
        <Xml.Serialization.XmlIgnore()> _
        Public Property URI() As String
            Get
                Return __URI
            End Get
            Set(ByVal Value As String)
                __URI = Value
            End Set
        End Property
#End Region

#Region "Constructors"
        ''' <summary>
        ''' Linkクラスの引数なしコンストラクタ
        ''' </summary>
        ''' <remarks>
        ''' 空文字列が必須のプロパティであれば、ここに空文字列を入れておく。「初期化して下さい」という意味。
        ''' </remarks>
        Sub New()
            ' The setter stores the value as it is; nothing here checks that it is a well-formed
            ' URI.
            URI = String.Empty
        End Sub
#End Region


#Region "Public Methods"
        ''' <summary>
        ''' Linkクラスのスキーマ適合の修正メソッド
        ''' </summary>
        Public Sub MakeSchemaCompliant()
        End Sub
#End Region

#Region "DepthFirstTraversal"
        ''' <event>深さ優先探索での動作を担うイベントの定義</event>
        ''' <remarks>双方向木構造をもつクラスのそれぞれが、inOrderTraversalを起こすイベントを定義する</remarks>
        Public Shared Event DepthFirstTraversalEvent As DepthFirstTraversalDelegate

        ''' <summary>
        ''' Linkクラスのdfsをサポートするメソッド
        ''' </summary>
        ''' <param name="parent">自分のクラスの親クラスの変数のオブジェクト</param>
        ''' <param name="context">XMLツリーのコンテキスト情報を担う変数オブジェクト</param>
        ''' <remarks>
        ''' <see cref="Lanmerel.Bixpp.Schema21.BIX_ppConst.DepthFirstTraversal"/>と異なり、RaiseEventで発生する親クラスのイベントを取得している
        ''' </remarks>
        Public Sub DepthFirstTraversal(ByVal parent As Object, _
                           ByVal context As Object)

            ' Farm, Plant, Producer and Sound each pass themselves as parent, so a handler can
            ' tell which object owns this Link.
            RaiseEvent DepthFirstTraversalEvent(Me, parent, context)

        End Sub
#End Region

    End Class
End Namespace
