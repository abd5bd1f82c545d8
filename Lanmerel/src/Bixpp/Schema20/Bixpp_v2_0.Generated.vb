' Maps a schema's XML elements onto .NET objects for XmlSerializer. Typed list classes wrap
' ArrayList for each element kind, and the Item and DimensionalDescription classes carry the
' element data. Each element class keeps its XML content in public double-underscore fields that
' the serializer reads and writes, while XmlIgnore'd properties give code a typed view of the same
' fields. For optional values a matching Specified flag decides whether the element is written,
' and child objects are created on the first property read, so merely reading a property can add
' an element to the output. DepthFirstTraversal walks an Item and its children parent-first,
' raising a shared event for each node it reaches along with that node's parent and a
' caller-supplied context.
Option Explicit   On 


Namespace Bixpp.Schema20
'<name>definitions of properties for the schema namespace</name>
Public Module Declarations

    ' version/address of schema
    Public Const SchemaVersion As String = _
        "http://schema.example/BIX-pp/XMLSchema"


End Module


    ''' <summary>
    ''' Typed list of Item objects built on ArrayList. The members are declared Shadows rather than
    ''' Overrides, so code that holds the object as an ArrayList or IList calls the untyped base
    ''' members and can store any object. A non-Item stored that way makes the typed indexer throw
    ''' InvalidCastException when that slot is read. EditorBrowsable Never hides the class from
    ''' IntelliSense.
    ''' </summary>
    <System.Serializable(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Never)>  _
    Public Class ItemCollection
        Inherits System.Collections.ArrayList
        '<name>constructor of class Item</name>
        Public Sub New()
            MyBase.New()
        End Sub

        ''' <summary>
        ''' Casts the stored object back to Item; an index outside 0 to Count - 1 throws
        ''' ArgumentOutOfRangeException from ArrayList.
        ''' </summary>
        Default Public Shadows Property Item(ByVal index As Integer) _
                                         As Item
            Get
                Return CType(MyBase.Item(index), Item)
            End Get
            Set(ByVal value As Item)
                MyBase.Item(index) = value
            End Set
        End Property

        ''' <summary>
        ''' Appends obj at the end and hands the same reference back, so a caller can write
        ''' list.Add(New Item).Index = 1; Nothing is accepted and stored as a null slot.
        ''' </summary>
        Public Shadows Function Add(ByVal obj As Item) As Item
            MyBase.Add(obj)
            Return obj
        End Function
        ''' <summary>
        ''' Creates a default Item, appends it through the typed Add and returns it so the caller
        ''' can fill in the new last entry, e.g. two calls on an empty list leave Count at 2 with
        ''' the returned objects at indexes 0 and 1.
        ''' </summary>
        Public Shadows Function Add() As Item
            Dim obj As Item
            obj = New Item
            Return Add(obj)
        End Function
        ''' <summary>
        ''' index may range from 0 to Count; Count appends, and entries from index onward shift up
        ''' by one.
        ''' </summary>
        Public Shadows Sub Insert(ByVal index As Integer, ByVal obj As Item)
            MyBase.Insert(index, obj)
        End Sub

        ''' <summary>
        ''' Removes only the first entry equal to obj; Item shows no Equals override, so this
        ''' matches by reference, and when nothing matches the list is left unchanged without an
        ''' error.
        ''' </summary>
        Public Shadows Sub Remove(ByVal obj As Item)
            MyBase.Remove(obj)
        End Sub


        'generated from unitKinds
        '<name>derived from unit</name>
        '<elem>unit Item</elem>

    End Class


    ''' <summary>
    ''' Same typed ArrayList wrapper as ItemCollection, here for Record; because the typed members
    ''' only shadow the base ones, the untyped ArrayList members stay reachable in the same way.
    ''' </summary>
    <System.Serializable(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Never)>  _
    Public Class RecordCollection
        Inherits System.Collections.ArrayList
        '<name>constructor of class Record</name>
        Public Sub New()
            MyBase.New()
        End Sub

        Default Public Shadows Property Item(ByVal index As Integer) _
                                         As Record
            Get
                Return CType(MyBase.Item(index), Record)
            End Get
            Set(ByVal value As Record)
                MyBase.Item(index) = value
            End Set
        End Property

        Public Shadows Function Add(ByVal obj As Record) As Record
            MyBase.Add(obj)
            Return obj
        End Function
        Public Shadows Function Add() As Record
            Dim obj As Record
            ' Needs Record to have an accessible parameterless constructor; the new Record is
            ' appended last and returned.
            obj = New Record
            Return Add(obj)
        End Function
        Public Shadows Sub Insert(ByVal index As Integer, ByVal obj As Record)
            MyBase.Insert(index, obj)
        End Sub

        Public Shadows Sub Remove(ByVal obj As Record)
            MyBase.Remove(obj)
        End Sub


        'generated from unitKinds
        '<name>derived from unit</name>
        '<elem>unit Record</elem>

    End Class


    ''' <summary>
    ''' Typed list of VectorItem entries that behaves like ItemCollection.
    ''' </summary>
    <System.Serializable(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Never)>  _
    Public Class VectorItemCollection
        Inherits System.Collections.ArrayList
        '<name>constructor of class VectorItem</name>
        Public Sub New()
            MyBase.New()
        End Sub

        Default Public Shadows Property Item(ByVal index As Integer) _
                                         As VectorItem
            Get
                ' Reading a slot that holds something other than a VectorItem throws
                ' InvalidCastException, and a Nothing slot returns Nothing.
                Return CType(MyBase.Item(index), VectorItem)
            End Get
            Set(ByVal value As VectorItem)
                MyBase.Item(index) = value
            End Set
        End Property

        Public Shadows Function Add(ByVal obj As VectorItem) As VectorItem
            MyBase.Add(obj)
            Return obj
        End Function
        Public Shadows Function Add() As VectorItem
            Dim obj As VectorItem
            obj = New VectorItem
            Return Add(obj)
        End Function
        Public Shadows Sub Insert(ByVal index As Integer, ByVal obj As VectorItem)
            MyBase.Insert(index, obj)
        End Sub

        Public Shadows Sub Remove(ByVal obj As VectorItem)
            MyBase.Remove(obj)
        End Sub


        'generated from unitKinds
        '<name>derived from unit</name>
        '<elem>unit VectorItem</elem>

    End Class


    ''' <summary>
    ''' Typed list of DataItem entries; Add(obj) and Add() both return the entry they append, so
    ''' calls can be chained.
    ''' </summary>
    <System.Serializable(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Never)>  _
    Public Class DataItemCollection
        Inherits System.Collections.ArrayList
        '<name>constructor of class DataItem</name>
        Public Sub New()
            MyBase.New()
        End Sub

        Default Public Shadows Property Item(ByVal index As Integer) _
                                         As DataItem
            Get
                Return CType(MyBase.Item(index), DataItem)
            End Get
            Set(ByVal value As DataItem)
                MyBase.Item(index) = value
            End Set
        End Property

        Public Shadows Function Add(ByVal obj As DataItem) As DataItem
            MyBase.Add(obj)
            Return obj
        End Function
        Public Shadows Function Add() As DataItem
            Dim obj As DataItem
            obj = New DataItem
            Return Add(obj)
        End Function
        Public Shadows Sub Insert(ByVal index As Integer, ByVal obj As DataItem)
            MyBase.Insert(index, obj)
        End Sub

        Public Shadows Sub Remove(ByVal obj As DataItem)
            MyBase.Remove(obj)
        End Sub


        'generated from unitKinds
        '<name>derived from unit</name>
        '<elem>unit DataItem</elem>

    End Class


    ''' <summary>
    ''' Typed list of Cultivation entries with the same index rules: Item accepts 0 to Count - 1 and
    ''' Insert accepts 0 to Count.
    ''' </summary>
    <System.Serializable(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Never)>  _
    Public Class CultivationCollection
        Inherits System.Collections.ArrayList
        '<name>constructor of class Cultivation</name>
        Public Sub New()
            MyBase.New()
        End Sub

        Default Public Shadows Property Item(ByVal index As Integer) _
                                         As Cultivation
            Get
                Return CType(MyBase.Item(index), Cultivation)
            End Get
            Set(ByVal value As Cultivation)
                MyBase.Item(index) = value
            End Set
        End Property

        Public Shadows Function Add(ByVal obj As Cultivation) As Cultivation
            MyBase.Add(obj)
            Return obj
        End Function
        Public Shadows Function Add() As Cultivation
            Dim obj As Cultivation
            obj = New Cultivation
            Return Add(obj)
        End Function
        Public Shadows Sub Insert(ByVal index As Integer, ByVal obj As Cultivation)
            MyBase.Insert(index, obj)
        End Sub

        Public Shadows Sub Remove(ByVal obj As Cultivation)
            MyBase.Remove(obj)
        End Sub


        'generated from unitKinds
        '<name>derived from unit</name>
        '<elem>unit Cultivation</elem>

    End Class


    ''' <summary>
    ''' Typed list of DimensionalDescription entries.
    ''' </summary>
    <System.Serializable(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Never)>  _
    Public Class DimensionalDescriptionCollection
        Inherits System.Collections.ArrayList
        '<name>constructor of class DimensionalDescription</name>
        Public Sub New()
            MyBase.New()
        End Sub

        Default Public Shadows Property Item(ByVal index As Integer) _
                                         As DimensionalDescription
            Get
                Return CType(MyBase.Item(index), DimensionalDescription)
            End Get
            Set(ByVal value As DimensionalDescription)
                MyBase.Item(index) = value
            End Set
        End Property

        Public Shadows Function Add(ByVal obj As DimensionalDescription) As DimensionalDescription
            MyBase.Add(obj)
            Return obj
        End Function
        Public Shadows Function Add() As DimensionalDescription
            Dim obj As DimensionalDescription
            ' The DimensionalDescription constructor sets Name and Unit to empty strings, so an
            ' entry added here already serializes both elements.
            obj = New DimensionalDescription
            Return Add(obj)
        End Function
        Public Shadows Sub Insert(ByVal index As Integer, ByVal obj As DimensionalDescription)
            MyBase.Insert(index, obj)
        End Sub

        Public Shadows Sub Remove(ByVal obj As DimensionalDescription)
            MyBase.Remove(obj)
        End Sub


        'generated from unitKinds
        '<name>derived from unit</name>
        '<elem>unit DimensionalDescription</elem>

    End Class


    ''' <summary>
    ''' Typed list of ImageItem entries; an Insert at index 1 of a three-entry list moves the former
    ''' entries 1 and 2 to indexes 2 and 3.
    ''' </summary>
    <System.Serializable(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Never)>  _
    Public Class ImageItemCollection
        Inherits System.Collections.ArrayList
        '<name>constructor of class ImageItem</name>
        Public Sub New()
            MyBase.New()
        End Sub

        Default Public Shadows Property Item(ByVal index As Integer) _
                                         As ImageItem
            Get
                Return CType(MyBase.Item(index), ImageItem)
            End Get
            Set(ByVal value As ImageItem)
                MyBase.Item(index) = value
            End Set
        End Property

        Public Shadows Function Add(ByVal obj As ImageItem) As ImageItem
            MyBase.Add(obj)
            Return obj
        End Function
        Public Shadows Function Add() As ImageItem
            Dim obj As ImageItem
            obj = New ImageItem
            Return Add(obj)
        End Function
        Public Shadows Sub Insert(ByVal index As Integer, ByVal obj As ImageItem)
            MyBase.Insert(index, obj)
        End Sub

        Public Shadows Sub Remove(ByVal obj As ImageItem)
            MyBase.Remove(obj)
        End Sub


        'generated from unitKinds
        '<name>derived from unit</name>
        '<elem>unit ImageItem</elem>

    End Class


    ''' <summary>
    ''' Typed list of EventItem entries; duplicates are allowed, so the same EventItem can be added
    ''' twice and Remove takes out only the first copy.
    ''' </summary>
    <System.Serializable(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Never)>  _
    Public Class EventItemCollection
        Inherits System.Collections.ArrayList
        '<name>constructor of class EventItem</name>
        Public Sub New()
            MyBase.New()
        End Sub

        Default Public Shadows Property Item(ByVal index As Integer) _
                                         As EventItem
            Get
                Return CType(MyBase.Item(index), EventItem)
            End Get
            Set(ByVal value As EventItem)
                MyBase.Item(index) = value
            End Set
        End Property

        Public Shadows Function Add(ByVal obj As EventItem) As EventItem
            MyBase.Add(obj)
            Return obj
        End Function
        Public Shadows Function Add() As EventItem
            Dim obj As EventItem
            obj = New EventItem
            Return Add(obj)
        End Function
        Public Shadows Sub Insert(ByVal index As Integer, ByVal obj As EventItem)
            MyBase.Insert(index, obj)
        End Sub

        Public Shadows Sub Remove(ByVal obj As EventItem)
            MyBase.Remove(obj)
        End Sub


        'generated from unitKinds
        '<name>derived from unit</name>
        '<elem>unit EventItem</elem>

    End Class


    ''' <summary>
    ''' List whose entries are Double arrays, with two views of each slot: Value(index) returns the
    ''' array itself, while the default Item(index) converts it to and from a space-separated number
    ''' string. Both views share the same stored array, so a string written through Item is read
    ''' back as a Double array through Value.
    ''' </summary>
    <System.Serializable(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Never)>  _
    Public Class SetCollection
        Inherits System.Collections.ArrayList
        '<name>constructor of class double[]</name>
        Public Sub New()
            MyBase.New()
        End Sub

        ''' <summary>
        ''' Stores the array by reference, so later changes to the caller's array show up in the
        ''' list.
        ''' </summary>
        Public Shadows Function Add(ByVal obj As Double()) _
                                    As Double()
            MyBase.Add(obj)
            Return obj
        End Function
        ''' <summary>
        ''' Dim obj(0) declares an upper bound of 0, so the new entry is a one-element array holding
        ''' 0.0, not an empty array.
        ''' </summary>
        Public Shadows Function Add() As Double()
            Dim obj(0) As Double
            Return Add(obj)
        End Function
        Public Shadows Sub Insert(ByVal index As Integer, ByVal obj As Double())
            MyBase.Insert(index, obj)
        End Sub

        Public Shadows Sub Remove(ByVal obj As Double())
            MyBase.Remove(obj)
        End Sub


        '<name>derived from class double[]</name>
        Public Shadows Property Value(ByVal index As Integer) _
            As Double()
            Get
                ' Typed access that bypasses the string-typed default property; the stored array
                ' itself is returned, so writing its elements changes the list's entry.
                Return CType(MyBase.Item(index), _
                             Double())
            End Get
            Set(ByVal Value As Double())
                MyBase.Item(index) = Value
            End Set
        End Property

        '<name>derived from class double[]</name>
        <ComponentModel.EditorBrowsableAttribute(ComponentModel.EditorBrowsableState.Never)> _
        Public Shadows Function Add(ByVal obj As String) As String
            ' Parses a space-separated string into a new Double array and appends it, e.g. "1 2.5
            ' 3" becomes {1, 2.5, 3}; the input string, not the array, is returned.
            Dim values As Double()
            ' VB Split with no delimiter splits on single spaces, so doubled, leading or trailing
            ' spaces, or an empty string, give empty pieces that Double.Parse rejects with
            ' FormatException.
            Dim stringarray() As String = Split(obj)
            ReDim values(stringarray.Length - 1)
            For i As Integer = 0 To stringarray.Length - 1
                ' Double.Parse uses the current culture, so the decimal separator follows the
                ' machine's settings.
                values(i) = Double.Parse(stringarray(i))
            Next
            MyBase.Add(values)
            Return obj
        End Function
        '<name>derived from class double[]</name>
        <ComponentModel.EditorBrowsableAttribute(ComponentModel.EditorBrowsableState.Never)> _
        Default Public Shadows Property Item(ByVal index As Integer) As String
            Get
                ' numbers is typed Object, so its Length and the Array.Copy call are resolved by
                ' late binding at run time.
                Dim numbers As Object = CType(MyBase.Item(index), Double())
                ' Copying into an Object array boxes each double so Join can format it, e.g. {1,
                ' 2.5} becomes "1 2.5".
                Dim items(numbers.Length - 1) As Object
                Array.Copy(numbers, items, numbers.Length)
                Return Join(items, " ")
            End Get
            Set(ByVal Value As String)
                ' Parses the same way as Add(String), then replaces the slot with a new array
                ' rather than updating the old one, so arrays obtained earlier through Value keep
                ' their old numbers.
                Dim values As Double()
                Dim stringarray() As String = Split(Value)
                ReDim values(stringarray.Length - 1)
                For i As Integer = 0 To stringarray.Length - 1
                    values(i) = Double.Parse(stringarray(i))
                Next
                MyBase.Item(index) = values
            End Set
        End Property

    End Class


    ''' <summary>
    ''' Typed ArrayList of strings with the same Shadows behaviour as the element lists above.
    ''' </summary>
    <System.Serializable(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Never)>  _
    Public Class SetCollection2
        Inherits System.Collections.ArrayList
        '<name>constructor of class string</name>
        Public Sub New()
            MyBase.New()
        End Sub

        Default Public Shadows Property Item(ByVal index As Integer) _
                                         As String
            Get
                Return CType(MyBase.Item(index), String)
            End Get
            Set(ByVal value As String)
                MyBase.Item(index) = value
            End Set
        End Property

        Public Shadows Function Add(ByVal obj As String) _
                                    As String
            MyBase.Add(obj)
            Return obj
        End Function
        Public Shadows Function Add() As String
            Dim obj As String
            obj = New String(CType("", Char()))
            Return Add(obj)
        End Function
        Public Shadows Sub Insert(ByVal index As Integer, ByVal obj As String)
            MyBase.Insert(index, obj)
        End Sub

        ''' <summary>
        ''' Strings compare by value, so removing "a" deletes the first equal string even when it is
        ''' a different instance.
        ''' </summary>
        Public Shadows Sub Remove(ByVal obj As String)
            MyBase.Remove(obj)
        End Sub

    End Class


    ''' <summary>
    ''' Typed list of SoundItem entries following the same pattern as ItemCollection.
    ''' </summary>
    <System.Serializable(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Never)>  _
    Public Class SoundItemCollection
        Inherits System.Collections.ArrayList
        '<name>constructor of class SoundItem</name>
        Public Sub New()
            MyBase.New()
        End Sub

        Default Public Shadows Property Item(ByVal index As Integer) _
                                         As SoundItem
            Get
                Return CType(MyBase.Item(index), SoundItem)
            End Get
            Set(ByVal value As SoundItem)
                MyBase.Item(index) = value
            End Set
        End Property

        Public Shadows Function Add(ByVal obj As SoundItem) As SoundItem
            MyBase.Add(obj)
            Return obj
        End Function
        Public Shadows Function Add() As SoundItem
            Dim obj As SoundItem
            obj = New SoundItem
            Return Add(obj)
        End Function
        Public Shadows Sub Insert(ByVal index As Integer, ByVal obj As SoundItem)
            MyBase.Insert(index, obj)
        End Sub

        Public Shadows Sub Remove(ByVal obj As SoundItem)
            MyBase.Remove(obj)
        End Sub


        'generated from unitKinds
        '<name>derived from unit</name>
        '<elem>unit SoundItem</elem>

    End Class


'<name>Item</name>
'<stereotype>element</stereotype>
'<comment>  Item element plays an important role in Bix-pp. In general, the data such as values, vector, sound and images is obtained as the result of a specific action. This action is called an ‘activity’ in Bix-pp. An action taken in an experimental session is easily represented in a XML document with item element. For example, suppose a mouse lever is pressed to change the movement of a cursor on the screen. In this case, the screen coordinates of the cursor can be written, as 2D vector, in and .   
'</comment>
<System.Serializable(),  _
 System.Xml.Serialization.XmlRootAttribute("Item",  _
                                  Namespace:="http://schema.example/BIX-pp/XMLSchema",  _
                                  IsNullable:=False)>  _
Public Class Item

    ''' <summary>
    ''' The event is Shared, so one handler list serves every Item; a handler subscribed once is
    ''' raised for each Item traversed anywhere in the process until it is removed.
    ''' </summary>
    Public Shared Event DepthFirstTraversalEvent As DepthFirstTraversalDelegate

    ' Sets flag so that all value elements get attended 
    ' during serialization
    Public Sub MakeSchemaCompliant()
    End Sub


    ''' <summary>
    ''' Pre-order walk: the event fires for this Item before any child is visited, then Vector,
    ''' Image and Sound follow in that order, each receiving this Item as its parent and the same
    ''' context object.
    ''' </summary>
    Public Sub DepthFirstTraversal( ByVal parent As Object, ByVal context As Object)

        RaiseEvent DepthFirstTraversalEvent(Me, parent, context)

        ' Tests the backing fields rather than the properties, because the property getters create
        ' missing children; going through them would attach empty Vector, Image and Sound objects
        ' to every visited Item.
        If Not (Me.__Vector Is Nothing) Then
            Me.__Vector.DepthFirstTraversal(Me, context)
        End If

        If Not (Me.__Image Is Nothing) Then
            Me.__Image.DepthFirstTraversal(Me, context)
        End If

        If Not (Me.__Sound Is Nothing) Then
            Me.__Sound.DepthFirstTraversal(Me, context)
        End If

    End Sub

    'value class values follow general relation
    '<elem>value Index</elem>
    <System.Xml.Serialization.XmlElementAttribute(ElementName:="Index",  _
                                                  IsNullable:=False,  _
                                                  DataType:="double"),  _
     ComponentModel.EditorBrowsableAttribute(ComponentModel.EditorBrowsableState.Never)>  _
    Public __Index As Double
     ''' <summary>
     ''' XmlSerializer pairs a Boolean member named after another member plus Specified with that
     ''' member and writes __Index only while this flag is True; starting True means Index is
     ''' emitted by default, as 0 on a new Item.
     ''' </summary>
     <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Never),  _
     Xml.Serialization.XmlIgnore()>  _
    Public __IndexSpecified As Boolean = True
    <System.Xml.Serialization.XmlIgnore()>  _
    Public Property Index() As Double
        Get
            Return Me.__Index
        End Get
        Set(ByVal Value As Double)
            Me.__Index = Value
            ' Raises the flag again in case it was cleared, so assigning Index brings the element
            ' back into the output.
            Me.__IndexSpecified = True
        End Set
    End Property

    'value class values follow general relation
    '<elem>value Value</elem>
    <System.Xml.Serialization.XmlElementAttribute(ElementName:="Value",  _
                                                  IsNullable:=False,  _
                                                  DataType:="double"),  _
     ComponentModel.EditorBrowsableAttribute(ComponentModel.EditorBrowsableState.Never)>  _
    Public __Value2 As Double
     ''' <summary>
     ''' Starts False, so Value is left out of the XML until Value2 is assigned; e.g. a new Item
     ''' writes only an Index element of 0, and after Value2 = 3.5 it also writes a Value element of
     ''' 3.5. On reading, XmlSerializer sets this flag when the element is present.
     ''' </summary>
     <Xml.Serialization.XmlIgnore(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Never)>  _
    Public __Value2Specified As Boolean
    <System.Xml.Serialization.XmlIgnore()>  _
    Public Property Value2() As Double
        Get
            Return Me.__Value2
        End Get
        Set(ByVal Value As Double)
            Me.__Value2 = Value
            ' Only assignment through the property raises the flag; writing __Value2 directly
            ' leaves the value out of the output unless __Value2Specified is also set.
            Me.__Value2Specified = True
        End Set
    End Property

    'single class relations
    '<elem>single Vector</elem>
    <System.Xml.Serialization.XmlIgnore()>  _
    Public Property Vector() As Vector
        Get
            ' Lazy creation: the first read stores a new empty Vector in __Vector, so simply
            ' reading the property makes the Item serialize a Vector element; assign Nothing to
            ' drop it again.
            If Not Me.__Vector Is Nothing Then
                Return Me.__Vector
            End If
            Me.__Vector = New Vector
            Return Me.__Vector

        End Get
        Set(ByVal value As Vector)
            Me.__Vector = value
        End Set
    End Property
    ''' <summary>
    ''' With IsNullable False, a Nothing field is left out of the XML entirely rather than written
    ''' as a nil element.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Never),  _
     System.Xml.Serialization.XmlElementAttribute(Type:=GetType(Vector),  _
                                                  ElementName:="Vector",  _
                                                  IsNullable:=False)>  _
    Public __Vector As Vector

    'single class relations
    '<elem>single Image</elem>
    <System.Xml.Serialization.XmlIgnore()>  _
    Public Property Image() As Image
        Get
            ' Same lazy creation as Vector: reading Image alone makes an Image element appear in
            ' the output.
            If Not Me.__Image Is Nothing Then
                Return Me.__Image
            End If
            Me.__Image = New Image
            Return Me.__Image

        End Get
        Set(ByVal value As Image)
            Me.__Image = value
        End Set
    End Property
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Never),  _
     System.Xml.Serialization.XmlElementAttribute(Type:=GetType(Image),  _
                                                  ElementName:="Image",  _
                                                  IsNullable:=False)>  _
    Public __Image As Image

    'single class relations
    '<elem>single Sound</elem>
    <System.Xml.Serialization.XmlIgnore()>  _
    Public Property Sound() As Sound
        Get
            ' Same lazy creation as Vector: reading Sound alone makes a Sound element appear in
            ' the output.
            If Not Me.__Sound Is Nothing Then
                Return Me.__Sound
            End If
            Me.__Sound = New Sound
            Return Me.__Sound

        End Get
        Set(ByVal value As Sound)
            Me.__Sound = value
        End Set
    End Property
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Never),  _
     System.Xml.Serialization.XmlElementAttribute(Type:=GetType(Sound),  _
                                                  ElementName:="Sound",  _
                                                  IsNullable:=False)>  _
    Public __Sound As Sound

End Class


'<name>DimensionalDescription</name>
'<stereotype>element</stereotype>
<System.Serializable,  _
 System.Xml.Serialization.XmlRootAttribute("DimensionalDescription",  _
                                  Namespace:="http://schema.example/BIX-pp/XMLSchema",  _
                                  IsNullable:=False)>  _
Public Class DimensionalDescription

    ''' <summary>
    ''' This shared event is separate from Item's, so handlers attached to Item do not see
    ''' DimensionalDescription nodes.
    ''' </summary>
    Public Shared Event DepthFirstTraversalEvent As DepthFirstTraversalDelegate

    ' Sets flag so that all value elements get attended 
    ' during serialization
    Public Sub MakeSchemaCompliant()
    End Sub


    ''' <summary>
    ''' Acts as a leaf in the traversal: it raises the event for itself and visits no children.
    ''' </summary>
    Public Sub DepthFirstTraversal( ByVal parent As Object, ByVal context As Object)

        RaiseEvent DepthFirstTraversalEvent(Me, parent, context)

    End Sub

    'value class values follow general relation
    '<elem>value Name</elem>
    <System.Xml.Serialization.XmlElementAttribute(ElementName:="Name",  _
                                                  IsNullable:=False,  _
                                                  DataType:="string"),  _
     ComponentModel.EditorBrowsableAttribute(ComponentModel.EditorBrowsableState.Never)>  _
    Public __Name As String
    <System.Xml.Serialization.XmlIgnore()>  _
    Public Property Name() As String
        Get
            Return Me.__Name
        End Get
        Set(ByVal Value As String)
            Me.__Name = Value
        End Set
    End Property

    'value class values follow general relation
    '<elem>value Unit</elem>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Never),  _
     System.Xml.Serialization.XmlElementAttribute(ElementName:="Unit",  _
                                                  IsNullable:=False,  _
                                                  DataType:="string")>  _
    Public __Unit As String
    <System.Xml.Serialization.XmlIgnore()>  _
    Public Property Unit() As String
        Get
            Return Me.__Unit
        End Get
        Set(ByVal Value As String)
            Me.__Unit = Value
        End Set
    End Property

    ''' <summary>
    ''' Both strings start empty rather than Nothing; XmlSerializer writes an empty element for an
    ''' empty string but omits a Nothing one, so a new instance serializes both Name and Unit.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        'value class gets default value
        Me.Name = String.Empty
        Me.Unit = String.Empty
    End Sub

End Class
End Namespace
