' Holds a Vector node, whose items are written as repeated Set string elements beside a
' NumberOfItem count. The constructor sets NumberOfItem to an empty string so that element is
' always written, and SetCollection is created on first read. DepthFirstTraversal raises only the
' shared event and does not descend into the Set items.
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace Bixpp.Schema20
    ''' <summary>
    ''' Vectorクラスの定義(Vector要素の名前は、Data要素)
    ''' </summary>
    ''' <remarks>
    ''' Vectorに関する属性情報をもつクラスの定義。
    ''' </remarks>
    <Serializable(), XmlRoot("Vector", Namespace:="http://schema.example/BIX-pp/XMLSchema", IsNullable:=False)> _
Public Class Vector
#Region "Fields"

#Region "プロパティ"
        ''' <summary>
        ''' The field is declared as String with DataType integer. The value is stored exactly as
        ''' given, and nothing here keeps it equal to the number of Set items.
        ''' </summary>
        <Xml.Serialization.XmlElement(ElementName:="NumberOfItem", DataType:="integer", IsNullable:=False), EditorBrowsableAttribute(EditorBrowsableState.Never)> Public __NumberOfItem As String
        ''' <summary>
        ''' XmlElement with String as the item type writes each collection item as its own Set
        ''' element, with no wrapper around them.
        ''' </summary>
        <Xml.Serialization.XmlElement(GetType(String), ElementName:="Set", IsNullable:=False), EditorBrowsableAttribute(EditorBrowsableState.Never)> Public __SetCollection As SetCollection
        <Xml.Serialization.XmlIgnore()> _
        Public Property NumberOfItem() As String
            Get
                Return __NumberOfItem
            End Get
            Set(ByVal Value As String)
                __NumberOfItem = Value
            End Set
        End Property
        <Xml.Serialization.XmlIgnore()> _
        Public Property SetCollection() As SetCollection
            Get
                If __SetCollection Is Nothing Then __SetCollection = New SetCollection
                Return __SetCollection
            End Get
            Set(ByVal value As SetCollection)
                __SetCollection = value
            End Set
        End Property
#End Region

#End Region

#Region "Constructors"
        ''' <summary>
        ''' Vectorクラスの空の引数コンストラクタ
        ''' </summary>
        ''' <remarks>
        ''' 空文字列が必須のプロパティであれば、ここに空文字列を入れておく。「初期化して下さい」という意味。<br/>
        ''' </remarks>
        Sub New()
            ' An empty string still writes an empty NumberOfItem element, whereas Nothing would
            ' omit it.
            NumberOfItem = String.Empty
        End Sub
#End Region

#Region "Public Methods"
        ''' <summary>
        ''' Vectorクラスのスキーマ適合の修正メソッド
        ''' </summary>
        Public Sub MakeSchemaCompliant()
        End Sub
#End Region


#Region "DepthFirstTraversal"
        ''' <event>深さ優先探索での動作を担うイベントの定義</event>
        ''' <remarks>
        ''' 双方向木構造をもつクラスのそれぞれが、inOrderTraversalを起こすイベントを定義する<br/>
        ''' </remarks>
        Public Shared Event DepthFirstTraversalEvent As DepthFirstTraversalDelegate

        ''' <summary>
        ''' Vectorクラスのdfsをサポートするメソッド
        ''' </summary>
        ''' <param name="parent">自分のクラスの親クラスの変数のオブジェクト</param>
        ''' <param name="context">XMLツリーのコンテキスト情報を担う変数オブジェクト</param>
        Public Sub DepthFirstTraversal(ByVal parent As Object, _
           ByVal context As Object)

            ' Only this Vector is reported; the Set strings are not visited.
            RaiseEvent DepthFirstTraversalEvent(Me, parent, context)

        End Sub
#End Region


    End Class
End Namespace
