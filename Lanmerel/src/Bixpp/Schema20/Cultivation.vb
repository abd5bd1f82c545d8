Option Strict Off
Option Explicit On

Imports System.ComponentModel

Namespace Bixpp.Schema20

  '''<summary>
  ''' 栽培されたサンプルに関する情報を表すクラス
  '''</summary>
  <System.Serializable(), _
   System.Xml.Serialization.XmlRoot(ElementName:="Cultivation", [Namespace]:="http://w3.bixpp.example/BIX-pp/XMLSchema", IsNullable:=False)> _
  Public Class Cultivation

      ''' <summary>
      ''' Fires when reaches an instance of this element (primitive or class) in traversal algorithm.
      ''' </summary>
      Public Shared Event DepthFirstTraversalEvent As DepthFirstTraversalDelegate


      ''' <comment>Use <see cref="ID">ID Property</see> instead of this public field.</comment>
      <EditorBrowsable(ComponentModel.EditorBrowsableState.Advanced), _
       System.Xml.Serialization.XmlElement(ElementName:="ID", IsNullable:=False, DataType:="string")> _
      Public __ID As String
      ''' <comment>Use <see cref="Plant">Plant Property</see> instead of this public field.</comment>
      <System.Xml.Serialization.XmlElement(GetType(Plant), ElementName:="Plant", IsNullable:=False), _
       EditorBrowsable(ComponentModel.EditorBrowsableState.Advanced)> _
      Public __Plant As Plant


      ''' <comment>Use <see cref="NumberOfPlant">NumberOfPlant Property</see> instead of this public field.</comment>
      <EditorBrowsable(ComponentModel.EditorBrowsableState.Advanced), _
       System.Xml.Serialization.XmlElement(ElementName:="NumberOfPlant", IsNullable:=False, DataType:="double")> _
      Public __NumberOfPlant As Double

      ''' <comment>Use <see cref="NumberOfPlant">NumberOfPlant Property</see> instead of this public property.</comment>
      <EditorBrowsable(ComponentModel.EditorBrowsableState.Advanced), _
           System.Xml.Serialization.XmlIgnore()> _
      Public __NumberOfPlantSpecified As Boolean = True


      ''' <comment>Use <see cref="PlantingType">PlantingType Property</see> instead of this public field.</comment>
      <EditorBrowsable(ComponentModel.EditorBrowsableState.Advanced), _
       System.Xml.Serialization.XmlElement(ElementName:="PlantingType", IsNullable:=False, DataType:="string")> _
      Public __PlantingType As String

      ''' <comment>Use <see cref="Link">Link Property</see> instead of this public field.</comment>
      <EditorBrowsable(ComponentModel.EditorBrowsableState.Advanced), _
           System.Xml.Serialization.XmlElement(GetType(Link), ElementName:="Link", IsNullable:=False)> _
      Public __Link As Link


      ''' <comment>Use <see cref="Image">Image Property</see> instead of this public field.</comment>
      <EditorBrowsable(ComponentModel.EditorBrowsableState.Advanced), _
       System.Xml.Serialization.XmlElement(GetType(Image), ElementName:="Image", IsNullable:=False)> _
      Public __Image As Image


      ''' <comment>Use <see cref="Comment">Comment Property</see> instead of this public field.</comment>
      <EditorBrowsable(ComponentModel.EditorBrowsableState.Advanced), _
       System.Xml.Serialization.XmlElement(ElementName:="Comment", IsNullable:=False, DataType:="string")> _
      Public __Comment As String


      ''' <summary>
      ''' データ項目のID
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
      ''' 栽培されたサンプルの種名等を表す．
      ''' 生存している種の場合．
      ''' <subelement cref="Schema20.Reference.SpeciesNameOnStorage">SpeciesNameOnStorage :他の機関等のデータベースにある生物種名</subelement>
      ''' </summary>
      <System.Xml.Serialization.XmlIgnore()> _
      Public Property Plant() As Plant
          Get
              ' Reading Plant creates an empty Plant when none exists, and the non-null field is
              ' then serialized. To check presence without adding an element, test __Plant
              ' instead.
              If __Plant Is Nothing Then
                  __Plant = New Plant
              End If

              Return __Plant
          End Get
          Set(ByVal Value As Plant)
              __Plant = Value
          End Set
      End Property

      ''' <summary>
      ''' 栽培個体数
      ''' </summary>
      <System.Xml.Serialization.XmlIgnore()> _
      Public Property NumberOfPlant() As Double
          Get
              Return __NumberOfPlant
          End Get
          Set(ByVal Value As Double)
              __NumberOfPlant = Value
              ' Setting the count turns __NumberOfPlantSpecified back on, so NumberOfPlant is
              ' written even when the value is 0.
              __NumberOfPlantSpecified = True
          End Set
      End Property

      ''' <summary>
      ''' 栽培の仕方．直播き，移植など自由記述のコメントとする．
      ''' </summary>
      <System.Xml.Serialization.XmlIgnore()> _
      Public Property PlantingType() As String
          Get
              Return __PlantingType
          End Get
          Set(ByVal Value As String)
              __PlantingType = Value
          End Set
      End Property

      ''' <summary>
      ''' データ内の関連データへのリンク情報
      ''' <subelement cref="Schema20.Link">Link :データへのリンク</subelement>
      ''' </summary>
      <System.Xml.Serialization.XmlIgnore()> _
      Public Property Link() As Link
          Get
              ' This is the same lazy creation as Plant. Any read of Link adds an empty Link
              ' element to the output.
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
      ''' 栽培されたサンプルの画像データ
      ''' <subelement cref="Schema20.Image">Image :栽培されたサンプルの画像データを表すデータ型</subelement>
      ''' </summary>
      <System.Xml.Serialization.XmlIgnore()> _
      Public Property Image() As Image
          Get
              ' Any read of Image adds an empty Image element. Its own children are created only
              ' when they in turn are read.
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
      ''' 栽培されたサンプルに関する備考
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
      ''' PlantingType starts empty so its element is always written. ID and Comment stay Nothing
      ''' and are left out until they are set.
      ''' </summary>
      Public Sub New()
          Me.PlantingType = String.Empty
      End Sub


      ''' <summary>
      ''' This goes through the Plant property, so a missing Plant is created before it is made
      ''' compliant. Link and Image are not touched here.
      ''' </summary>
      Public Sub MakeSchemaCompliant()
          Me.Plant.MakeSchemaCompliant()
      End Sub


      ''' <summary>
      ''' This is a pre-order walk. The event for this node fires before any child is visited, and
      ''' each child receives this object as its parent along with the same context.
      ''' </summary>
      Public Sub DepthFirstTraversal(ByVal parent As Object, ByVal context As Object)
          RaiseEvent DepthFirstTraversalEvent(Me, parent, context)
          ' The walk reads the fields, not the properties, so it never creates missing children;
          ' absent ones are simply skipped. The order Plant, Link, Image is the order in which
          ' handlers see them.
          If Not __Plant Is Nothing Then Me.__Plant.DepthFirstTraversal(Me, context)
          If Not __Link Is Nothing Then Me.__Link.DepthFirstTraversal(Me, context)
          If Not __Image Is Nothing Then Me.__Image.DepthFirstTraversal(Me, context)
      End Sub

  End Class

End Namespace
