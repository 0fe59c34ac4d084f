''' <summary>
''' Opens the system viewer from its menu before each test and drives it through its toolbar
''' buttons, which are found by tag. Loading fills the terrain and altitude lists, and a broken
''' altitude file is logged without stopping the viewer. Selection follows the active tab into the
''' property grid, and grid edits survive a save and reload. The ACT and ACO exports are checked
''' byte by byte. Every file in Data/System is read into SavedFiles before the viewer opens and
''' written back after the main window closes, so edits made by one test do not reach the next.
''' </summary>
Public Class ViewerTests
    Inherits MainWindowTest

    Private ReadOnly Viewer As Frm_Veiwer
    ' Save and the error test write the program's own data files; each test puts them back.
    Private ReadOnly SavedFiles As New Dictionary(Of String, String)

    Public Sub New()
        For Each DataFile As String In Directory.GetFiles("Data/System")
            SavedFiles(DataFile) = File.ReadAllText(DataFile)
        Next
        Viewer = Open(Of Frm_Veiwer)(Main.Menu_Viewer)
    End Sub

    ''' <summary>
    ''' Files are put back only after MyBase.Dispose has closed the main window, so anything written
    ''' up to the close is also overwritten.
    ''' </summary>
    Public Overrides Sub Dispose()
        MyBase.Dispose()
        For Each Saved As KeyValuePair(Of String, String) In SavedFiles
            File.WriteAllText(Saved.Key, Saved.Value)
        Next
    End Sub

    Private Function Item(ByVal List As ListBox, ByVal Name As String) As Object
        ' Single throws unless exactly one item has this text, so duplicate names fail the test
        ' here.
        Return List.Items.Cast(Of Object)().Single(Function(i) i.ToString() = Name)
    End Function

    ''' <summary>Each export file's name, with the list that holds its entries.</summary>
    Private Function ExportedLists() As Dictionary(Of String, ListBox)
        Return New Dictionary(Of String, ListBox) From {{"Terrain", Viewer.Terrain_List}, {"Altitude", Viewer.Altitude_List}}
    End Function

    <Fact> Sub SystemViewerOpensTheViewerInsideTheMainWindow()
        Assert.True(Viewer.Visible)
        Assert.Same(Main, Viewer.MdiParent)
        Assert.EndsWith("] Open Viewer", LogLines.Last(Function(l) l <> ""))
    End Sub

    <Fact> Sub LoadFillsBothListsSorted()
        Press(Viewer.ToolBar1, "Load")

        Assert.Equal({"Cave Entrance", "Forest", "Grass", "Mountain", "Sand", "Water"}, Texts(Viewer.Terrain_List.Items))
        Assert.Equal({"Hills", "Mountain", "Plain", "Sea", "Shore"}, Texts(Viewer.Altitude_List.Items))
        Assert.Contains(LogLines, Function(l) l.EndsWith("] Terrain File loaded."))
        Assert.Contains(LogLines, Function(l) l.EndsWith("] Altitude File loaded."))
    End Sub

    <Fact> Sub BrokenAltitudeFileIsLoggedWithItsCauseAndTheViewerGoesOn()
        File.WriteAllText("Data/System/Altitude.xml", "<Altitudes><Altitude Key=""0""")
        ' The parser's own message for the truncated file is taken here, to compare with the
        ' logged cause.
        Dim Cause As Exception = Assert.ThrowsAny(Of Xml.XmlException)(Sub() Call New Xml.XmlDocument().Load("Data/System/Altitude.xml"))

        Press(Viewer.ToolBar1, "Load")

        Dim Logged As String() = LogLines.Where(Function(l) l <> "").ToArray()
        Assert.EndsWith("] Can't Load Altitude File.", Logged(Logged.Length - 2))
        Assert.EndsWith("] " & Cause.Message, Logged(Logged.Length - 1))
        Assert.Equal("Can't Load Altitude File.", Main.ErrorStatus.Text)
        ' The terrain list still fills, so a failure in one file does not stop the other file from
        ' loading.
        Assert.Equal(6, Viewer.Terrain_List.Items.Count)
        Assert.Empty(Viewer.Altitude_List.Items)
        Assert.True(Viewer.Visible)
    End Sub

    <Fact> Sub SelectionShowsItInTheGridAndTerrainsShowTheirTile()
        Press(Viewer.ToolBar1, "Load")
        Dim Grass As Object = Item(Viewer.Terrain_List, "Grass")
        Viewer.Terrain_List.SelectedItem = Grass
        Assert.Same(Grass, Viewer.PropertyGrid2.SelectedObject)
        Assert.True(Viewer.LandTileImage.Visible)
        Assert.Equal(New Size(44, 44), Viewer.LandTileImage.Image.Size)

        Viewer.TabControl1.SelectedTab = Viewer.TabPage2
        ' The grid follows the active tab's list. Switching tabs clears it until an altitude is
        ' picked, and switching back shows Grass again with its tile.
        Assert.Null(Viewer.PropertyGrid2.SelectedObject)
        Assert.False(Viewer.LandTileImage.Visible)
        Dim Hills As Object = Item(Viewer.Altitude_List, "Hills")
        Viewer.Altitude_List.SelectedItem = Hills
        Assert.Same(Hills, Viewer.PropertyGrid2.SelectedObject)
        Assert.False(Viewer.LandTileImage.Visible)

        Viewer.TabControl1.SelectedTab = Viewer.TabPage1
        Assert.Same(Grass, Viewer.PropertyGrid2.SelectedObject)
        Assert.True(Viewer.LandTileImage.Visible)
        Assert.NotNull(Viewer.LandTileImage.Image)
    End Sub

    <Fact> Sub GridChangesOutliveSaveAndLoad()
        Press(Viewer.ToolBar1, "Load")
        Viewer.Terrain_List.SelectedItem = Item(Viewer.Terrain_List, "Grass")
        ' TypeDescriptor gives the same property descriptors that a PropertyGrid edits through, so
        ' the values pass through the Name, Color and Height setters.
        Dim Grid As ComponentModel.PropertyDescriptorCollection = ComponentModel.TypeDescriptor.GetProperties(Viewer.PropertyGrid2.SelectedObject)
        Grid("Name").SetValue(Viewer.PropertyGrid2.SelectedObject, "Meadow")
        Grid("Color").SetValue(Viewer.PropertyGrid2.SelectedObject, Color.FromArgb(1, 2, 3))
        Dim Hills As Object = Item(Viewer.Altitude_List, "Hills")
        ComponentModel.TypeDescriptor.GetProperties(Hills)("Height").SetValue(Hills, CShort(-7))

        Press(Viewer.ToolBar1, "Save")
        Assert.Contains(LogLines, Function(l) l.EndsWith("] Terrain File saved."))
        Assert.Contains(LogLines, Function(l) l.EndsWith("] Altitude File saved."))
        Press(Viewer.ToolBar1, "Load")

        Dim Meadow As Object = Item(Viewer.Terrain_List, "Meadow")
        ' Key and Tile_ID stay as loaded, and the count of six shows that the rename replaced
        ' Grass rather than adding an entry.
        Assert.Equal(1, Meadow.Key)
        Assert.Equal(Color.FromArgb(1, 2, 3).ToArgb(), Meadow.Color.ToArgb())
        Assert.Equal(3S, Meadow.Tile_ID)
        Assert.Equal(-7S, Item(Viewer.Altitude_List, "Hills").Height)
        Assert.Equal(6, Viewer.Terrain_List.Items.Count)
    End Sub

    <Fact> Sub ACTWritesEachKeysColourAndBlackElsewhere()
        Press(Viewer.ToolBar1, "Load")
        Press(Viewer.ToolBar1, "ACT")

        For Each Table As KeyValuePair(Of String, ListBox) In ExportedLists()
            Dim Bytes As Byte() = File.ReadAllBytes("Data/Photoshop/" & Table.Key & ".ACT")
            ' 768 bytes hold 256 colours of three bytes each. The entry with key k fills bytes 3k
            ' to 3k+2, so key 2 fills bytes 6 to 8, and the bytes of unused keys stay zero.
            Assert.Equal(768, Bytes.Length)
            Dim Expected(767) As Byte
            For Each Entry As Object In Table.Value.Items
                Expected(3 * Entry.Key) = Entry.Color.R
                Expected(3 * Entry.Key + 1) = Entry.Color.G
                Expected(3 * Entry.Key + 2) = Entry.Color.B
            Next
            Assert.Equal(Expected, Bytes)
        Next
        Assert.EndsWith("] Photoshop ACT file created.", LogLines.Last(Function(l) l <> ""))
    End Sub

    <Fact> Sub ACOWritesBothSectionsInKeyOrderWithNamesInTheSecond()
        Press(Viewer.ToolBar1, "Load")
        Press(Viewer.ToolBar1, "ACO")

        For Each Table As KeyValuePair(Of String, ListBox) In ExportedLists()
            Dim Entries As Object() = Table.Value.Items.Cast(Of Object)().OrderBy(Function(e) e.Key).ToArray()
            Dim Reader As New BinaryReader(New MemoryStream(File.ReadAllBytes("Data/Photoshop/" & Table.Key & ".ACO")))
            ' Reads a big-endian 16-bit word; the left ReadByte runs first, so it is the high
            ' byte.
            Dim Word As Func(Of Integer) = Function() Reader.ReadByte() * 256 + Reader.ReadByte()
            For Version As Integer = 1 To 2
                Assert.Equal(Version, Word())
                Assert.Equal(Entries.Length, Word())
                For Each Entry As Object In Entries
                    ' Each entry has five words: a zero, the three channels times 257, and a zero.
                    ' Red 200 reads as 51400, which is hex C8C8.
                    Assert.Equal({0, Entry.Color.R * 257, Entry.Color.G * 257, Entry.Color.B * 257, 0}, {Word(), Word(), Word(), Word(), Word()})
                    If Version = 2 Then
                        ' Two words make the 32-bit count of UTF-16 units, terminating zero
                        ' included: Grass gives 6 units, or 12 bytes.
                        Dim Units As Integer = Word() * 65536 + Word()
                        Assert.Equal(Entry.Name & ChrW(0), Text.Encoding.BigEndianUnicode.GetString(Reader.ReadBytes(Units * 2)))
                    End If
                Next
            Next
            ' Both sections together must end exactly at the end of the file.
            Assert.Equal(Reader.BaseStream.Length, Reader.BaseStream.Position)
        Next
        Assert.EndsWith("] Photoshop ACO file created.", LogLines.Last(Function(l) l <> ""))
    End Sub

    <Fact> Sub ExportsThatCannotWriteTheirFileAreLoggedAndShown()
        Press(Viewer.ToolBar1, "Load")
        ' Moving the Photoshop folder away makes the exports fail to create their files; Finally
        ' moves it back even when an assertion fails.
        Directory.Move("Data/Photoshop", "Data/Photoshop.away")
        Try
            For Each Export As String In {"ACT", "ACO"}
                Press(Viewer.ToolBar1, Export)
                ' The error names Terrain.ACT or Terrain.ACO, and the last log line ends with the
                ' same text.
                Assert.Contains("Terrain." & Export, Main.ErrorStatus.Text)
                Assert.EndsWith("] " & Main.ErrorStatus.Text, LogLines.Last(Function(l) l <> ""))
            Next
        Finally
            Directory.Move("Data/Photoshop.away", "Data/Photoshop")
        End Try
    End Sub

    <Fact> Sub ClosingTheViewerIsLogged()
        Viewer.Close()
        Pump()
        Assert.EndsWith("] Closed Viewer.", LogLines.Last(Function(l) l <> ""))
    End Sub

End Class
