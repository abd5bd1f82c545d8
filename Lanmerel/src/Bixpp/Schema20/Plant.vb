' Describes a cultivated plant as a BIX-pp node, with public fields for serialization and
' XmlIgnore properties as the API. The constructor sets only Name to an empty string, so a new
' Plant writes just an empty Name element. ID, Family, AcademicName, Cultivar, Origin and Comment
' appear only once they are given a value. Link and Image are created on first read of their
' properties. DepthFirstTraversal raises this class's shared event and then visits Link and Image
' when they are present.
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace Bixpp.Schema20
    ''' <summary>
    ''' Plantクラスの定義
    ''' </summary>
    ''' <remarks>
    ''' Plantに関する属性情報をもつクラスの定義。
    ''' このクラスをインスタンス化すると、対象の栽培物から収穫できた
    ''' 生産単位を表す情報を記録するためのXMLタグセットが得られる。<br/>
    ''' </remarks>
    <Serializable(), XmlRoot("Plant", Namespace:="http://schema.example/BIX-pp/XMLSchema", IsNullable:=False)> _
  Public Class Plant

#Region "プロパティ"
        ''' <summary>
        ''' Plain string fields have no Specified flag: Nothing omits the element, and any other
        ''' value, including an empty string, writes it.
        ''' </summary>
        <Xml.Serialization.XmlElement(ElementName:="ID", DataType:="string", IsNullable:=False), EditorBrowsableAttribute(EditorBrowsableState.Never)> Public __ID As String
        <Xml.Serialization.XmlElement(ElementName:="Name", DataType:="string", IsNullable:=False), EditorBrowsableAttribute(EditorBrowsableState.Never)> Public __Name As String
        <Xml.Serialization.XmlElement(ElementName:="Family", DataType:="string", IsNullable:=False), EditorBrowsableAttribute(EditorBrowsableState.Never)> Public __Family As String
        <Xml.Serialization.XmlElement(ElementName:="AcademicName", DataType:="string", IsNullable:=False), EditorBrowsableAttribute(EditorBrowsableState.Never)> Public __AcademicName As String
        <Xml.Serialization.XmlElement(ElementName:="Cultivar", DataType:="string", IsNullable:=False), EditorBrowsableAttribute(EditorBrowsableState.Never)> Public __Cultivar As String
        <Xml.Serialization.XmlElement(ElementName:="Origin", DataType:="string", IsNullable:=False), EditorBrowsableAttribute(EditorBrowsableState.Never)> Public __Origin As String
        <Xml.Serialization.XmlElement(GetType(Link), ElementName:="Link", IsNullable:=False), EditorBrowsableAttribute(EditorBrowsableState.Never)> Public __Link As Link
        <Xml.Serialization.XmlElement(GetType(Image), ElementName:="Image", IsNullable:=False), EditorBrowsableAttribute(EditorBrowsableState.Never)> Public __Image As Image
        <Xml.Serialization.XmlElement(ElementName:="Comment", DataType:="string", IsNullable:=False), EditorBrowsableAttribute(EditorBrowsableState.Never)> Public __Comment As String
        <Xml.Serialization.XmlIgnore()> _
        Public Property ID() As String
            Get
                Return __ID
            End Get
            Set(ByVal Value As String)
                __ID = Value
            End Set
        End Property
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
         Public Property Family() As String
            Get
                Return __Family
            End Get
            Set(ByVal Value As String)
                __Family = Value
            End Set
        End Property
        <Xml.Serialization.XmlIgnore()> _
        Public Property AcademicName() As String
            Get
                Return __AcademicName
            End Get
            Set(ByVal Value As String)
                __AcademicName = Value
            End Set
        End Property
        <Xml.Serialization.XmlIgnore()> _
        Public Property Cultivar() As String
            Get
                Return __Cultivar
            End Get
            Set(ByVal Value As String)
                __Cultivar = Value
            End Set
        End Property
        <Xml.Serialization.XmlIgnore()> _
          Public Property Origin() As String
            Get
                Return __Origin
            End Get
            Set(ByVal Value As String)
                __Origin = Value
            End Set
        End Property
        <Xml.Serialization.XmlIgnore()> _
        Public Property Link() As Link
            Get
                ' Reading Link creates an empty one, which is then serialized with an empty URI;
                ' check __Link to test for a Link without creating one.
                If __Link Is Nothing Then __Link = New Link
                Return __Link
            End Get
            Set(ByVal Value As Link)
                __Link = Value
            End Set
        End Property
        <Xml.Serialization.XmlIgnore()> _
        Public Property Image() As Image
            Get
                ' Same create-on-read rule for Image; once created, the Image is part of both the
                ' output and the traversal.
                If __Image Is Nothing Then __Image = New Image
                Return __Image
            End Get
            Set(ByVal Value As Image)
                __Image = Value
            End Set
        End Property
        <Xml.Serialization.XmlIgnore()> _
        Public Property Comment() As String
            Get
                Return __Comment
            End Get
            Set(ByVal Value As String)
                __Comment = Value
            End Set
        End Property
#End Region

#Region "Constructors"
        ''' <summary>
        ''' Plantクラスの引数なしコンストラクタ
        ''' </summary>
        ''' <remarks>
        ''' 空文字列が必須のプロパティであれば、ここに空文字列を入れておく。「初期化して下さい」という意味。<br/>
        ''' </remarks>
        Sub New()
            ' Name is the only element a new Plant guarantees, and its MakeSchemaCompliant adds
            ' nothing further.
            Name = String.Empty
        End Sub
#End Region

#Region "Public Methods"
        ''' <summary>
        ''' Plantクラスのスキーマ適合の修正メソッド
        ''' </summary>
        Public Sub MakeSchemaCompliant()
        End Sub
#End Region

#Region "DepthFirstTraversal"
        ''' <event>深さ優先探索での動作を担うイベントの定義</event>
        ''' <remarks>
        ''' 双方向木構造をもつクラスのそれぞれが、inOrderTraversalを起こすイベントを定義する。<br/>
        ''' </remarks>
        Public Shared Event DepthFirstTraversalEvent As DepthFirstTraversalDelegate

        ''' <summary>
        ''' Plantクラスのdfsをサポートするメソッド
        ''' </summary>
        ''' <param name="parent">自分のクラスの親クラスの変数のオブジェクト</param>
        ''' <param name="context">XMLツリーのコンテキスト情報を担う変数オブジェクト</param>
        Public Sub DepthFirstTraversal(ByVal parent As Object, _
                                           ByVal context As Object)

            ' Handlers run for this Plant before its Link and Image, and each of those then
            ' receives this Plant as its parent.
            RaiseEvent DepthFirstTraversalEvent(Me, parent, context)

            ' Fields are tested so that the traversal leaves absent children absent instead of
            ' creating them.
            If Not __Link Is Nothing Then __Link.DepthFirstTraversal(Me, context)
            If Not __Image Is Nothing Then __Image.DepthFirstTraversal(Me, context)

        End Sub
#End Region

    End Class
End Namespace
