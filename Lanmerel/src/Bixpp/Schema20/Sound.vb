' Holds a sound entry of the BIX-pp tree, with three child objects (Link, HexHeader and
' Base64Header) and no value fields of its own. Each child getter creates its child on first read.
' MakeSchemaCompliant reads all three through those getters, so afterwards all three exist and
' will be serialized, and it then calls each child's own MakeSchemaCompliant. DepthFirstTraversal
' raises the shared event and then visits the children in the same order.
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace Bixpp.Schema20
    ''' <summary>
    ''' Soundクラスの定義
    ''' </summary>
    ''' <remarks>
    ''' Soundに関する属性情報をもつクラスの定義。
    ''' </remarks>
    <Serializable(), XmlRoot("Sound", Namespace:="http://schema.example/BIX-pp/XMLSchema", IsNullable:=False)> _
  Public Class Sound

#Region "プロパティ"
        ''' <summary>
        ''' The constructor sets none of these fields, so a new Sound serializes as an empty Sound
        ''' element.
        ''' </summary>
        <Xml.Serialization.XmlElement(GetType(Link), ElementName:="Link", IsNullable:=False), EditorBrowsableAttribute(EditorBrowsableState.Never)> Public __Link As Link
        <Xml.Serialization.XmlElement(GetType(HexHeader), ElementName:="HexHeader", IsNullable:=False), EditorBrowsableAttribute(EditorBrowsableState.Never)> Public __HexHeader As HexHeader
        <Xml.Serialization.XmlElement(GetType(Base64Header), ElementName:="Base64Header", IsNullable:=False), EditorBrowsableAttribute(EditorBrowsableState.Never)> Public __Base64Header As Base64Header
        <Xml.Serialization.XmlIgnore()> _
        Public Property Link() As Link
            Get
                If __Link Is Nothing Then __Link = New Link
                Return __Link
            End Get
            Set(ByVal Value As Link)
                __Link = Value
            End Set
        End Property
        <Xml.Serialization.XmlIgnore()> _
        Public Property HexHeader() As HexHeader
            Get
                If __HexHeader Is Nothing Then __HexHeader = New HexHeader
                Return __HexHeader
            End Get
            Set(ByVal Value As HexHeader)
                __HexHeader = Value
            End Set
        End Property
        <Xml.Serialization.XmlIgnore()> _
           Public Property Base64Header() As Base64Header
            Get
                If __Base64Header Is Nothing Then __Base64Header = New Base64Header
                Return __Base64Header
            End Get
            Set(ByVal Value As Base64Header)
                __Base64Header = Value
            End Set
        End Property
#End Region


#Region "Constructors"
        ''' <summary>
        ''' Soundクラスの引数なしコンストラクタ
        ''' </summary>
        ''' <remarks>
        ''' 空文字列が必須のプロパティであれば、ここに空文字列を入れておく。「初期化して下さい」という意味。
        ''' </remarks>
        Sub New()
        End Sub
#End Region

#Region "Public Methods"
        ''' <summary>
        ''' Soundクラスのスキーマ適合の修正メソッド
        ''' </summary>
        ''' <remarks>
        ''' Link、HexHeader、Base64Headerのスキーマ適合の修正メソッドを呼ぶ。
        ''' </remarks>
        Public Sub MakeSchemaCompliant()
            ' Going through the properties is what creates missing children; calling these methods
            ' on the fields would throw NullReferenceException when a field is Nothing. Link's
            ' MakeSchemaCompliant is empty.
            Link.MakeSchemaCompliant()
            HexHeader.MakeSchemaCompliant()
            Base64Header.MakeSchemaCompliant()
        End Sub
#End Region


#Region "DepthFirstTraversal"
        ''' <event>深さ優先探索での動作を担うイベントの定義</event>
        ''' <remarks>
        ''' 双方向木構造をもつクラスのそれぞれが、inOrderTraversalを起こすイベントを定義する。<br/>
        ''' </remarks>
        Public Shared Event DepthFirstTraversalEvent As DepthFirstTraversalDelegate

        ''' <summary>
        ''' Soundクラスのdfsをサポートするメソッド
        ''' </summary>
        ''' <param name="parent">自分のクラスの親クラスの変数のオブジェクト</param>
        ''' <param name="context">XMLツリーのコンテキスト情報を担う変数オブジェクト</param>
        Public Sub DepthFirstTraversal(ByVal parent As Object, _
                       ByVal context As Object)

            RaiseEvent DepthFirstTraversalEvent(Me, parent, context)

            ' Field checks keep the traversal from creating children, unlike MakeSchemaCompliant,
            ' which creates all three.
            If Not __Link Is Nothing Then __Link.DepthFirstTraversal(Me, context)
            If Not __HexHeader Is Nothing Then __HexHeader.DepthFirstTraversal(Me, context)
            If Not __Base64Header Is Nothing Then __Base64Header.DepthFirstTraversal(Me, context)

        End Sub
#End Region

    End Class
End Namespace
