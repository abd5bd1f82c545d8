Option Strict Off
Option Explicit On

Imports System.ComponentModel

Namespace Bixpp.Schema20

  ''' <summary>
  ''' The members only this file adds to Producer (see Producer.vb for the rest).
  ''' </summary>
  Partial Public Class Producer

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


    ''' <summary>
    ''' GIS 情報
    ''' <subelement cref="Schema20.GISinformation">GISinformation: 緯度，経度，高度，測地系から構成される</subelement>
    ''' </summary>
    <System.Xml.Serialization.XmlIgnore()> _
    Public Property GISinformation() As GISinformation
        Get
            ' Lazy creation, as with Producer.Link. Any read of this property adds a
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

  End Class

End Namespace
