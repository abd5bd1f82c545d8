' Defines XML-serializable node classes for a BIX-pp recording schema: a RecordSet that holds
' Records of Items, a RecordingDefinition that holds five lists of item descriptions, and leaf
' nodes such as VectorItem, GISinformation, HexHeader and SoundItem. Each class keeps its XML
' content in public double-underscore fields that carry the XmlSerializer attributes. It exposes
' XmlIgnore'd properties over those fields, so each value is written to the XML only once.
' Collection properties create their collection on first read, while DepthFirstTraversal reads the
' raw fields, so a walk never allocates. DepthFirstTraversal raises a shared event for the node
' before it recurses into the children with the node as parent, which makes the walk pre-order;
' MakeSchemaCompliant adds any required children before writing.
#Region " Imports "

Imports System.Xml
Imports System.Xml.Serialization
Imports System.ComponentModel
Imports System.Runtime.InteropServices

#End Region

Namespace Bixpp.Schema20

'''<summary>
''' Node object mapped to complexType RecordSet.
'''</summary>
    <SerializableAttribute(),  _
     XmlRootAttribute("RecordSet", Namespace:="http://schemas.example/BIX-pp/XMLSchema", IsNullable:=false)>  _
    Public Class RecordSet
    '''<summary>
    '''Property "Record" of type Record maps to a member of the complexType.
    '''</summary>
    <EditorBrowsableAttribute(EditorBrowsableState.Advanced),  _
     XmlElement("Record", GetType(Lanmerel.Bixpp.Schema20.Record), ElementName:="Record", IsNullable:=false)>  _
    Public __RecordCollection As Lanmerel.Bixpp.Schema20.RecordCollection
    ''' <summary>
    ''' Shared, so a handler attached here receives the visit of every RecordSet instance in the
    ''' process, not just one; handlers must tell instances apart by the sender argument. A handler
    ''' stays attached until it is removed, and the static event keeps its target object alive until
    ''' then.
    ''' </summary>
    Public Shared Event DepthFirstTraversalEvent As DepthFirstTraversalDelegate

    ''' <summary>
    ''' DispId -4 is the standard COM id for a collection enumerator, so COM clients can enumerate a
    ''' RecordSet with For Each. The call goes through RecordCollection, so enumerating a new
    ''' RecordSet creates its empty backing collection.
    ''' </summary>
    <DispId(-4)>
    Public Function GetEnumerator() As System.Collections.IEnumerator

        GetEnumerator = Me.RecordCollection.GetEnumerator()
    End Function

    ''' <summary>
    ''' Add an object to the collection.
    ''' </summary>
    Public Function Add(ByVal obj As Lanmerel.Bixpp.Schema20.Record) As Lanmerel.Bixpp.Schema20.Record

        ' Goes through the RecordCollection property, so the first Add on a new RecordSet creates
        ' the backing collection before obj is stored; the return value is whatever the
        ' collection's Add returns.
        Add = Me.RecordCollection.Add(obj)
    End Function

    ''' <summary>
    ''' Access the collection by order number.
    ''' </summary>
    <XmlIgnoreAttribute()>
    Default Public ReadOnly Property Item(ByVal index As Integer) As Lanmerel.Bixpp.Schema20.Record

        Get
            ' Indexing is handed to the collection, so an out-of-range index is handled there; on
            ' a new RecordSet the empty collection is created first.
            Item = Me.RecordCollection.Item(index)
        End Get
    End Property

    ''' <summary>
    ''' The number of elements in the collection.
    ''' </summary>
    <XmlIgnoreAttribute()>
    Public ReadOnly Property Count() As Integer

        Get
            ' Reading Count also forces creation of the backing collection, so after this call
            ' __RecordCollection is never Nothing, and a later DepthFirstTraversal will enter its
            ' loop.
            Count = Me.RecordCollection.Count
        End Get
    End Property

    ''' <summary>
    ''' Remove all objects from the collection.
    ''' </summary>
    Public Sub Clear()
        ' Empties the existing collection instead of setting the field to Nothing, so references
        ' obtained earlier through RecordCollection still point at the same list.
        Me.RecordCollection.Clear()
    End Sub

    ''' <summary>
    ''' Remove object from collection by order number.
    ''' Return the object that was removed.
    ''' </summary>
    Public Function Remove(ByVal index As Integer) As Lanmerel.Bixpp.Schema20.Record

        ' Fetches the element at index first because the collection is then asked to remove by
        ' reference, not by position; the fetched element is what the caller gets back.
        Dim obj As Lanmerel.Bixpp.Schema20.Record = Me.RecordCollection.Item(index)
        Remove = obj

        Me.RecordCollection.Remove(obj)
    End Function

    ''' <summary>
    ''' Remove an object from the collection.
    ''' </summary>
    Public Sub Remove(ByVal obj As Object)
        ' A call with an Integer argument binds to the index overload above, so this overload
        ' receives anything typed As Object, including a boxed integer; CType throws
        ' InvalidCastException for any value that is not a Record before the collection is
        ' touched.
        Me.RecordCollection.Remove(CType(obj, Lanmerel.Bixpp.Schema20.Record))
    End Sub

    ''' <summary>
    ''' XmlIgnore keeps the serializer from writing the records twice: the XmlElement attribute sits
    ''' on __RecordCollection, and this property is only the lazy accessor for it.
    ''' </summary>
    <XmlIgnoreAttribute()>
    Public Property RecordCollection() As Lanmerel.Bixpp.Schema20.RecordCollection

        Get
            ' Lazy creation means the getter never returns Nothing, so callers may chain .Add or
            ' .Count directly; a Nothing stored through the setter is replaced by a new empty
            ' collection on the next read.
            If __RecordCollection Is Nothing Then
                __RecordCollection = New Lanmerel.Bixpp.Schema20.RecordCollection
            End If

            Return __RecordCollection
        End Get
        Set(ByVal Value As Lanmerel.Bixpp.Schema20.RecordCollection)
            __RecordCollection = Value
        End Set
    End Property


    ''' <summary>
    ''' Leaves __RecordCollection as Nothing until it is first read through RecordCollection.
    ''' </summary>
    Public Sub New()
        MyBase.New

    End Sub

    ''' <summary>
    ''' Call this before serializing. The schema requires at least one Record, so an empty set gets
    ''' one default Record, which is then made compliant in turn; a set with one or more records is
    ''' left as it is. Example: on a new RecordSet, Count is 0, so one Record is added with Days 0
    ''' and __DaysSpecified True.
    ''' </summary>
    Public Sub MakeSchemaCompliant()
        'Minimum number of elements required by XML schema satisfied
        If Me.RecordCollection.Count = 0 Then
            Dim obj As Lanmerel.Bixpp.Schema20.Record = Me.RecordCollection.Add()
            obj.MakeSchemaCompliant()
        End If
    End Sub

    Public Sub DepthFirstTraversal(ByVal parent As Object, ByVal context As Object)

        ' The event fires before any child is visited, which makes the walk pre-order. The parent
        ' and context arguments are passed through from the caller, and each record below receives
        ' this set as its parent.
        RaiseEvent DepthFirstTraversalEvent(Me, parent, context)
         ' Reads the field, not the property, so walking a set whose collection was never touched
         ' neither creates the collection nor visits any child.
         If Not (Me.__RecordCollection Is Nothing) Then

            Dim obj As Lanmerel.Bixpp.Schema20.Record
            For Each obj In Me.__RecordCollection
                ' Each Record raises its own event and then walks its Items with itself as parent.
                ' For two records, the handler therefore sees the set, then record 1 and its
                ' items, then record 2 and its items.
                obj.DepthFirstTraversal(Me, context)
            Next
        End If

    End Sub
End Class

'''<summary>
''' Node object mapped to complexType VectorItem.
'''</summary>
    <SerializableAttribute(),  _
     XmlRootAttribute("VectorItem", Namespace:="http://schemas.example/BIX-pp/XMLSchema", IsNullable:=false)>  _
    Public Class VectorItem
    '''<summary>
    '''Property "Index" of type double maps to an XML element.
    '''</summary>
    <EditorBrowsableAttribute(EditorBrowsableState.Advanced),  _
     XmlElement("Index", ElementName:="Index", IsNullable:=false, DataType:="double")>  _
    Public __Index As Double
    ''' <summary>
    ''' Specified companion to __Index: XmlSerializer pairs a member with the one named after it
    ''' plus Specified, and writes the Index element only while this is True. The constructor sets
    ''' it True, so Index is written, as 0 by default, even if it is never assigned.
    ''' </summary>
    <EditorBrowsableAttribute(EditorBrowsableState.Advanced),  _
     XmlIgnoreAttribute()>  _
    Public __IndexSpecified As Boolean
    '''<summary>
    '''Property "Name" of type string maps to an XML element.
    '''</summary>
    <XmlElement("Name", ElementName:="Name", IsNullable:=false, DataType:="string"),  _
     EditorBrowsableAttribute(EditorBrowsableState.Advanced)>  _
    Public __Name As String
    '''<summary>
    '''Property "NumberOfDimension" of type string maps to an XML element.
    '''</summary>
    <XmlElement("NumberOfDimension", ElementName:="NumberOfDimension", IsNullable:=false, DataType:="integer"),  _
     EditorBrowsableAttribute(EditorBrowsableState.Advanced)>  _
    Public __NumberOfDimension As String
    '''<summary>
    '''Property "DimensionalDescription" of type DimensionalDescription maps to a member of the complexType.
    '''</summary>
    <XmlElement("DimensionalDescription", GetType(Lanmerel.Bixpp.Schema20.DimensionalDescription), ElementName:="DimensionalDescription", IsNullable:=false),  _
     EditorBrowsableAttribute(EditorBrowsableState.Advanced)>  _
    Public __DimensionalDescriptionCollection As Lanmerel.Bixpp.Schema20.DimensionalDescriptionCollection
    '''<summary>
    '''Property "Comment" of type string maps to an XML element.
    '''</summary>
    <EditorBrowsableAttribute(EditorBrowsableState.Advanced),  _
     XmlElement("Comment", ElementName:="Comment", IsNullable:=false, DataType:="string")>  _
    Public __Comment As String
    ''' <summary>
    ''' Shared across all VectorItem instances and separate from the other classes' events; a
    ''' handler attached here sees every vector item reached by any traversal.
    ''' </summary>
    Public Shared Event DepthFirstTraversalEvent As DepthFirstTraversalDelegate
    <XmlIgnoreAttribute()>  _
    Public Property Index() As Double

        Get
            Index = __Index
        End Get
        Set(ByVal Value As Double)
            __Index = Value
            ' Assigning Index marks it as present, so a value set to 0 is still written.
            __IndexSpecified = True
        End Set
    End Property

    <XmlIgnoreAttribute()>  _
    Public Property Name() As String

        Get
            Name = __Name
        End Get
        Set(ByVal Value As String)
            __Name = Value
        End Set
    End Property

    ''' <summary>
    ''' Held as a String, which is the .NET type XmlSerializer uses for the schema integer data type
    ''' declared on __NumberOfDimension; no numeric check is made when it is assigned.
    ''' </summary>
    <XmlIgnoreAttribute()>  _
    Public Property NumberOfDimension() As String

        Get
            NumberOfDimension = __NumberOfDimension
        End Get
        Set(ByVal Value As String)
            __NumberOfDimension = Value
        End Set
    End Property

    ''' <summary>
    ''' Same lazy rule as RecordSet.RecordCollection: the getter never returns Nothing, and reading
    ''' it allocates an empty list, which DepthFirstTraversal will then find.
    ''' </summary>
    <XmlIgnoreAttribute()>  _
    Public Property DimensionalDescriptionCollection() As Lanmerel.Bixpp.Schema20.DimensionalDescriptionCollection

        Get
            If __DimensionalDescriptionCollection Is Nothing Then
                __DimensionalDescriptionCollection = New Lanmerel.Bixpp.Schema20.DimensionalDescriptionCollection
            End If

            Return __DimensionalDescriptionCollection
        End Get
        Set(ByVal Value As Lanmerel.Bixpp.Schema20.DimensionalDescriptionCollection)
            __DimensionalDescriptionCollection = Value
        End Set
    End Property

    <XmlIgnoreAttribute()>  _
    Public Property Comment() As String

        Get
            Comment = __Comment
        End Get
        Set(ByVal Value As String)
            __Comment = Value
        End Set
    End Property


    Public Sub New()
        MyBase.New
        ' Index is flagged present from construction. Name and NumberOfDimension start as empty
        ' strings, so both are written as empty elements. Comment stays Nothing, and because it is
        ' not nullable it is left out of the XML until it is assigned.
        Me.__IndexSpecified = true
        Me.Name = System.String.Empty
        Me.NumberOfDimension = System.String.Empty
    End Sub

    ''' <summary>
    ''' The schema needs at least one DimensionalDescription, so an empty list gets one default
    ''' element, which is itself made compliant; a list that already has elements is not touched,
    ''' and no other field here is changed.
    ''' </summary>
    Public Sub MakeSchemaCompliant()
        'Minimum number of elements required by XML schema satisfied
        If Me.DimensionalDescriptionCollection.Count = 0 Then
            Dim obj As Lanmerel.Bixpp.Schema20.DimensionalDescription = Me.DimensionalDescriptionCollection.Add()
            obj.MakeSchemaCompliant()
        End If
    End Sub

    Public Sub DepthFirstTraversal(ByVal parent As Object, ByVal context As Object)

        ' Raised before the dimensional descriptions are walked, so a handler sees the vector item
        ' before its descriptions.
        RaiseEvent DepthFirstTraversalEvent(Me, parent, context)
        
         ' Checks the field instead of the property, so a vector item whose list was never created
         ' is visited without allocating one.
         If Not (Me.__DimensionalDescriptionCollection Is Nothing) Then

            Dim obj As Lanmerel.Bixpp.Schema20.DimensionalDescription
            For Each obj In Me.__DimensionalDescriptionCollection
                obj.DepthFirstTraversal(Me, context)
            Next
        End If

    End Sub
End Class

'''<summary>
''' Node object mapped to complexType GISinformation.
'''</summary>
    <SerializableAttribute(),  _
     XmlRootAttribute("GISinformation", Namespace:="http://schemas.example/BIX-pp/XMLSchema", IsNullable:=false)>  _
    Public Class GISinformation
    '''<summary>
    '''Property "Latitude" of type double maps to an XML element.
    '''</summary>
    <EditorBrowsableAttribute(EditorBrowsableState.Advanced),  _
     XmlElement("Latitude", ElementName:="Latitude", IsNullable:=false, DataType:="double")>  _
    Public __Latitude As Double
    ''' <summary>
    ''' Specified companion to __Latitude; XmlSerializer writes the Latitude element only while it
    ''' is True, and the longitude and altitude flags below work the same way.
    ''' </summary>
    <EditorBrowsableAttribute(EditorBrowsableState.Advanced),  _
     XmlIgnoreAttribute()>  _
    Public __LatitudeSpecified As Boolean
    '''<summary>
    '''Property "Longitude" of type double maps to an XML element.
    '''</summary>
    <EditorBrowsableAttribute(EditorBrowsableState.Advanced),  _
     XmlElement("Longitude", ElementName:="Longitude", IsNullable:=false, DataType:="double")>  _
    Public __Longitude As Double
    <EditorBrowsableAttribute(EditorBrowsableState.Advanced),  _
     XmlIgnoreAttribute()>  _
    Public __LongitudeSpecified As Boolean
    '''<summary>
    '''Property "Altitude" of type double maps to an XML element.
    '''</summary>
    <XmlElement("Altitude", ElementName:="Altitude", IsNullable:=false, DataType:="double"),  _
     EditorBrowsableAttribute(EditorBrowsableState.Advanced)>  _
    Public __Altitude As Double
    <EditorBrowsableAttribute(EditorBrowsableState.Advanced),  _
     XmlIgnoreAttribute()>  _
    Public __AltitudeSpecified As Boolean
    ''' <summary>
    ''' Shared across all GISinformation instances, so one handler observes every GIS node visited
    ''' anywhere.
    ''' </summary>
    Public Shared Event DepthFirstTraversalEvent As DepthFirstTraversalDelegate
    <XmlIgnoreAttribute()>
    Public Property Latitude() As Double
        Get
            Latitude = __Latitude
        End Get
        Set(ByVal Value As Double)
            __Latitude = Value
            ' Setting a coordinate marks it as present, so even 0.0 is written after an explicit
            ' assignment.
            __LatitudeSpecified = True
        End Set
    End Property

    <XmlIgnoreAttribute()>
    Public Property Longitude() As Double
        Get
            Longitude = __Longitude
        End Get
        Set(ByVal Value As Double)
            __Longitude = Value
            __LongitudeSpecified = True
        End Set
    End Property

    <XmlIgnoreAttribute()>
    Public Property Altitude() As Double
        Get
            Altitude = __Altitude
        End Get
        Set(ByVal Value As Double)
            __Altitude = Value
            __AltitudeSpecified = True
        End Set
    End Property


    Public Sub New()
        MyBase.New

        ' All three coordinates start flagged as present, so a new GISinformation writes Latitude,
        ' Longitude and Altitude as 0, 0 and 0 unless a caller clears the flags.
        Me.__LatitudeSpecified = true
        Me.__LongitudeSpecified = true
        Me.__AltitudeSpecified = true
    End Sub

    ''' <summary>
    ''' GISinformation has no child elements, so compliance needs no added nodes.
    ''' </summary>
    Public Sub MakeSchemaCompliant()
    End Sub

    Public Sub DepthFirstTraversal(ByVal parent As Object, ByVal context As Object)

        ' A leaf node: it raises the event with the given parent and context and returns without
        ' recursing.
        RaiseEvent DepthFirstTraversalEvent(Me, parent, context)
    End Sub
End Class

'''<summary>
''' Node object mapped to complexType Record.
'''</summary>
    <SerializableAttribute(),  _
     XmlRootAttribute("Record", Namespace:="http://schemas.example/BIX-pp/XMLSchema", IsNullable:=false)>  _
    Public Class Record
    '''<summary>
    '''Property "Days" of type double maps to an XML element.
    '''</summary>
    <EditorBrowsableAttribute(EditorBrowsableState.Advanced),  _
     XmlElement("Days", ElementName:="Days", IsNullable:=false, DataType:="double")>  _
    Public __Days As Double
    ''' <summary>
    ''' Specified companion to __Days; the Days element is written only while this flag is True.
    ''' </summary>
    <EditorBrowsableAttribute(EditorBrowsableState.Advanced),  _
     XmlIgnoreAttribute()>  _
    Public __DaysSpecified As Boolean
    '''<summary>
    '''Property "Item" of type Item maps to a member of the complexType.
    '''</summary>
    <EditorBrowsableAttribute(EditorBrowsableState.Advanced),  _
     XmlElement("Item", GetType(Lanmerel.Bixpp.Schema20.Item), ElementName:="Item", IsNullable:=false)>  _
    Public __ItemCollection As Lanmerel.Bixpp.Schema20.ItemCollection
    ''' <summary>
    ''' Shared across all Record instances; a handler sees records from every RecordSet that is
    ''' walked.
    ''' </summary>
    Public Shared Event DepthFirstTraversalEvent As DepthFirstTraversalDelegate
    <XmlIgnoreAttribute()>  _
    Public Property Days() As Double

        Get
            Days = __Days
        End Get
        Set(ByVal Value As Double)
            __Days = Value
            ' Assigning Days marks it as present, so 0 days is still written.
            __DaysSpecified = True
        End Set
    End Property

    <XmlIgnoreAttribute()>  _
    Public Property ItemCollection() As Lanmerel.Bixpp.Schema20.ItemCollection

        Get
            ' Lazy creation, so ItemCollection never returns Nothing; reading it on an empty
            ' record creates a list that later traversals will loop over.
            If __ItemCollection Is Nothing Then
                __ItemCollection = New Lanmerel.Bixpp.Schema20.ItemCollection
            End If

            Return __ItemCollection
        End Get
        Set(ByVal Value As Lanmerel.Bixpp.Schema20.ItemCollection)
            __ItemCollection = Value
        End Set
    End Property


    Public Sub New()
        MyBase.New
        ' Days is flagged present from construction, so a default Record added by
        ' RecordSet.MakeSchemaCompliant writes Days as 0.
        Me.__DaysSpecified = True
    End Sub

    Public Sub MakeSchemaCompliant()
    End Sub

    Public Sub DepthFirstTraversal(ByVal parent As Object, ByVal context As Object)

        ' The record's event comes before its items' traversal, keeping the walk pre-order below
        ' the set.
        RaiseEvent DepthFirstTraversalEvent(Me, parent, context)
         ' Reads the field, so records whose item list was never created are walked without
         ' allocating one.
         If Not (Me.__ItemCollection Is Nothing) Then

            Dim obj As Lanmerel.Bixpp.Schema20.Item
            For Each obj In Me.__ItemCollection
                obj.DepthFirstTraversal(Me, context)
            Next
        End If

    End Sub
End Class

'''<summary>
''' Node object mapped to complexType HexHeader.
'''</summary>
    <SerializableAttribute(),  _
     XmlRootAttribute("HexHeader", Namespace:="http://schemas.example/BIX-pp/XMLSchema", IsNullable:=false)>  _
    Public Class HexHeader
    '''<summary>
    '''Property "Name" of type string maps to an XML element.
    '''</summary>
    <XmlElement("Name", ElementName:="Name", IsNullable:=false, DataType:="string"),  _
     EditorBrowsableAttribute(EditorBrowsableState.Advanced)>  _
    Public __Name As String
    '''<summary>
    '''Property "RecordFormat" of type string maps to an XML element.
    '''</summary>
    <XmlElement("RecordFormat", ElementName:="RecordFormat", IsNullable:=false, DataType:="string"),  _
     EditorBrowsableAttribute(EditorBrowsableState.Advanced)>  _
    Public __RecordFormat As String
    '''<summary>
    '''Property "Hex" of type hexBinary maps to an XML element.
    '''</summary>
    <EditorBrowsableAttribute(EditorBrowsableState.Advanced),  _
     XmlElement("Hex", ElementName:="Hex", IsNullable:=false, DataType:="hexBinary")>  _
    Public __Hex As System.Byte()
    ''' <summary>
    ''' Shared across all HexHeader instances; a handler attached here sees every header visited.
    ''' </summary>
    Public Shared Event DepthFirstTraversalEvent As DepthFirstTraversalDelegate
    <XmlIgnoreAttribute()>  _
    Public Property Name() As String

        Get
            Name = __Name
        End Get
        Set(ByVal Value As String)
            __Name = Value
        End Set
    End Property

    <XmlIgnoreAttribute()>  _
    Public Property RecordFormat() As String

        Get
            RecordFormat = __RecordFormat
        End Get
        Set(ByVal Value As String)
            __RecordFormat = Value
        End Set
    End Property

    ''' <summary>
    ''' Holds raw bytes. The hexBinary data type makes the serializer write two hex digits per byte,
    ''' so a 3-byte array becomes 6 characters. The getter returns the stored array itself, so
    ''' changes a caller makes to it show up in the next serialization.
    ''' </summary>
    <XmlIgnoreAttribute()>  _
    Public Property Hex() As System.Byte()

        Get
            Hex = __Hex
        End Get
        Set(ByVal Value As System.Byte())
            __Hex = Value
        End Set
    End Property


    Public Sub New()
        MyBase.New
        ' Only RecordFormat gets an empty default. Name and Hex stay Nothing, and because they are
        ' not nullable they are left out of the XML until they are set.
        Me.RecordFormat = System.String.Empty
    End Sub

    Public Sub MakeSchemaCompliant()
    End Sub

    Public Sub DepthFirstTraversal(ByVal parent As Object, ByVal context As Object)

        ' A leaf node: it raises the event and returns without recursing.
        RaiseEvent DepthFirstTraversalEvent(Me, parent, context)
    End Sub
End Class

'''<summary>
''' Node object mapped to complexType SoundItem.
'''</summary>
    <SerializableAttribute(),  _
     XmlRootAttribute("SoundItem", Namespace:="http://schemas.example/BIX-pp/XMLSchema", IsNullable:=false)>  _
    Public Class SoundItem
    '''<summary>
    '''Property "Index" of type double maps to an XML element.
    '''</summary>
    <EditorBrowsableAttribute(EditorBrowsableState.Advanced),  _
     XmlElement("Index", ElementName:="Index", IsNullable:=false, DataType:="double")>  _
    Public __Index As Double
    ''' <summary>
    ''' Specified companion to __Index; the Index element is written only while this is True.
    ''' </summary>
    <XmlIgnoreAttribute(),  _
     EditorBrowsableAttribute(EditorBrowsableState.Advanced)>  _
    Public __IndexSpecified As Boolean
    '''<summary>
    '''Property "Name" of type string maps to an XML element.
    '''</summary>
    <EditorBrowsableAttribute(EditorBrowsableState.Advanced),  _
     XmlElement("Name", ElementName:="Name", IsNullable:=false, DataType:="string")>  _
    Public __Name As String
    '''<summary>
    '''Property "Comment" of type string maps to an XML element.
    '''</summary>
    <EditorBrowsableAttribute(EditorBrowsableState.Advanced),  _
     XmlElement("Comment", ElementName:="Comment", IsNullable:=false, DataType:="string")>  _
    Public __Comment As String
    ''' <summary>
    ''' Shared across all SoundItem instances, separate from the VectorItem event of the same name.
    ''' </summary>
    Public Shared Event DepthFirstTraversalEvent As DepthFirstTraversalDelegate
    <XmlIgnoreAttribute()>  _
    Public Property Index() As Double

        Get
            Index = __Index
        End Get
        Set(ByVal Value As Double)
            __Index = Value
            ' Assigning Index marks it as present, so an index of 0 is still written.
            __IndexSpecified = True
        End Set
    End Property

    <XmlIgnoreAttribute()>  _
    Public Property Name() As String

        Get
            Name = __Name
        End Get
        Set(ByVal Value As String)
            __Name = Value
        End Set
    End Property

    <XmlIgnoreAttribute()>  _
    Public Property Comment() As String

        Get
            Comment = __Comment
        End Get
        Set(ByVal Value As String)
            __Comment = Value
        End Set
    End Property


    Public Sub New()
        MyBase.New
        ' Index is flagged present from construction, and Name starts empty so it is written as an
        ' empty element. Comment stays Nothing and is left out until it is assigned.
        Me.__IndexSpecified = true
        Me.Name = System.String.Empty
    End Sub

    Public Sub MakeSchemaCompliant()
    End Sub

    Public Sub DepthFirstTraversal(ByVal parent As Object, ByVal context As Object)

        ' A leaf node: it raises the event and returns without recursing.
        RaiseEvent DepthFirstTraversalEvent(Me, parent, context)
    End Sub
End Class

'''<summary>
''' Node object mapped to complexType RecordingDefinition.
'''</summary>
    <SerializableAttribute(),  _
     XmlRootAttribute("RecordingDefinition", Namespace:="http://schemas.example/BIX-pp/XMLSchema", IsNullable:=false)>  _
    Public Class RecordingDefinition
    '''<summary>
    '''Property "DataItem" of type DataItem maps to a member of the complexType.
    '''</summary>
    <XmlElement("DataItem", GetType(Lanmerel.Bixpp.Schema20.DataItem), ElementName:="DataItem", IsNullable:=false),  _
     EditorBrowsableAttribute(EditorBrowsableState.Advanced)>  _
    Public __DataItemCollection As Lanmerel.Bixpp.Schema20.DataItemCollection
    '''<summary>
    '''Property "VectorItem" of type VectorItem maps to a member of the complexType.
    '''</summary>
    <XmlElement("VectorItem", GetType(Lanmerel.Bixpp.Schema20.VectorItem), ElementName:="VectorItem", IsNullable:=false),  _
     EditorBrowsableAttribute(EditorBrowsableState.Advanced)>  _
    Public __VectorItemCollection As Lanmerel.Bixpp.Schema20.VectorItemCollection
    '''<summary>
    '''Property "ImageItem" of type ImageItem maps to a member of the complexType.
    '''</summary>
    <XmlElement("ImageItem", GetType(Lanmerel.Bixpp.Schema20.ImageItem), ElementName:="ImageItem", IsNullable:=false),  _
     EditorBrowsableAttribute(EditorBrowsableState.Advanced)>  _
    Public __ImageItemCollection As Lanmerel.Bixpp.Schema20.ImageItemCollection
    '''<summary>
    '''Property "SoundItem" of type SoundItem maps to a member of the complexType.
    '''</summary>
    <EditorBrowsableAttribute(EditorBrowsableState.Advanced),  _
     XmlElement("SoundItem", GetType(Lanmerel.Bixpp.Schema20.SoundItem), ElementName:="SoundItem", IsNullable:=false)>  _
    Public __SoundItemCollection As Lanmerel.Bixpp.Schema20.SoundItemCollection
    '''<summary>
    '''Property "EventItem" of type EventItem maps to a member of the complexType.
    '''</summary>
    <EditorBrowsableAttribute(EditorBrowsableState.Advanced),  _
     XmlElement("EventItem", GetType(Lanmerel.Bixpp.Schema20.EventItem), ElementName:="EventItem", IsNullable:=false)>  _
    Public __EventItemCollection As Lanmerel.Bixpp.Schema20.EventItemCollection
    ''' <summary>
    ''' Shared across all RecordingDefinition instances, so one handler sees every definition that
    ''' is walked.
    ''' </summary>
    Public Shared Event DepthFirstTraversalEvent As DepthFirstTraversalDelegate
    ''' <summary>
    ''' Each of the five collection properties follows the same lazy rule: the getter creates an
    ''' empty collection on first read and never returns Nothing, while the setter may store
    ''' Nothing, which the next read replaces.
    ''' </summary>
    <XmlIgnoreAttribute()>  _
    Public Property DataItemCollection() As Lanmerel.Bixpp.Schema20.DataItemCollection

        Get
            If __DataItemCollection Is Nothing Then
                __DataItemCollection = New Lanmerel.Bixpp.Schema20.DataItemCollection
            End If

            Return __DataItemCollection
        End Get
        Set(ByVal Value As Lanmerel.Bixpp.Schema20.DataItemCollection)
            __DataItemCollection = Value
        End Set
    End Property

    <XmlIgnoreAttribute()>  _
    Public Property VectorItemCollection() As Lanmerel.Bixpp.Schema20.VectorItemCollection

        Get
            If __VectorItemCollection Is Nothing Then
                __VectorItemCollection = New Lanmerel.Bixpp.Schema20.VectorItemCollection
            End If

            Return __VectorItemCollection
        End Get
        Set(ByVal Value As Lanmerel.Bixpp.Schema20.VectorItemCollection)
            __VectorItemCollection = Value
        End Set
    End Property

    <XmlIgnoreAttribute()>  _
    Public Property ImageItemCollection() As Lanmerel.Bixpp.Schema20.ImageItemCollection

        Get
            If __ImageItemCollection Is Nothing Then
                __ImageItemCollection = New Lanmerel.Bixpp.Schema20.ImageItemCollection
            End If

            Return __ImageItemCollection
        End Get
        Set(ByVal Value As Lanmerel.Bixpp.Schema20.ImageItemCollection)
            __ImageItemCollection = Value
        End Set
    End Property

    <XmlIgnoreAttribute()>  _
    Public Property SoundItemCollection() As Lanmerel.Bixpp.Schema20.SoundItemCollection

        Get
            If __SoundItemCollection Is Nothing Then
                __SoundItemCollection = New Lanmerel.Bixpp.Schema20.SoundItemCollection
            End If

            Return __SoundItemCollection
        End Get
        Set(ByVal Value As Lanmerel.Bixpp.Schema20.SoundItemCollection)
            __SoundItemCollection = Value
        End Set
    End Property

    <XmlIgnoreAttribute()>  _
    Public Property EventItemCollection() As Lanmerel.Bixpp.Schema20.EventItemCollection

        Get
            If __EventItemCollection Is Nothing Then
                __EventItemCollection = New Lanmerel.Bixpp.Schema20.EventItemCollection
            End If

            Return __EventItemCollection
        End Get
        Set(ByVal Value As Lanmerel.Bixpp.Schema20.EventItemCollection)
            __EventItemCollection = Value
        End Set
    End Property


    ''' <summary>
    ''' All five collections start as Nothing and are created only on first property access, so an
    ''' untouched definition writes no item elements, and its traversal visits no children.
    ''' </summary>
    Public Sub New()
        MyBase.New

    End Sub

    Public Sub MakeSchemaCompliant()
    End Sub

    Public Sub DepthFirstTraversal(ByVal parent As Object, ByVal context As Object)

        ' Raised before any child; the five lists are then walked in a fixed order: data, vector,
        ' image, sound and event items. With one item in each list, a handler sees the definition,
        ' the DataItem, the VectorItem and then its descriptions, the ImageItem, the SoundItem and
        ' the EventItem.
        RaiseEvent DepthFirstTraversalEvent(Me, parent, context)
        
         ' Each list is checked on its field, so lists that were never created are skipped without
         ' error and are not allocated by the walk.
         If Not (Me.__DataItemCollection Is Nothing) Then

            Dim obj As Lanmerel.Bixpp.Schema20.DataItem
            For Each obj In Me.__DataItemCollection
                ' Each child gets this definition as its parent and the same context object, so
                ' any state a handler gathers in context builds up across the whole walk.
                obj.DepthFirstTraversal(Me, context)
            Next
        End If

        
         If Not (Me.__VectorItemCollection Is Nothing) Then

            Dim obj As Lanmerel.Bixpp.Schema20.VectorItem
            For Each obj In Me.__VectorItemCollection
                obj.DepthFirstTraversal(Me, context)
            Next
        End If

        
         If Not (Me.__ImageItemCollection Is Nothing) Then

            Dim obj As Lanmerel.Bixpp.Schema20.ImageItem
            For Each obj In Me.__ImageItemCollection
                obj.DepthFirstTraversal(Me, context)
            Next
        End If

        
         If Not (Me.__SoundItemCollection Is Nothing) Then

            Dim obj As Lanmerel.Bixpp.Schema20.SoundItem
            For Each obj In Me.__SoundItemCollection
                obj.DepthFirstTraversal(Me, context)
            Next
        End If

        
         If Not (Me.__EventItemCollection Is Nothing) Then

            Dim obj As Lanmerel.Bixpp.Schema20.EventItem
            For Each obj In Me.__EventItemCollection
                obj.DepthFirstTraversal(Me, context)
            Next
        End If

    End Sub
End Class

End Namespace
