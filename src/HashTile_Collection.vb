' Holds the hash tiles of one tile type in a CollectionBase list, builds them from the matching
' child elements of an XML element, and writes them back under a wrapper element. The type given
' at construction chooses which XML names are read and written and is passed to every HashTile
' when saving. RandomTile returns one member chosen uniformly.
Imports System
Imports System.Xml
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.ComponentModel.Design
Imports System.Collections
Imports System.Windows.Forms

Public Class HashTile_Collection
    Inherits CollectionBase

#Region " Reader and Writers - HashTile_Collection "
    ' This contains the Tile Type this class contains.
    Private _TileType As TileTypes
    Public Property GetTileType() As TileTypes
        Get
            Return _TileType
        End Get
        Set(ByVal Value As TileTypes)
            _TileType = Value
        End Set
    End Property

    ' Reader and Writer for the index of the HashTile selected.
    Default Public Property [Item]( ByVal index As Integer ) As HashTile
        Get
            ' Goes through List, so the CollectionBase hooks run; a stored value that is not a
            ' HashTile makes DirectCast throw.
            Return DirectCast(List( index ), HashTile)
        End Get
        Set(ByVal Value As HashTile)
            List( index ) = value
        End Set
    End Property
#End Region

#Region " Methods - HashTile_Collection "
    Function RandomTile() As HashTile
        Dim oRandom As New Random()
        Dim itmIndex As Integer
        ' Random.Next excludes the upper bound, so the index runs from 0 to Count - 1; an empty
        ' collection makes this throw. A new clock-seeded Random per call can repeat a pick for
        ' calls made close together.
        itmIndex = oRandom.Next(0, InnerList.Count)
        Return CType(InnerList(itmIndex), HashTile)
    End Function

    Public Sub Add( ByVal Value As HashTile )
        ' Add and Remove work on InnerList directly, skipping the CollectionBase hooks; removing a
        ' tile that is not present does nothing.
        InnerList.Add(Value)
    End Sub

    Public Sub Remove( ByVal Value As HashTile )
        InnerList.Remove(Value)
    End Sub

    Public Sub Save(ByVal xmlInfo As XmlTextWriter)
        Select Case _TileType
            Case TileTypes.MapTile
                xmlInfo.WriteStartElement("MapTiles")
            Case TileTypes.StaticTile
                xmlInfo.WriteStartElement("StaticTiles")
        End Select

        Dim oHashTile As HashTile
        For Each oHashTile In InnerList
            ' Each tile writes its own element and receives the collection's type along with the
            ' writer.
            oHashTile.Save(_TileType, xmlInfo)
        Next

        xmlInfo.WriteEndElement()
    End Sub
#End Region

#Region " Constructors - HashTile_Collection "
    Public Sub New(ByVal TileType As TileTypes)
        Me._TileType = TileType
    End Sub

    Public Sub New(ByVal TileType As TileTypes, ByVal xmlInfo As XmlElement)
        Me._TileType = TileType
        Select Case _TileType
            Case TileTypes.MapTile
                Dim xmlMapTile As XmlElement
                ' The path is relative to xmlInfo, so only tiles under its direct MapTiles child
                ' are read, in document order; no match leaves the collection empty.
                For Each xmlMapTile In xmlInfo.SelectNodes("MapTiles/MapTile")
                    InnerList.Add(New HashTile(xmlMapTile))
                Next
            Case TileTypes.StaticTile
                Dim xmlStaticTile As XmlElement
                For Each xmlStaticTile In xmlInfo.SelectNodes("StaticTiles/StaticTile")
                    InnerList.Add(New HashTile(xmlStaticTile))
                Next
        End Select
    End Sub
#End Region

End Class
