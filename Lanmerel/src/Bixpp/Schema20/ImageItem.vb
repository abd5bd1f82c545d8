Option Strict Off
Option Explicit On

Imports System.ComponentModel

Namespace Bixpp.Schema20

    '''<summary>
    '''画像の各次元の軸の情報を表すクラス
    '''</summary>
    <System.Serializable(), _
     System.Xml.Serialization.XmlRootAttribute(ElementName:="ImageItem", [Namespace]:="http://w3.bixpp.example/BIX-pp/XMLSchema", IsNullable:=False)> _
    Public Class ImageItem

        ''' <summary>
        ''' Fires when reaches an instance of this element (primitive or class) in traversal algorithm.
        ''' </summary>
        Public Shared Event DepthFirstTraversalEvent As DepthFirstTraversalDelegate


        ''' <comment>Use <see cref="Index">Index Property</see> instead of this public field.</comment>
        <EditorBrowsable(ComponentModel.EditorBrowsableState.Advanced), _
         System.Xml.Serialization.XmlElement(ElementName:="Index", IsNullable:=False, DataType:="double")> _
        Public __Index As Double

        ''' <comment>Use <see cref="Index">Index Property</see> instead of this public property.</comment>
        <System.Xml.Serialization.XmlIgnore()> _
        <EditorBrowsable(ComponentModel.EditorBrowsableState.Advanced)> _
        Public __IndexSpecified As Boolean = True


        ''' <comment>Use <see cref="Name">Name Property</see> instead of this public field.</comment>
        <EditorBrowsable(ComponentModel.EditorBrowsableState.Advanced), _
         System.Xml.Serialization.XmlElement(ElementName:="Name", IsNullable:=False, DataType:="string")> _
        Public __Name As String


        ''' <comment>Use <see cref="Comment">Comment Property</see> instead of this public field.</comment>
        <EditorBrowsable(ComponentModel.EditorBrowsableState.Advanced), _
         System.Xml.Serialization.XmlElement(ElementName:="Comment", IsNullable:=False, DataType:="string")> _
        Public __Comment As String


        ''' <summary>
        ''' データ項目のID
        ''' </summary>
        <System.Xml.Serialization.XmlIgnore()> _
        Public Property Index() As Double
            Get
                Return __Index
            End Get
            Set(ByVal value As Double)
                Me.__Index = Value
                ' Setting Index turns __IndexSpecified back on. XmlSerializer writes __Index only
                ' while that flag is True, so this undoes any earlier clearing of the flag.
                Me.__IndexSpecified = True
            End Set
        End Property


        ''' <summary>
        ''' データ項目の名前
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
        ''' データ項目の説明（自由形式）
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
        ''' Name starts empty rather than Nothing, so a new item always writes a Name element.
        ''' Comment stays Nothing and is left out until it is set.
        ''' </summary>
        Public Sub New()
            Me.Name = String.Empty
        End Sub


        ''' <summary>
        ''' There is nothing to adjust here because the item holds only a number and strings.
        ''' </summary>
        Public Sub MakeSchemaCompliant()

        End Sub


        ''' <summary>
        ''' This is a leaf. It raises the shared event once with the given parent, and there are no
        ''' child elements to visit.
        ''' </summary>
        Public Sub DepthFirstTraversal(ByVal parent As Object, ByVal context As Object)
            RaiseEvent DepthFirstTraversalEvent(Me, parent, context)
      End Sub

  End Class

End Namespace
