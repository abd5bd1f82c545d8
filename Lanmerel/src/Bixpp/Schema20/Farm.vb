' Describes a farm as a node of the BIX-pp tree: public fields carry the serialized values and
' XmlIgnore properties wrap them. The constructor sets three strings to empty and marks Area as
' specified. A new Farm therefore writes Name, PostAddress, Phone and an Area of 0, while unset
' strings and child objects stay Nothing and are omitted. Link, GISinformation and Image are
' created on first read of their properties. DepthFirstTraversal raises the shared event for this
' Farm and then visits whichever of those three children exist.
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace Bixpp.Schema20
    ''' <summary>
    ''' Farmクラスの定義
    ''' </summary>
    ''' <remarks>
    ''' Farmに関する属性情報をもつクラスの定義。
    ''' </remarks>
    <Serializable(), XmlRoot("Farm", Namespace:="http://schema.example/BIX-pp/XMLSchema", IsNullable:=False)> _
  Public Class Farm


#Region "プロパティ"
        <Xml.Serialization.XmlElement(ElementName:="ID", DataType:="string", IsNullable:=False), EditorBrowsableAttribute(EditorBrowsableState.Never)> Public __ID As String
        <Xml.Serialization.XmlElement(ElementName:="Name", DataType:="string", IsNullable:=False), EditorBrowsableAttribute(EditorBrowsableState.Never)> Public __Name As String
        <Xml.Serialization.XmlElement(ElementName:="PostAddress", DataType:="string", IsNullable:=False), EditorBrowsableAttribute(EditorBrowsableState.Never)> Public __PostAddress As String
        <Xml.Serialization.XmlElement(ElementName:="Phone", DataType:="string", IsNullable:=False), EditorBrowsableAttribute(EditorBrowsableState.Never)> Public __Phone As String
        ''' <summary>
        ''' Area is a value type, so __AreaSpecified decides whether its element is written; both
        ''' the setter and the constructor set that flag.
        ''' </summary>
        <Xml.Serialization.XmlElement(ElementName:="Area", DataType:="double", IsNullable:=False), EditorBrowsableAttribute(EditorBrowsableState.Never)> Public __Area As Double
        <Xml.Serialization.XmlIgnore(), EditorBrowsableAttribute(EditorBrowsableState.Never)> Public __AreaSpecified As Boolean
        <Xml.Serialization.XmlElement(ElementName:="FAX", DataType:="string", IsNullable:=False), EditorBrowsableAttribute(EditorBrowsableState.Never)> Public __FAX As String
        <Xml.Serialization.XmlElement(ElementName:="EmailAddress", DataType:="string", IsNullable:=False), EditorBrowsableAttribute(EditorBrowsableState.Never)> Public __EmailAddress As String
        ''' <summary>
        ''' Child objects have no Specified flag: a Nothing field is omitted, and any non-Nothing
        ''' object is written even if it is empty.
        ''' </summary>
        <Xml.Serialization.XmlElement(GetType(Link), ElementName:="Link", IsNullable:=False), EditorBrowsableAttribute(EditorBrowsableState.Never)> Public __Link As Link
        <Xml.Serialization.XmlElement(GetType(GISinformation), ElementName:="GISinformation", IsNullable:=False), EditorBrowsableAttribute(EditorBrowsableState.Never)> Public __GISinformation As GISinformation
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
        Public Property PostAddress() As String
            Get
                Return __PostAddress
            End Get
            Set(ByVal Value As String)
                __PostAddress = Value
            End Set
        End Property
        <Xml.Serialization.XmlIgnore()> _
        Public Property Phone() As String
            Get
                Return __Phone
            End Get
            Set(ByVal Value As String)
                __Phone = Value
            End Set
        End Property
        <Xml.Serialization.XmlIgnore()> _
        Public Property Area() As Double
            Get
                Return __Area
            End Get
            Set(ByVal Value As Double)
                __Area = Value
                __AreaSpecified = True
            End Set
        End Property
        <Xml.Serialization.XmlIgnore()> _
        Public Property FAX() As String
            Get
                Return __FAX
            End Get
            Set(ByVal Value As String)
                __FAX = Value
            End Set
        End Property
        <Xml.Serialization.XmlIgnore()> _
        Public Property EmailAddress() As String
            Get
                Return __EmailAddress
            End Get
            Set(ByVal Value As String)
                __EmailAddress = Value
            End Set
        End Property
        <Xml.Serialization.XmlIgnore()> _
        Public Property Link() As Link
            Get
                ' The first read creates an empty Link. Because Link's constructor sets URI to an
                ' empty string, the Farm output then holds a Link element with an empty URI. Test
                ' __Link to check for a Link without creating one.
                If __Link Is Nothing Then __Link = New Link
                Return __Link
            End Get
            Set(ByVal Value As Link)
                __Link = Value
            End Set
        End Property
        <Xml.Serialization.XmlIgnore()> _
        Public Property GISinformation() As GISinformation
            Get
                ' Same create-on-read rule for GISinformation: after this getter runs once, the
                ' child is serialized and visited by the traversal.
                If __GISinformation Is Nothing Then __GISinformation = New GISinformation
                Return __GISinformation
            End Get
            Set(ByVal Value As GISinformation)
                __GISinformation = Value
            End Set
        End Property
        <Xml.Serialization.XmlIgnore()> _
        Public Property Image() As Image
            Get
                ' Same create-on-read rule for Image.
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
        ''' Farmクラスの引数なしコンストラクタ
        ''' </summary>
        ''' <remarks>
        ''' 空文字列が必須のプロパティであれば、ここに空文字列を入れておく。「初期化して下さい」という意味。
        ''' </remarks>
        Sub New()
            ' These assignments go through properties that only store the value. An empty string,
            ' unlike Nothing, still produces an element.
            Name = String.Empty
            PostAddress = String.Empty
            Phone = String.Empty
            ' The flag is set on the field directly, so Area stays 0 but its element is written;
            ' assigning the Area property later keeps the flag True.
            __AreaSpecified = True
        End Sub
#End Region


#Region "Public Methods"
        ''' <summary>
        ''' Farmクラスのスキーマ適合の修正メソッド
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
        ''' Farmクラスのdfsをサポートするメソッド
        ''' </summary>
        ''' <param name="parent">自分のクラスの親クラスの変数のオブジェクト</param>
        ''' <param name="context">XMLツリーのコンテキスト情報を担う変数オブジェクト</param>
        Public Sub DepthFirstTraversal(ByVal parent As Object, _
                       ByVal context As Object)

            ' Pre-order: the shared event fires for this Farm before its children, with parent
            ' being the caller's object, which BIX_pp passes as itself.
            RaiseEvent DepthFirstTraversalEvent(Me, parent, context)

            ' Children are reached by field so the walk creates nothing. The order is Link,
            ' GISinformation, then Image, and each receives this Farm as its parent.
            If Not __Link Is Nothing Then __Link.DepthFirstTraversal(Me, context)
            If Not __GISinformation Is Nothing Then __GISinformation.DepthFirstTraversal(Me, context)
            If Not __Image Is Nothing Then __Image.DepthFirstTraversal(Me, context)

        End Sub
#End Region

    End Class
End Namespace
