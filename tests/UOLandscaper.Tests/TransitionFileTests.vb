''' <summary>
''' Checks how Transition reads one TransInfo element, and that Transition_Collection turns a
''' duplicate hash key into an ApplicationException that keeps its cause.
''' </summary>
Public Class TransitionFileTests

    Private Shared Function TransInfo(ByVal Xml As String) As Xml.XmlElement
        Dim Document As New Xml.XmlDocument()
        Document.LoadXml(Xml)
        Return Document.DocumentElement
    End Function

    <Fact> Sub TransitionReadsHexKeyBytesAndDecimalTiles()
        Dim Read As New Transition(TransInfo("<TransInfo HashKey=""0A0B0C0D0E0F10FF00""><MapTiles><MapTile TileID=""581"" AltIDMod=""-2"" /></MapTiles><StaticTiles><StaticTile TileID=""26"" AltIDMod=""2"" /><StaticTile TileID=""27"" AltIDMod=""0"" /></StaticTiles></TransInfo>"))

        ' Each hex pair of HashKey becomes one byte, read through the default indexer: 0A gives
        ' 10, FF gives 255 and the last 00 gives 0.
        Assert.Equal({10, 11, 12, 13, 14, 15, 16, 255, 0}, Enumerable.Range(0, 9).Select(Function(i) CInt(Read(i))))
        Assert.Equal("0A0B0C0D0E0F10FF00", Read.HashKey)
        ' Tile IDs are read as decimal and shown as four hex digits with AltIDMod in brackets: 581
        ' becomes 0245 [-2] and 26 becomes 001A [2].
        Assert.Equal({"0245 [-2]"}, Read.MapTiles.Cast(Of HashTile)().Select(Function(t) t.ToString()))
        ' With a single map tile, the random pick can only be that one.
        Assert.Equal("0245 [-2]", Read.Get_Random_MapTile().ToString())
        Assert.Equal({"001A [2]", "001B [0]"}, Read.StaticTiles.Cast(Of HashTile)().Select(Function(t) t.ToString()))
    End Sub

    <Fact> Sub TwoTransitionsWithOneKeyFailTheLoadWithTheCause()
        Dim Twice As String = Path.GetTempFileName()
        File.WriteAllText(Twice, "<Trans><TransInfo HashKey=""010101010101010101"" /><TransInfo HashKey=""010101010101010101"" /></Trans>")
        Try
            Dim Failure As ApplicationException = Assert.Throws(Of ApplicationException)(Function() New Transition_Collection(Twice))
            Assert.Equal("Can't Load Transition File.", Failure.Message)
            Assert.IsType(Of ArgumentException)(Failure.InnerException)
        Finally
            File.Delete(Twice)
        End Try
    End Sub

End Class
