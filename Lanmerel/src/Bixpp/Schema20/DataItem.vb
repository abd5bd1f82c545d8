Option Strict Off
Option Explicit On

Imports System.ComponentModel

Namespace Bixpp.Schema20

    '''<summary>
    '''データフィールドの情報を表すクラス
    '''</summary>
    <System.Serializable(), _
     System.Xml.Serialization.XmlRootAttribute(ElementName:="DataItem", [Namespace]:="http://w3.bixpp.example/BIX-pp/XMLSchema", IsNullable:=False)> _
    Public Class DataItem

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


        ''' <comment>Use <see cref="Unit">Unit Property</see> instead of this public field.</comment>
        <EditorBrowsable(ComponentModel.EditorBrowsableState.Advanced), _
         System.Xml.Serialization.XmlElement(ElementName:="Unit", IsNullable:=False, DataType:="string")> _
        Public __Unit As String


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
                ' This re-enables __IndexSpecified, which XmlSerializer consults to decide whether
                ' __Index is written. While the flag is True, a value of 0 is still written.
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
        ''' データ項目の単位
        ''' </summary>
        <System.Xml.Serialization.XmlIgnore()> _
        Public Property Unit() As String
            Get
                Return __Unit
            End Get
            Set(ByVal Value As String)
                __Unit = Value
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
        ''' Name and Unit start empty so both elements are always written, even for an item built in
        ''' code and never filled. Comment stays Nothing and is omitted. On deserialization the
        ''' empty values remain when the XML lacks these elements.
        ''' </summary>
        Public Sub New()
            Me.Name = String.Empty
            Me.Unit = String.Empty
        End Sub


        ''' <summary>
        ''' There is nothing to adjust because all members are strings and a number.
        ''' </summary>
        Public Sub MakeSchemaCompliant()

        End Sub


        ''' <summary>
        ''' This is a leaf and raises only this node's event. The event is Shared, so handlers
        ''' receive it for every DataItem and must tell instances apart by the first argument.
        ''' </summary>
        Public Sub DepthFirstTraversal(ByVal parent As Object, ByVal context As Object)
            RaiseEvent DepthFirstTraversalEvent(Me, parent, context)
        End Sub

    End Class

End Namespace
