' Pairs a tile ID with an altitude modifier and moves it to and from XML. The XmlElement
' constructor reads the TileID and AltIDMod attributes that Save writes, under an element named by
' the tile type.
Imports System.Xml
Public Class HashTile

	Private m_TileID As Short
	Private m_AltID As Short

	<System.ComponentModel.Category("Tile ID"), _
	System.ComponentModel.Description("Tile ID")> _
	Public Property TileID() As Short
		Get
			Return m_TileID
		End Get
		Set(ByVal Value As Short)
			m_TileID = Value
		End Set
	End Property

	<System.ComponentModel.Category("Tile ID"), _
	System.ComponentModel.Description("Tile will be have it's Altitude modified by this Number.")> _
	Public Property AltIDMod() As Short
		Get
			Return m_AltID
		End Get
		Set(ByVal Value As Short)
			m_AltID = Value
		End Set
	End Property

	Public Overrides Function ToString() As String
		' The ID prints as four hex digits, so TileID 168 with AltIDMod 3 gives "00A8 [3]".
		Return String.Format("{0:X4} [{1}]", m_TileID, m_AltID)
	End Function
	Public Sub New(ByVal TileID As Short, ByVal AltID As Short)
		m_TileID = TileID
		m_AltID = AltID
	End Sub
	Public Sub New(ByVal xmlInfo As System.Xml.XmlElement)
		' Attribute text is parsed as Int32 and then narrowed to Short, so values outside the
		' Short range throw.
		m_TileID = Convert.ToInt32(xmlInfo.GetAttribute("TileID"))
		m_AltID = Convert.ToInt32(xmlInfo.GetAttribute("AltIDMod"))
	End Sub
	Public Sub Save(ByVal TileType As TileTypes, ByVal xmlInfo As System.Xml.XmlTextWriter)

		Select Case TileType
			Case TileTypes.MapTile
				xmlInfo.WriteStartElement("MapTile")

			Case TileTypes.StaticTile
				xmlInfo.WriteStartElement("StaticTile")

		End Select
		xmlInfo.WriteAttributeString("TileID", m_TileID)
		xmlInfo.WriteAttributeString("AltIDMod", m_AltID)
		xmlInfo.WriteEndElement()
	End Sub
End Class
