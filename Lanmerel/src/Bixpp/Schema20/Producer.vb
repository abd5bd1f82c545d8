' Describes a producer as a BIX-pp node: public fields drive XmlSerializer, and XmlIgnore
' properties wrap them. The Link getter creates a Link on first read, but the SubDivision and
' Brand getters return the field unchanged, so they give Nothing until assigned.
' DepthFirstTraversal raises this class's shared event for the Producer and then passes itself as
' parent to each child that exists. MakeSchemaCompliant is empty, so when BIX_pp calls it, the
' only effect comes from BIX_pp's getter creating the Producer.
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace Bixpp.Schema20
    ''' <summary>
    ''' Producerクラスの定義
    ''' </summary>
    ''' <remarks>
    ''' Producerに関する属性情報をもつクラスの定義。<br/>
    ''' 83行目の<see cref="Bix_pp.SubDivision"/>は、99行目あたりで定義されている。<br/>
    ''' </remarks>
    <Serializable(), XmlRoot("Producer", Namespace:="http://schema.example/BIX-pp/XMLSchema", IsNullable:=False)> _
  Partial Public Class Producer


#Region "プロパティ"
        <Xml.Serialization.XmlElement(ElementName:="ID", DataType:="string", IsNullable:=False), EditorBrowsable(EditorBrowsableState.Never)> Public __ID As String
        <Xml.Serialization.XmlElement(ElementName:="Name", DataType:="string", IsNullable:=False), EditorBrowsable(EditorBrowsableState.Never)> Public __Name As String
        <Xml.Serialization.XmlElement(ElementName:="PostAddress", DataType:="string", IsNullable:=False), EditorBrowsable(EditorBrowsableState.Never)> Public __PostAddress As String
        <Xml.Serialization.XmlElement(ElementName:="Phone", DataType:="string", IsNullable:=False), EditorBrowsable(EditorBrowsableState.Never)> Public __Phone As String
        <Xml.Serialization.XmlElement(ElementName:="FAX", DataType:="string", IsNullable:=False), EditorBrowsable(EditorBrowsableState.Never)> Public __FAX As String
        <Xml.Serialization.XmlElement(ElementName:="EmailAddress", DataType:="string", IsNullable:=False), EditorBrowsable(EditorBrowsableState.Never)> Public __EmailAddress As String
        <Xml.Serialization.XmlElement(GetType(Link), ElementName:="Link", IsNullable:=False), EditorBrowsable(EditorBrowsableState.Never)> Public __Link As Link
        ''' <summary>
        ''' Unlike Link, this child and Brand are never created on demand, so an unassigned one is
        ''' simply omitted from the output.
        ''' </summary>
        <Xml.Serialization.XmlElement(GetType(SubDivision), ElementName:="SubDivision", IsNullable:=False), EditorBrowsable(EditorBrowsableState.Never)> Public __SubDivision As SubDivision
        <Xml.Serialization.XmlElement(GetType(Brand), ElementName:="Brand", IsNullable:=False), EditorBrowsable(EditorBrowsableState.Never)> Public __Brand As Brand
        <Xml.Serialization.XmlElement(ElementName:="Comment", DataType:="string", IsNullable:=False), EditorBrowsable(EditorBrowsableState.Never)> Public __Comment As String
        <Xml.Serialization.XmlIgnore()> Public Property ID() As String
            Get
                Return __ID
            End Get
            Set(ByVal Value As String)
                __ID = Value
            End Set
        End Property
        <Xml.Serialization.XmlIgnore()> Public Property Name() As String
            Get
                Return __Name
            End Get
            Set(ByVal Value As String)
                __Name = Value
            End Set
        End Property
        <Xml.Serialization.XmlIgnore()> Public Property PostAddress() As String
            Get
                Return __PostAddress
            End Get
            Set(ByVal Value As String)
                    __PostAddress = Value
            End Set
        End Property
        <Xml.Serialization.XmlIgnore()> Public Property Phone() As String
            Get
                Return __Phone
            End Get
            Set(ByVal Value As String)
                __Phone = Value
            End Set
        End Property
        <Xml.Serialization.XmlIgnore()> Public Property FAX() As String
            Get
                Return __FAX
            End Get
            Set(ByVal Value As String)
                __FAX = Value
            End Set
        End Property
        <Xml.Serialization.XmlIgnore()> Public Property EmailAddress() As String
            Get
                Return __EmailAddress
            End Get
            Set(ByVal Value As String)
                __EmailAddress = Value
            End Set
        End Property
        <Xml.Serialization.XmlIgnore()> Public Property Link() As Link
            Get
                ' The first read creates a Link whose empty URI is then serialized under this
                ' Producer.
                If __Link Is Nothing Then __Link = New Link
                Return __Link
            End Get
            Set(ByVal Value As Link)
                __Link = Value
            End Set
        End Property
        ''' <summary>
        ''' Returns Nothing until assigned, so callers must check the result before using its
        ''' members.
        ''' </summary>
        <Xml.Serialization.XmlIgnore()> Public Property SubDivision() As SubDivision
            Get
                Return __SubDivision
            End Get
            Set(ByVal Value As SubDivision)
                __SubDivision = Value
            End Set
        End Property
        ''' <summary>
        ''' Same as SubDivision: there is no lazy creation, and the getter can return Nothing.
        ''' </summary>
        <Xml.Serialization.XmlIgnore()> Public Property Brand() As Brand
            Get
                Return __Brand
            End Get
            Set(ByVal Value As Brand)
                __Brand = Value
            End Set
        End Property
        <Xml.Serialization.XmlIgnore()> Public Property Comment() As String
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
        ''' Producerクラスの引数なしコンストラクタ
        ''' </summary>
        ''' <remarks>
        ''' 空文字列が必須のプロパティであれば、ここに空文字列を入れておく。「初期化して下さい」という意味。
        ''' </remarks>
        Sub New()
            ' These five are set to an empty string so their elements are always written; ID,
            ' Comment and the child objects start as Nothing and are omitted.
            Name = String.Empty
            PostAddress = String.Empty
            Phone = String.Empty
            FAX = String.Empty
            EmailAddress = String.Empty
        End Sub
#End Region

#Region "Public Methods"
        ''' <summary>
        ''' Producerクラスのスキーマ適合の修正メソッド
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
        '''Producerクラスのdfsをサポートするメソッド
        ''' </summary>
        ''' <param name="parent">自分のクラスの親クラスの変数のオブジェクト</param>
        ''' <param name="context">XMLツリーのコンテキスト情報を担う変数オブジェクト</param>
        ''' <remarks>
        ''' <see cref="Lanmerel.Bixpp.Schema21.BIX_ppConst.DepthFirstTraversal"/>と異なり、RaiseEventで発生する親クラスのイベントを取得している<br/>
        ''' ため、DepthFirstTraversalには第1引数し入れてしまっても問題ない。そのままthisを入れている<br/>
        ''' とこはPlantイベントリスナクラスを見てもらいたい。
        ''' </remarks>
    Public Sub DepthFirstTraversal(ByVal parent As Object, _
                       ByVal context As Object)

            ' The event fires before any child is visited, so a handler sees the Producer before
            ' its children; with no handler attached, nothing happens.
            RaiseEvent DepthFirstTraversalEvent(Me, parent, context)

            ' Fields are tested instead of properties so that walking the tree never creates empty
            ' children. Each child receives this Producer as its parent, in the order Link,
            ' SubDivision, Brand, then GISinformation, Image, Sound (declared in Producer.GisImageSound.vb).
            If Not __Link Is Nothing Then __Link.DepthFirstTraversal(Me, context)

            If Not __SubDivision Is Nothing Then __SubDivision.DepthFirstTraversal(Me, context)

            If Not __Brand Is Nothing Then __Brand.DepthFirstTraversal(Me, context)

            If Not __GISinformation Is Nothing Then __GISinformation.DepthFirstTraversal(Me, context)

            If Not __Image Is Nothing Then __Image.DepthFirstTraversal(Me, context)

            ' Sound visits its own Link, HexHeader and Base64Header in turn, so the walk goes
            ' depth first through them before returning here.
            If Not __Sound Is Nothing Then __Sound.DepthFirstTraversal(Me, context)

        End Sub
#End Region

    End Class
End Namespace
