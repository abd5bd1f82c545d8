Option Strict Off
Option Explicit On

Imports System.ComponentModel

Namespace Bixpp.Schema20

  '''<summary>
  ''' Image type represents sample image.
  '''</summary>
  <System.Serializable(), _
   System.Xml.Serialization.XmlRootAttribute(ElementName:="Image", [Namespace]:="http://w3.bixpp.example/BIX-pp/XMLSchema", IsNullable:=False)> _
  Public Class Image

    ''' <summary>
    ''' Fires when reaches an instance of this element (primitive or class) in traversal algorithm.
    ''' </summary>
    Public Shared Event DepthFirstTraversalEvent As DepthFirstTraversalDelegate


    ''' <comment>Use <see cref="Link">Link Property</see> instead of this public field.</comment>
    <EditorBrowsable(ComponentModel.EditorBrowsableState.Advanced), _
       System.Xml.Serialization.XmlElement(Type:=GetType(Link), ElementName:="Link", IsNullable:=False)> _
    Public __Link As Link


    ''' <comment>Use <see cref="HexHeader">HexHeader Property</see> instead of this public field.</comment>
    <EditorBrowsable(ComponentModel.EditorBrowsableState.Advanced), _
     System.Xml.Serialization.XmlElement(Type:=GetType(HexHeader), ElementName:="HexHeader", IsNullable:=False)> _
    Public __HexHeader As HexHeader


    ''' <comment>Use <see cref="Base64Header">Base64Header Property</see> instead of this public field.</comment>
    <EditorBrowsable(ComponentModel.EditorBrowsableState.Advanced), _
     System.Xml.Serialization.XmlElement(Type:=GetType(Base64Header), ElementName:="Base64Header", IsNullable:=False)> _
    Public __Base64Header As Base64Header


    ''' <summary>
    ''' 画像データファイルへのリンク情報
    ''' <subelement cref="Link">Link :画像データへのリンク</subelement>
    ''' </summary>
    ''' <preconditions>If defined , value must be conformant to Link.</preconditions>
    <System.Xml.Serialization.XmlIgnore()> _
    Public Property Link() As Link
      Get
        ' Reading Link creates an empty Link when none exists, and that Link then appears in the
        ' serialized output.
        If __Link Is Nothing Then
          __Link = New Link
        End If

        Return __Link
      End Get
      Set(ByVal Value As Link)
        __Link = Value
      End Set
    End Property


    ''' <summary>
    ''' バイナリファイル内ヘッダー
    ''' <subelement cref="HexHeader">HexHeader :バイナリファイル内ヘッダー</subelement>
    ''' </summary>
    <System.Xml.Serialization.XmlIgnore()> _
    Public Property HexHeader() As HexHeader
        Get
         If __HexHeader Is Nothing Then
          __HexHeader = New HexHeader
         End If

            Return __HexHeader
        End Get
        Set(ByVal Value As HexHeader)
            __HexHeader = Value
        End Set
    End Property


    ''' <summary>
    ''' バイナリデータ，Base64エンコード
    ''' <subelement cref="Base64Header">Base64Header :数値データ（Base64エンコード）</subelement>
    ''' </summary>
    <System.Xml.Serialization.XmlIgnore()> _
    Public Property Base64Header() As Base64Header
      Get
        If __Base64Header Is Nothing Then
          __Base64Header = New Base64Header
        End If

        Return __Base64Header
      End Get
      Set(ByVal Value As Base64Header)
        __Base64Header = Value
      End Set
    End Property


    Public Sub New()

    End Sub


    ''' <summary>
    ''' This calls through the properties, so Link, HexHeader and Base64Header are each created if
    ''' missing. After this call all three elements will be serialized.
    ''' </summary>
    Public Sub MakeSchemaCompliant()
      Me.Link.MakeSchemaCompliant()
      Me.HexHeader.MakeSchemaCompliant()
      Me.Base64Header.MakeSchemaCompliant()
    End Sub


    ''' <summary>
    ''' This node's event is raised first. Then Link, HexHeader and Base64Header are visited in that
    ''' order, each receiving Me as its parent.
    ''' </summary>
    Public Sub DepthFirstTraversal(ByVal parent As Object, ByVal context As Object)
      RaiseEvent DepthFirstTraversalEvent(Me, parent, context)

      ' Checking the fields keeps the walk from creating children, so a missing child and its
      ' whole subtree are skipped.
      If Not __Link Is Nothing Then
        Me.__Link.DepthFirstTraversal(Me, context)
      End If

      If Not __HexHeader Is Nothing Then
        Me.__HexHeader.DepthFirstTraversal(Me, context)
      End If

      If Not __Base64Header Is Nothing Then
        Me.__Base64Header.DepthFirstTraversal(Me, context)
      End If
   End Sub

  End Class

End Namespace
