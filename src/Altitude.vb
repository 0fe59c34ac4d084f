Imports System.Xml
Imports System.IO

''' <summary>
''' One altitude type: its key in the altitude table, its name, the height it stands for and the
''' colour that marks it on altitude maps.
''' </summary>
Public Class Altitude

#Region " Attributes - Altitude "
	''' <summary>
	''' Set only by New, and Key has no setter, so an altitude keeps the key read from its XML
	''' element for its whole life.
	''' </summary>
	Private m_Key As Integer
	Private m_Name As String
	''' <summary>
	''' Read with Convert.ToInt16, so a Height attribute outside -32768 to 32767 throws
	''' OverflowException when loading.
	''' </summary>
	Private m_Height As Short
	''' <summary>
	''' Made by Color.FromArgb with three channels, so alpha is always 255; only R, G and B reach
	''' the XML and the Photoshop files.
	''' </summary>
	Private m_Color As Color
#End Region

#Region " Properties - Altitude "
	<System.ComponentModel.Category("Description"), _
	System.ComponentModel.Description("Key of this altitude type in the altitude table.")> _
	Public ReadOnly Property Key() As Integer
		Get
			Return m_Key
		End Get
	End Property

	<System.ComponentModel.Category("Description"), _
	System.ComponentModel.Description("Name of this altitude type.")> _
	Public Property Name() As String
		Get
			Return m_Name
		End Get
		Set(ByVal Value As String)
			m_Name = Value
		End Set
	End Property

	<System.ComponentModel.Category("Altitude"), _
	System.ComponentModel.Description("Height that this altitude type stands for.")> _
	Public Property Height() As Short
		Get
			Return m_Height
		End Get
		Set(ByVal Value As Short)
			m_Height = Value
		End Set
	End Property

	<System.ComponentModel.Category("Description"), _
	System.ComponentModel.Description("Colour of this altitude type on altitude maps.")> _
	Public Property Color() As Color
		Get
			Return m_Color
		End Get
		Set(ByVal Value As Color)
			m_Color = Value
		End Set
	End Property
#End Region

#Region " Methods - Altitude "
	''' <summary>
	''' The viewer's lists show altitudes by this text, and the tests find entries by it.
	''' </summary>
	Public Overrides Function ToString() As String
		Return m_Name
	End Function

	''' <summary>
	''' Writes one Altitude element whose attribute names must match the ones New reads; renaming
	''' them on one side alone breaks reloading.
	''' </summary>
	Public Sub Save(ByVal xmlInfo As XmlTextWriter)
		xmlInfo.WriteStartElement("Altitude")
		' The numbers are written as decimal strings, the form New reads.
		xmlInfo.WriteAttributeString("Key", m_Key)
		xmlInfo.WriteAttributeString("Name", m_Name)
		xmlInfo.WriteAttributeString("Height", m_Height)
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

	''' <summary>
	''' Unlike SaveACO, this also writes the name, for the version 2 section of an ACO file.
	''' </summary>
	Public Sub SaveACOText(ByVal oWriter As BinaryWriter)
		Photoshop.WriteACOText(oWriter, m_Color, m_Name)
	End Sub
#End Region

#Region " Constructors - Altitude "
	''' <summary>
	''' The attributes are read as decimal text, the same form Save writes.
	''' </summary>
	Public Sub New(ByVal xmlInfo As XmlElement)
		' GetAttribute gives an empty string for a missing attribute, and Convert.ToInt32 throws
		' FormatException on it, so every attribute except Name must be present.
		m_Key = Convert.ToInt32(xmlInfo.GetAttribute("Key"))
		m_Name = xmlInfo.GetAttribute("Name")
		m_Height = Convert.ToInt16(xmlInfo.GetAttribute("Height"))
		m_Color = Color.FromArgb(Convert.ToInt32(xmlInfo.GetAttribute("R")), Convert.ToInt32(xmlInfo.GetAttribute("G")), Convert.ToInt32(xmlInfo.GetAttribute("B")))
	End Sub
#End Region

End Class
