Option Strict Off
Option Explicit On

Imports System.ComponentModel

Namespace Bixpp.Schema20

  '''<summary>
  ''' サンプルの生産者の情報を表すクラス
  '''</summary>
  <System.Serializable(), _
   System.Xml.Serialization.XmlRootAttribute(ElementName:="Producer", [Namespace]:="http://w3.bixpp.example/BIX-pp/XMLSchema", IsNullable:=False)> _
  Public Class Producer

    ''' <summary>
    ''' Fires when reaches an instance of this element (primitive or class) in traversal algorithm.
    ''' </summary>
    Public Shared Event DepthFirstTraversalEvent As DepthFirstTraversalDelegate


    ''' <comment>Use <see cref="ID">ID Property</see> instead of this public field.</comment>
    <EditorBrowsable(ComponentModel.EditorBrowsableState.Advanced), _
     System.Xml.Serialization.XmlElement(ElementName:="ID", IsNullable:=False, DataType:="string")> _
    Public __ID As String

    ''' <comment>Use <see cref="Name">Name Property</see> instead of this public field.</comment>
    <EditorBrowsable(ComponentModel.EditorBrowsableState.Advanced), _
         System.Xml.Serialization.XmlElement(ElementName:="Name", IsNullable:=False, DataType:="string")> _
    Public __Name As String

    ''' <comment>Use <see cref="PostAddress">PostAddress Property</see> instead of this public field.</comment>
    <EditorBrowsable(ComponentModel.EditorBrowsableState.Advanced), _
         System.Xml.Serialization.XmlElement(ElementName:="PostAddress", IsNullable:=False, DataType:="string")> _
    Public __PostAddress As String

    ''' <comment>Use <see cref="Phone">Phone Property</see> instead of this public field.</comment>
    <EditorBrowsable(ComponentModel.EditorBrowsableState.Advanced), _
         System.Xml.Serialization.XmlElement(ElementName:="Phone", IsNullable:=False, DataType:="string")> _
    Public __Phone As String

    ''' <comment>Use <see cref="FAX">FAX Property</see> instead of this public field.</comment>
    <EditorBrowsable(ComponentModel.EditorBrowsableState.Advanced), _
     System.Xml.Serialization.XmlElement(ElementName:="FAX", IsNullable:=False, DataType:="string")> _
    Public __FAX As String

    ''' <comment>Use <see cref="EmailAddress">EmailAddress Property</see> instead of this public field.</comment>
    <EditorBrowsable(ComponentModel.EditorBrowsableState.Advanced), _
     System.Xml.Serialization.XmlElement(ElementName:="EmailAddress", IsNullable:=False, DataType:="string")> _
    Public __EmailAddress As String

    ''' <comment>Use <see cref="Link">Link Property</see> instead of this public field.</comment>
    <EditorBrowsable(ComponentModel.EditorBrowsableState.Advanced), _
       System.Xml.Serialization.XmlElement(GetType(Link), ElementName:="Link", IsNullable:=False)> _
    Public __Link As Link

    ''' <comment>Use <see cref="GISinformation">GISinformation Property</see> instead of this public field.</comment>
    <System.Xml.Serialization.XmlElement(GetType(GISinformation), ElementName:="GISinformation", IsNullable:=False)> _
    <EditorBrowsable(ComponentModel.EditorBrowsableState.Advanced)> _
    Public __GISinformation As GISinformation


    ''' <comment>Use <see cref="Image">Image Property</see> instead of this public field.</comment>
    <EditorBrowsable(ComponentModel.EditorBrowsableState.Advanced), _
     System.Xml.Serialization.XmlElement(GetType(Image), ElementName:="Image", IsNullable:=False)> _
    Public __Image As Image

    ''' <comment>Use <see cref="Sound">Sound Property</see> instead of this public field.</comment>
    <System.Xml.Serialization.XmlElement(GetType(Sound), ElementName:="Sound", IsNullable:=False), _
     EditorBrowsable(ComponentModel.EditorBrowsableState.Advanced)> _
    Public __Sound As Sound

    ''' <comment>Use <see cref="Comment">Comment Property</see> instead of this public field.</comment>
    <EditorBrowsable(ComponentModel.EditorBrowsableState.Advanced), _
     System.Xml.Serialization.XmlElement(ElementName:="Comment", IsNullable:=False, DataType:="string")> _
    Public __Comment As String


    ''' <summary>
    ''' 生産者の管理する固有の ID
    ''' </summary>
    <System.Xml.Serialization.XmlIgnore()> _
    Public Property ID() As String
        Get
            Return __ID
        End Get
        Set(ByVal Value As String)
            __ID = Value
        End Set
    End Property

    ''' <summary>
    ''' 生産者の所属する機関名．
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
    ''' 所属機関等の所在地
    ''' </summary>
    <System.Xml.Serialization.XmlIgnore()> _
    Public Property PostAddress() As String
        Get
            Return __PostAddress
        End Get
        Set(ByVal Value As String)
            __PostAddress = Value
        End Set
    End Property

    ''' <summary>
    ''' 所属機関等の電話番号．
    ''' </summary>
    <System.Xml.Serialization.XmlIgnore()> _
    Public Property Phone() As String
        Get
            Return __Phone
        End Get
        Set(ByVal Value As String)
            __Phone = Value
        End Set
    End Property

    ''' <summary>
    ''' 所属機関等の FAX 番号．
    ''' </summary>
    <System.Xml.Serialization.XmlIgnore()> _
    Public Property FAX() As String
        Get
            Return __FAX
        End Get
        Set(ByVal Value As String)
            __FAX = Value
        End Set
    End Property

    ''' <summary>
    ''' 個人レベル単位アクセスが可能なメールアドレス．
    ''' </summary>
    <System.Xml.Serialization.XmlIgnore()> _
    Public Property EmailAddress() As String
        Get
            Return __EmailAddress
        End Get
        Set(ByVal Value As String)
            __EmailAddress = Value
        End Set
    End Property

    ''' <summary>
    ''' データ内の関連データへのリンク情報
    ''' <subelement cref="Link">Link :データへのリンク</subelement>
    ''' </summary>
    <System.Xml.Serialization.XmlIgnore()> _
    Public Property Link() As Link
        Get
            ' Reading Link creates an empty Link when none exists, and the new element is then
            ' serialized. Test __Link to check presence without adding one.
            If __Link Is Nothing Then
                __Link = New Link
            End If

            Return __Link
        End Get
        Set(ByVal value As Link)
            __Link = value
        End Set
    End Property

    ''' <summary>
    ''' GIS 情報
    ''' <subelement cref="Schema20.GISinformation">GISinformation: 緯度，経度，高度，測地系から構成される</subelement>
    ''' </summary>
    <System.Xml.Serialization.XmlIgnore()> _
    Public Property GISinformation() As GISinformation
        Get
            ' This is the same lazy creation for GISinformation. Any read of this property adds a
            ' GISinformation element to the output.
            If __GISinformation Is Nothing Then
                __GISinformation = New GISinformation
            End If

            Return __GISinformation
        End Get
        Set(ByVal Value As GISinformation)
            __GISinformation = Value
        End Set
    End Property

    ''' <summary>
    ''' 画像データに関する表現
    ''' <subelement cref="Schema20.Image">Image :画像を表すデータ型</subelement>
    ''' </summary>
    <System.Xml.Serialization.XmlIgnore()> _
    Public Property Image() As Image
        Get
            ' Only the Image itself is created here. Its Link, HexHeader and Base64Header stay
            ' absent until they are read or MakeSchemaCompliant is called on the Image.
            If __Image Is Nothing Then
                __Image = New Image
            End If

            Return __Image
        End Get
        Set(ByVal Value As Image)
            __Image = Value
        End Set
    End Property

    ''' <summary>
    ''' 音声データに関する表現
    ''' <subelement cref="Schema20.Sound">Sound :音声データを表すデータ型</subelement>
    ''' </summary>
    <System.Xml.Serialization.XmlIgnore()> _
    Public Property Sound() As Sound
        Get
            ' Any read of Sound creates an empty Sound, which is then serialized and visited in
            ' the traversal.
            If __Sound Is Nothing Then
                __Sound = New Sound
            End If

            Return __Sound
        End Get
        Set(ByVal Value As Sound)
            __Sound = Value
        End Set
    End Property

    ''' <summary>
    ''' 生産者に関する備考
    ''' </summary>
    <System.Xml.Serialization.XmlIgnore()> _
    Public Property Comment() As String
        Get
            Return __Comment
        End Get
        Set(ByVal Value As String)
            __Comment = Value
        End Set
    End Property


    ''' <summary>
    ''' Name, PostAddress and Phone start empty so their elements are always written. ID, FAX,
    ''' EmailAddress and Comment stay Nothing and are left out until they are set.
    ''' </summary>
    Public Sub New()
        Me.Name = String.Empty
        Me.PostAddress = String.Empty
        Me.Phone = String.Empty
    End Sub


    ''' <summary>
    ''' No child is created or adjusted here, so calling this leaves Link, GISinformation, Image and
    ''' Sound exactly as they were.
    ''' </summary>
    Public Sub MakeSchemaCompliant()

    End Sub


    ''' <summary>
    ''' This is a pre-order walk. This node's event fires before its children, and each child gets
    ''' Me as its parent along with the same context.
    ''' </summary>
    Public Sub DepthFirstTraversal(ByVal parent As Object, ByVal context As Object)
        RaiseEvent DepthFirstTraversalEvent(Me, parent, context)

        ' The walk tests fields so it creates nothing, and missing children are skipped. The
        ' visiting order is Link, GISinformation, Image, Sound.
        If Not __Link Is Nothing Then
            Me.__Link.DepthFirstTraversal(Me, context)
        End If

        If Not __GISinformation Is Nothing Then
            Me.__GISinformation.DepthFirstTraversal(Me, context)
        End If

        If Not __Image Is Nothing Then
            Me.__Image.DepthFirstTraversal(Me, context)
        End If

        If Not __Sound Is Nothing Then
            Me.__Sound.DepthFirstTraversal(Me, context)
        End If
   End Sub

  End Class

End Namespace
