''' <summary>
''' Holds nine key bytes, read and written by index. It is built from an 18-digit hex string, from
''' nine Short values or as nine zeros. ToString writes the hex form back, and ImageIcon draws the
''' bytes as a 3x3 grid of terrain colours.
''' </summary>
Public Class HashKey
	Private _KeyArray As New ArrayList(9)
	Default Public Property GetHashKey(ByVal Index As Integer) As Byte
		Get
			Return _KeyArray(Index)
		End Get
		Set(ByVal Value As Byte)
			_KeyArray(Index) = Value
		End Set
	End Property
	Sub New(ByVal iKeyString As String)
		Try
			Dim strHexCode As String
			For lByte As Byte = 0 To 8
				' Pair lByte starts at character lByte*2+1. The "&H" prefix makes CByte read the
				' pair as hex, so "0A" gives 10.
				strHexCode = "&H" & Mid(iKeyString, lByte * 2 + 1, 2)
				_KeyArray.Add(CByte(strHexCode))
			Next

		Catch ex As Exception
			Throw New ApplicationException("Can't Read Hash Key.", ex)
		End Try

	End Sub

	Sub New(ByVal ParamArray iKeyArray() As Short)
		Dim i As Byte
		For i = 0 To 8
			_KeyArray.Add(iKeyArray(i))
		Next

	End Sub
	Sub New()
		Dim i As Byte
		For i = 0 To 8
			_KeyArray.Add(0)
		Next
	End Sub
	Public Overrides Function ToString() As String
		Dim strFormat As String
		strFormat = "{0:X2}{1:X2}{2:X2}{3:X2}{4:X2}{5:X2}{6:X2}{7:X2}{8:X2}"
		Return String.Format(strFormat, _KeyArray(0), _KeyArray(1), _KeyArray(2), _KeyArray(3), _KeyArray(4), _KeyArray(5), _KeyArray(6), _KeyArray(7), _KeyArray(8))
	End Function
	Function ImageIcon(ByVal iTerrain As Terrain_Collection) As Drawing.Bitmap
		Dim newIcon As New Drawing.Bitmap(23, 23, Drawing.Imaging.PixelFormat.Format32bppArgb)
		Dim iG As Drawing.Graphics = Drawing.Graphics.FromImage(newIcon)
		With iG
			.Clear(Drawing.Color.Black)
			Dim i As Byte
			For i = 0 To 2
				Dim j As Byte
				For j = 0 To 2
					Dim TerrainKey As Byte = _KeyArray(j + i * 3)
					Dim CellTerrain As Terrain = iTerrain(TerrainKey)
					Dim sBrush As New Drawing.SolidBrush(CellTerrain.Color)
					' Cells are 7 pixels wide at an 8-pixel pitch, which fills the 23-pixel bitmap
					' with 1-pixel black gaps. Index j+i*3 is row-major, so byte 5 (i=1, j=2) is
					' drawn at x=16, y=8.
					.FillRectangle(sBrush, j * 8, i * 8, 7, 7)
					sBrush.Dispose()
				Next
			Next
		End With
		iG.Dispose()

		Return newIcon
	End Function
End Class
