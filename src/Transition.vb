' Groups a nine-byte hash key with two tile lists, one for map tiles and one for static tiles,
' built either empty or from one XML element. Add and remove calls change a list and then raise
' the matching changed event. ClearKey resets the key and raises its event the same way. Key text
' and icons are delegated to HashKey.
Imports System.Xml

Public Class Transition
	Event StaticTilesChanged As EventHandler
	Event HashKeyChanged As EventHandler
	Event MapTilesChanged As EventHandler
	Private m_HashKey As New HashKey
	Private m_MapTiles As HashTile_Collection
	Private m_StaticTiles As HashTile_Collection

	<System.ComponentModel.Category("Description"), _
System.ComponentModel.Description("Search key used in locating the object in the Hashtable.")> _
	Public Property HashKey() As String
		Get
			Return m_HashKey.ToString
		End Get
		Set(ByVal Value As String)
		End Set
	End Property
	''' <summary>
	''' Gives a read-only view of one key byte, index 0 to 8, forwarded to the HashKey indexer.
	''' </summary>
	Default Public ReadOnly Property GetHashKey(ByVal Index As Integer) As Byte
		Get
			Return m_HashKey.GetHashKey(Index)
		End Get
	End Property

	<System.ComponentModel.Category("Tiles"), _
System.ComponentModel.Description("A list of map tiles.")> _
	Public ReadOnly Property MapTiles() As HashTile_Collection
		Get
			Return m_MapTiles
		End Get
	End Property
	<System.ComponentModel.Category("Tiles"), _
	System.ComponentModel.Description("A list of static tiles.")> _
	Public ReadOnly Property StaticTiles() As HashTile_Collection
		Get
			Return m_StaticTiles
		End Get
	End Property

	''' <summary>
	''' The event is raised after the list changes, so handlers see the updated list.
	''' </summary>
	Public Sub Add_MapTile(ByVal iTileID As Short, ByVal iAltIDMod As Short)
		m_MapTiles.Add(New HashTile(iTileID, iAltIDMod))
		RaiseEvent MapTilesChanged(Me, New EventArgs)

	End Sub
	Public Sub Add_MapTile(ByVal iHashTile As HashTile)
		m_MapTiles.Add(iHashTile)
		RaiseEvent MapTilesChanged(Me, New EventArgs)

	End Sub
	Public Sub Remove_MapTile(ByVal iHashTile As HashTile)
		m_MapTiles.Remove(iHashTile)
		RaiseEvent MapTilesChanged(Me, New EventArgs)
	End Sub
	Public Function Get_Random_MapTile() As HashTile
		Return m_MapTiles.RandomTile
	End Function

	Public Sub Add_StaticTile(ByVal iTileID As Short, ByVal iAltIDMod As Short)
		m_StaticTiles.Add(New HashTile(iTileID, iAltIDMod))
		RaiseEvent StaticTilesChanged(Me, New EventArgs)
	End Sub
	Public Sub Add_StaticTile(ByVal iHashTile As HashTile)
		m_StaticTiles.Add(iHashTile)
		RaiseEvent StaticTilesChanged(Me, New EventArgs)
	End Sub
	''' <summary>
	''' StaticTilesChanged is raised once the Remove call returns, whatever that call found.
	''' </summary>
	Public Sub Remove_StaticTile(ByVal iHashTile As HashTile)
		m_StaticTiles.Remove(iHashTile)
		RaiseEvent StaticTilesChanged(Me, New EventArgs)

	End Sub
	Public Function Get_Random_StaticTile() As HashTile
		Return m_StaticTiles.RandomTile
	End Function

	''' <summary>
	''' A new nine-zero key replaces the old object rather than editing it, so the old HashKey
	''' instance keeps its bytes.
	''' </summary>
	Public Sub ClearKey()
		m_HashKey = New HashKey
		RaiseEvent HashKeyChanged(Me, New EventArgs)
	End Sub
	Public Overrides Function ToString() As String
		' The default key gives "[" followed by 18 zeros and "]".
		Return String.Format("[{0}]", m_HashKey.ToString)
	End Function

	Function ImageIcon(ByVal iTerrain As Terrain_Collection) As Drawing.Bitmap
		Return m_HashKey.ImageIcon(iTerrain)
	End Function

	Sub Save()


	End Sub

	Sub New(ByVal xmlInfo As XmlElement)

		' A missing or malformed HashKey attribute makes HashKey throw.
		m_HashKey = New HashKey(xmlInfo.GetAttribute("HashKey"))

		' Both lists are built from the same element, and each is told its TileType.
		m_MapTiles = New HashTile_Collection(TileTypes.MapTile, xmlInfo)

		m_StaticTiles = New HashTile_Collection(TileTypes.StaticTile, xmlInfo)

	End Sub
	''' <summary>
	''' The tile lists must be created here, since every Add, Remove and random-tile call uses them
	''' directly.
	''' </summary>
	Sub New()
		m_HashKey = New HashKey

		m_MapTiles = New HashTile_Collection(TileTypes.MapTile)
		m_StaticTiles = New HashTile_Collection(TileTypes.StaticTile)

	End Sub
End Class
