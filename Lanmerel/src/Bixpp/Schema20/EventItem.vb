Option Strict Off
Option Explicit On

Imports System.ComponentModel

Namespace Bixpp.Schema20

    '''<summary>
    '''動画，二次元物体追跡，音声などに含まれるイベントについての情報を表すクラス
    '''</summary>
    <System.Serializable(), _
     System.Xml.Serialization.XmlRootAttribute(ElementName:="EventItem", [Namespace]:="http://w3.bixpp.example/BIX-pp/XMLSchema", IsNullable:=False)> _
    Public Class EventItem

        ''' <summary>
        ''' Fires when reaches an instance of this element (primitive or class) in traversal algorithm.
        ''' </summary>
        Public Shared Event DepthFirstTraversalEvent As DepthFirstTraversalDelegate


        ''' <comment>Use <see cref="Index">Index Property</see> instead of this public field.</comment>
        <EditorBrowsable(ComponentModel.EditorBrowsableState.Advanced), _
         System.Xml.Serialization.XmlElement(ElementName:="Index", IsNullable:=False, DataType:="double")> _
        Public __Index As Double

        ''' <comment>Use <see cref="Index">Index Property</see> instead of this public property.</comment>
        <EditorBrowsable(ComponentModel.EditorBrowsableState.Advanced), _
             System.Xml.Serialization.XmlIgnore()> _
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
            Set(ByVal Value As Double)
                Me.__Index = Value
                ' This marks Index as present for XmlSerializer, which checks __IndexSpecified
                ' before writing __Index. The flag starts True, so a fresh item writes Index as 0.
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
        ''' Only Name starts empty and is always written. Comment stays Nothing and is omitted until
        ''' it is set.
        ''' </summary>
        Public Sub New()
            Me.Name = String.Empty
        End Sub


        Public Sub MakeSchemaCompliant()

        End Sub


        ''' <summary>
        ''' This is a leaf. It raises the shared event once with the given parent, and there are no
        ''' children to visit.
        ''' </summary>
        Public Sub DepthFirstTraversal(ByVal parent As Object, ByVal context As Object)
            RaiseEvent DepthFirstTraversalEvent(Me, parent, context)
        End Sub

    End Class

End Namespace
