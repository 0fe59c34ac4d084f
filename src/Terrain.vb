Imports System.Xml
Imports System.IO

''' <summary>
''' One terrain type: its key in the terrain table, its name, the land tile that stands for it and
''' the colour that marks it on maps and transition icons.
''' </summary>
Public Class Terrain

#Region " Attributes - Terrain "
	''' <summary>
	''' Set only by New and read-only afterwards; transition hash keys refer to terrains by this
	''' number, one byte per cell.
	''' </summary>
	Private m_Key As Integer
	Private m_Name As String
	''' <summary>
	''' A Short, so TileID text outside -32768 to 32767 throws OverflowException in New.
	''' </summary>
	Private m_TileID As Short
	Private m_Color As Color
#End Region

#Region " Properties - Terrain "
	<System.ComponentModel.Category("Description"), _
	System.ComponentModel.Description("Key of this terrain type in the terrain table and in transition hash keys.")> _
	Public ReadOnly Property Key() As Integer
		Get
			Return m_Key
		End Get
	End Property

	<System.ComponentModel.Category("Description"), _
	System.ComponentModel.Description("Name of this terrain type.")> _
	Public Property Name() As String
		Get
			Return m_Name
		End Get
		Set(ByVal Value As String)
			m_Name = Value
		End Set
	End Property

	<System.ComponentModel.Category("Tile ID"), _
	System.ComponentModel.Description("Land tile that stands for this terrain type.")> _
	Public Property Tile_ID() As Short
		Get
			Return m_TileID
		End Get
		Set(ByVal Value As Short)
			m_TileID = Value
		End Set
	End Property

	<System.ComponentModel.Category("Tile ID"), _
	System.ComponentModel.Description("Land tile ID as four hex digits.")> _
	Public ReadOnly Property Tile_IDHex() As String
		Get
			' X4 pads to at least four hex digits, so 581 gives 0245. A negative ID shows its
			' 16-bit two's complement, so -1 gives FFFF.
			Return String.Format("{0:X4}", m_TileID)
		End Get
	End Property

	<System.ComponentModel.Category("Tile ID"), _
	System.ComponentModel.Description("Picture of the land tile.")> _
	Public ReadOnly Property TileImage() As Bitmap
		Get
			' Each read calls Ultima.Art.GetLand again, and nothing is cached here; the Short ID
			' widens to Integer for the call.
			Return Ultima.Art.GetLand(m_TileID)
		End Get
	End Property

	<System.ComponentModel.Category("Description"), _
	System.ComponentModel.Description("Colour of this terrain type on maps and transition icons.")> _
	Public Property Color() As Color
		Get
			Return m_Color
		End Get
		Set(ByVal Value As Color)
			m_Color = Value
		End Set
	End Property
#End Region

#Region " Methods - Terrain "
	Public Overrides Function ToString() As String
		Return m_Name
	End Function

	''' <summary>
	''' Writes one Terrain element whose attribute names must match the ones New reads; renaming
	''' them on one side alone breaks reloading.
	''' </summary>
	Public Sub Save(ByVal xmlInfo As XmlTextWriter)
		xmlInfo.WriteStartElement("Terrain")
		' The numbers are written as decimal strings, the form New reads.
		xmlInfo.WriteAttributeString("Key", m_Key)
		xmlInfo.WriteAttributeString("Name", m_Name)
		xmlInfo.WriteAttributeString("TileID", m_TileID)
		xmlInfo.WriteAttributeString("R", m_Color.R)
		xmlInfo.WriteAttributeString("G", m_Color.G)
		xmlInfo.WriteAttributeString("B", m_Color.B)
		xmlInfo.WriteEndElement()
	End Sub

	Public Sub SaveACT(ByVal oWriter As BinaryWriter)
		Photoshop.WriteACT(oWriter, m_Color)
	End Sub

	Public Sub SaveACO(ByVal oWriter As BinaryWriter)
		Photoshop.WriteACO(oWriter, m_Color)
	End Sub

	Public Sub SaveACOText(ByVal oWriter As BinaryWriter)
		Photoshop.WriteACOText(oWriter, m_Color, m_Name)
	End Sub
#End Region

#Region " Constructors - Terrain "
	''' <summary>
	''' The attributes are read as decimal text, the same form Save writes.
	''' </summary>
	Public Sub New(ByVal xmlInfo As XmlElement)
		m_Key = Convert.ToInt32(xmlInfo.GetAttribute("Key"))
		m_Name = xmlInfo.GetAttribute("Name")
		' A missing TileID attribute gives an empty string, and Convert.ToInt16 throws
		' FormatException on it.
		m_TileID = Convert.ToInt16(xmlInfo.GetAttribute("TileID"))
		' Color.FromArgb throws ArgumentException for a channel outside 0-255; alpha is always
		' 255.
		m_Color = Color.FromArgb(Convert.ToInt32(xmlInfo.GetAttribute("R")), Convert.ToInt32(xmlInfo.GetAttribute("G")), Convert.ToInt32(xmlInfo.GetAttribute("B")))
	End Sub
#End Region

End Class
