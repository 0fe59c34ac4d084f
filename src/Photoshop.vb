Imports System.IO

''' <summary>
''' Writes one colour of a Photoshop colour table (ACT) or swatch file (ACO). Terrain and Altitude
''' types write their own colour and name through it; the collections write the headers.
''' </summary>
Friend Module Photoshop

	''' <summary>
	''' Three bytes of an ACT colour table: red, green, blue.
	''' </summary>
	Sub WriteACT(ByVal oWriter As BinaryWriter, ByVal iColor As Color)
		oWriter.Write(iColor.R)
		oWriter.Write(iColor.G)
		oWriter.Write(iColor.B)
	End Sub

	''' <summary>
	''' The four big-endian colour words of an ACO record. A channel scaled from 0-255 to 0-65535
	''' (times 257) has the channel as both its high and its low byte; the fourth word is 0.
	''' </summary>
	Sub WriteACO(ByVal oWriter As BinaryWriter, ByVal iColor As Color)
		Dim Channel As Byte
		For Each Channel In New Byte() {iColor.R, iColor.G, iColor.B}
			oWriter.Write(Channel)
			oWriter.Write(Channel)
		Next
		oWriter.Write(CShort(0))
	End Sub

	''' <summary>
	''' An ACO version 2 record: the colour words, then the name as a big-endian count of UTF-16
	''' code units, the terminating zero included, and the big-endian UTF-16 name with its zero.
	''' </summary>
	Sub WriteACOText(ByVal oWriter As BinaryWriter, ByVal iColor As Color, ByVal iName As String)
		Call WriteACO(oWriter, iColor)
		Dim NameBytes() As Byte = Text.Encoding.BigEndianUnicode.GetBytes(iName & ChrW(0))
		Dim Count() As Byte = BitConverter.GetBytes(NameBytes.Length \ 2)
		Array.Reverse(Count)
		oWriter.Write(Count)
		oWriter.Write(NameBytes)
	End Sub

End Module
