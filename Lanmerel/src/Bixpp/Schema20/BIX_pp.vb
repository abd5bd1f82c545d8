' Holds the root of a BIX-pp document for XmlSerializer. The public double-underscore fields are
' what gets written and read, while the same-named properties are all marked XmlIgnore and are the
' API that code uses. Value-type fields have a Boolean __XSpecified flag, which the serializer
' checks to decide whether the element appears, and every date setter turns that flag on.
' Child-object getters create an empty child on first read, so reading a property is enough to
' make its element appear in the output. DepthFirstTraversal walks the tree by fields: it raises
' this class's shared event first, then visits Producer, Farm, each Cultivation,
' RecordingDefinition and RecordSet.
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace Bixpp.Schema20
#Region "BIXClass"

    ''' <summary>
    ''' BIX-ppクラスの定義
    ''' </summary>
    ''' <remarks>
    ''' BIX-ppに関する属性情報をもつクラスの定義。
    ''' インスタンス化すると、Web上でBIX-ppで公開している通りの
    ''' XML文書が作成できるだけの情報をもつ。
    ''' </remarks>
    <Serializable(), XmlRoot("BIX-pp", Namespace:="http://schema.example/BIX-pp/XMLSchema", IsNullable:=False)> _
Public Class BIX_pp
        ''' <remarks><c>VersionSpecified = True</c>とすれば、要素を生成する</remarks>
#Region "プロパティ"
        ''' <summary>
        ''' Its Specified flag starts as True, so a new document writes Version as 0 until the
        ''' property is set.
        ''' </summary>
        <Xml.Serialization.XmlElement(ElementName:="Version", DataType:="float", IsNullable:=False), EditorBrowsableAttribute(EditorBrowsableState.Never)> Public __Version As Single
        <Xml.Serialization.XmlIgnore, EditorBrowsableAttribute(EditorBrowsableState.Never)> Public __VersionSpecified As Boolean = True
        <Xml.Serialization.XmlElement(ElementName:="Create", DataType:="dateTime", IsNullable:=False), EditorBrowsableAttribute(EditorBrowsableState.Never)> Public __Create As Date
        <Xml.Serialization.XmlIgnore, EditorBrowsableAttribute(EditorBrowsableState.Never)> Public __CreateSpecified As Boolean
        <Xml.Serialization.XmlElement(ElementName:="Update", DataType:="dateTime", IsNullable:=False), EditorBrowsableAttribute(EditorBrowsableState.Never)> Public __Update As Date
        <Xml.Serialization.XmlIgnore, EditorBrowsableAttribute(EditorBrowsableState.Never)> Public __UpdateSpecified As Boolean
        ''' <summary>
        ''' This field is initialised to the current local time, but __CompleteSpecified stays False
        ''' and the constructor does not touch it. Complete is therefore omitted unless the Complete
        ''' or CompleteUtc setter runs.
        ''' </summary>
        <Xml.Serialization.XmlElement(ElementName:="Complete", DataType:="dateTime", IsNullable:=False), EditorBrowsableAttribute(EditorBrowsableState.Never)> Public __Complete As Date = Date.Now
        <Xml.Serialization.XmlIgnore, EditorBrowsableAttribute(EditorBrowsableState.Never)> Public __CompleteSpecified As Boolean
        <Xml.Serialization.XmlElement(GetType(Producer), ElementName:="Producer", IsNullable:=False), EditorBrowsableAttribute(EditorBrowsableState.Never)> Public __Producer As Producer
        <Xml.Serialization.XmlElement(GetType(Farm), ElementName:="Farm", IsNullable:=False), EditorBrowsableAttribute(EditorBrowsableState.Never)> Public __Farm As Farm
        ''' <summary>
        ''' XmlElement on a collection writes each item as a repeated Cultivation element directly
        ''' under the root, with no wrapper element around them.
        ''' </summary>
        <Xml.Serialization.XmlElement(GetType(Cultivation), ElementName:="Cultivation", IsNullable:=False), EditorBrowsableAttribute(EditorBrowsableState.Never)> Public __CultivationCollection As CultivationCollection
        ''' <summary>
        ''' DataType date makes the serializer write only the calendar part, so any time of day held
        ''' in this field is lost in the XML.
        ''' </summary>
        <Xml.Serialization.XmlElement(ElementName:="Start", DataType:="date", IsNullable:=False), EditorBrowsableAttribute(EditorBrowsableState.Never)> Public __Start As Date
        <Xml.Serialization.XmlIgnore, EditorBrowsableAttribute(EditorBrowsableState.Never)> Public __StartSpecified As Boolean
        <Xml.Serialization.XmlElement(GetType(RecordingDefinition), ElementName:="RecordingDefinition", IsNullable:=False), EditorBrowsableAttribute(EditorBrowsableState.Never)> Public __RecordingDefinition As RecordingDefinition
        <Xml.Serialization.XmlElement(GetType(RecordSet), ElementName:="RecordSet", IsNullable:=False), EditorBrowsableAttribute(EditorBrowsableState.Never)> Public __RecordSet As RecordSet

        <Xml.Serialization.XmlIgnore()> _
        Public Property Version() As Single
            Get
                Return __Version
            End Get
            Set(ByVal Value As Single)
                __Version = Value
                ' Setting the property, even to 0, keeps the element in the output; writing
                ' __Version directly leaves the flag as it was.
                __VersionSpecified = True
            End Set
        End Property

        ''' <remarks>ローカル時刻をCreateにいれる；↓のしたのメソッドにより、UTCにみたてられる。<br/>
        ''' つまり、クライアントやサーバーは、UTCを自動的に知ることができる。</remarks>
        <Xml.Serialization.XmlIgnore()> _
        Public Property Create() As Date
            Get
                Return __Create
            End Get
            Set(ByVal Value As Date)
                __Create = Value
                __CreateSpecified = True
            End Set
        End Property
        ''' <summary>
        ''' This is a UTC view over the same __Create field: the getter converts the stored local
        ''' time to UTC and the setter converts back to local. For example, in a UTC+9 zone a UTC
        ''' value of 03:00 is stored as 12:00 and read back as 03:00. A value whose Kind is
        ''' Unspecified is taken as UTC by ToLocalTime.
        ''' </summary>
        <Xml.Serialization.XmlIgnore()> _
Public Property CreateUtc() As Date
            Get
                Return __Create.ToUniversalTime
            End Get
            Set(ByVal Value As Date)
                __Create = Value.ToLocalTime
                __CreateSpecified = True
            End Set
        End Property
        ''' <remarks>ローカル時刻をUpdateにいれる；↓のしたのメソッドにより、UTCにみたてられる。<br/>
        ''' つまり、クライアントやサーバーは、UTCを自動的に知ることができる。</remarks>
        <Xml.Serialization.XmlIgnore()> _
        Public Property Update() As Date
            Get
                Return __Update
            End Get
            Set(ByVal Value As Date)
                __Update = Value
                __UpdateSpecified = True
            End Set
        End Property
        ''' <summary>
        ''' Same conversion pair as CreateUtc, applied to __Update and its flag.
        ''' </summary>
        <Xml.Serialization.XmlIgnore()> _
Public Property UpdateUtc() As Date
            Get
                Return __Update.ToUniversalTime
            End Get
            Set(ByVal Value As Date)
                __Update = Value.ToLocalTime
                __UpdateSpecified = True
            End Set
        End Property
        ''' <remarks>ローカル時刻をCompleteにいれる；↓のしたのメソッドにより、UTCにみたてられる。<br/>
        ''' つまり、クライアントやサーバーは、UTCを自動的に知ることができる。</remarks>
        <Xml.Serialization.XmlIgnore()> _
Public Property Complete() As Date
            Get
                Return __Complete
            End Get
            Set(ByVal Value As Date)
                __Complete = Value
                __CompleteSpecified = True
            End Set
        End Property
        ''' <summary>
        ''' Same conversion pair for __Complete; the Complete and CompleteUtc setters are the only
        ''' shown way to make the Complete element appear.
        ''' </summary>
        <Xml.Serialization.XmlIgnore()> _
        Public Property CompleteUtc() As Date
            Get
                Return __Complete.ToUniversalTime
            End Get
            Set(ByVal Value As Date)
                __Complete = Value.ToLocalTime
                __CompleteSpecified = True
            End Set
        End Property
        ''' <summary>
        ''' Reading this getter creates an empty Producer if none exists, and that Producer is then
        ''' serialized. Code that only wants to check whether a Producer exists should test
        ''' __Producer instead.
        ''' </summary>
        <Xml.Serialization.XmlIgnore()> _
        Public Property Producer() As Producer
            Get
                If __Producer Is Nothing Then __Producer = New Producer
                Return __Producer
            End Get
            Set(ByVal Value As Producer)
                __Producer = Value
            End Set
        End Property
        <Xml.Serialization.XmlIgnore()> _
        Public Property Farm() As Farm
            Get
                If __Farm Is Nothing Then __Farm = New Farm
                Return __Farm
            End Get
            Set(ByVal Value As Farm)
                __Farm = Value
            End Set
        End Property
        <Xml.Serialization.XmlIgnore()> _
        Public Property CultivationCollection() As CultivationCollection
            Get
                ' A new document has no Cultivation items until something adds them;
                ' MakeSchemaCompliant adds one when the count is zero.
                If __CultivationCollection Is Nothing Then __CultivationCollection = New CultivationCollection
                Return __CultivationCollection
            End Get
            Set(ByVal value As CultivationCollection)
                __CultivationCollection = value
            End Set
        End Property
        <Xml.Serialization.XmlIgnore()> _
        Public Property Start() As Date
            Get
                Return __Start
            End Get
            Set(ByVal Value As Date)
                __Start = Value
                __StartSpecified = True
            End Set
        End Property
        ''' <summary>
        ''' Same local/UTC conversion for __Start. Because the element keeps only the date, the
        ''' local value that gets stored can fall on a different calendar day than the UTC value
        ''' passed in.
        ''' </summary>
        <Xml.Serialization.XmlIgnore()> _
Public Property StartUtc() As Date
            Get
                Return __Start.ToUniversalTime
            End Get
            Set(ByVal Value As Date)
                __Start = Value.ToLocalTime
                __StartSpecified = True
            End Set
        End Property
        <Xml.Serialization.XmlIgnore()> _
        Public Property RecordingDefinition() As RecordingDefinition
            Get
                If __RecordingDefinition Is Nothing Then __RecordingDefinition = New RecordingDefinition
                Return __RecordingDefinition
            End Get
            Set(ByVal Value As RecordingDefinition)
                __RecordingDefinition = Value
            End Set
        End Property
        <Xml.Serialization.XmlIgnore()> _
        Public Property RecordSet() As RecordSet
            Get
                If __RecordSet Is Nothing Then __RecordSet = New RecordSet
                Return __RecordSet
            End Get
            Set(ByVal value As RecordSet)
                __RecordSet = value
            End Set
        End Property
#End Region

#Region "Constructors"
        ''' <summary>
        ''' BIX-ppクラスの引数なしコンストラクタ
        ''' </summary>
        ''' <remarks>
        ''' 空文字列が必須のプロパティであれば、ここに空文字列を入れておく。「初期化して下さい」という意味。
        ''' </remarks>
        Sub New()
            ' Each assignment goes through its property setter, so Create, Update and Start are
            ' all marked as specified and written, while Complete is left unspecified.
            Create = Date.Now
            Update = Date.Now
            Start = Date.Now
        End Sub
#End Region

#Region "Public Methods"
        ''' <summary>
        ''' BIX-ppクラスのスキーマ適合の修正メソッド
        ''' </summary>
        ''' <remarks>
        ''' Producer、Farm、Cultivationのスキーマ適合の修正メソッドを呼ぶ
        ''' </remarks>
        Public Sub MakeSchemaCompliant()
            ' The getters create Producer and Farm if they are missing, so both elements exist
            ' after this call; the MakeSchemaCompliant methods of Producer and Farm are empty, so
            ' nothing more happens to them.
            Me.Producer.MakeSchemaCompliant()
            Me.Farm.MakeSchemaCompliant()
            ' Only an empty collection is touched: one Cultivation is obtained from Add and made
            ' compliant, and existing Cultivations are left as they are. RecordingDefinition and
            ' RecordSet are not touched at all.
            If Me.CultivationCollection.Count = 0 Then
                Dim ca As Cultivation = Me.CultivationCollection.Add
                ca.MakeSchemaCompliant()
            End If
        End Sub
#End Region

#Region "DepthFirstTraversal"
        ''' <event>深さ優先探索での動作を担うイベントの定義</event>
        ''' <remarks>双方向木構造をもつクラスのそれぞれが、inOrderTraversalを起こすイベントを定義する</remarks>
        Public Shared Event DepthFirstTraversalEvent As DepthFirstTraversalDelegate

        ''' <summary>
        ''' BIX-ppクラスのdfsをサポートするメソッド
        ''' </summary>
        ''' <param name="parent">自分のクラスの親クラスの変数のオブジェクト、ここではDatasetのクラスオブジェクト＝仮想親</param>
        ''' <param name="context">XMLツリーのコンテキスト情報を担う変数オブジェクト、ここではcontext＝nothing</param>
        ''' <remarks>
        ''' <see cref="Webpp.BIX_ppConst.DepthFirstTraversal"/>
        ''' </remarks>
        Public Sub DepthFirstTraversal(ByVal parent As Object, _
                                           ByVal context As Object)

            ' The event is raised before any child is visited, so handlers see nodes in pre-order
            ' with the parent first. It is Shared, so one handler receives every BIX_pp instance;
            ' with no handler attached, RaiseEvent does nothing.
            RaiseEvent DepthFirstTraversalEvent(Me, parent, context)

            ' Fields are tested instead of properties so the walk never creates empty children.
            ' Each child gets Me as its parent, and the same context is passed down unchanged.
            If Not __Producer Is Nothing Then __Producer.DepthFirstTraversal(Me, context)
            If Not __Farm Is Nothing Then __Farm.DepthFirstTraversal(Me, context)

            If Not __CultivationCollection Is Nothing Then
                ' Cultivations are visited in the collection's enumeration order, after Producer
                ' and Farm and before RecordingDefinition and RecordSet.
                For Each c As Cultivation In __CultivationCollection
                    c.DepthFirstTraversal(Me, context)
                Next
            End If

            If Not __RecordingDefinition Is Nothing Then __RecordingDefinition.DepthFirstTraversal(Me, context)
            If Not __RecordSet Is Nothing Then __RecordSet.DepthFirstTraversal(Me, context)
        End Sub

#End Region

    End Class
#End Region
End Namespace
