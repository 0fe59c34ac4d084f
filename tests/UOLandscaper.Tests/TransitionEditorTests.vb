''' <summary>
''' Opens the transition editor from the Edit Transitions menu before each test and checks it
''' against the Cave Entrance -- Grass transition file. The tree lists each hash key in ordinal
''' order with a 23 by 23 icon, and selecting a node shows its key, icon and pattern. Choosing a
''' terrain shows its tile and IDs, and Clear zeroes a key. AssertIcon reads an icon's colours back
''' by sampling one pixel per cell.
''' </summary>
Public Class TransitionEditorTests
    Inherits MainWindowTest

    Private Const TransitionFile As String = "Data/Transitions/Wild/Cave Entrance/Cave Entrance -- Grass.xml"
    Private ReadOnly Editor As Frm_Transitions_Edit
    Private ReadOnly Control As TransitionCTRL

    Public Sub New()
        Editor = Open(Of Frm_Transitions_Edit)(Main.Menu_Edit_Transitions)
        Control = Editor.TransitionCTRL1
    End Sub

    ''' <summary>Asserts that each of the icon's nine cells has the colour of its key's terrain.</summary>
    Private Sub AssertIcon(ByVal Key As String, ByVal Icon As Image)
        ' A terrain key that is missing from the selector makes the Colours lookup below throw
        ' KeyNotFoundException.
        Dim Colours As Dictionary(Of Integer, Color) = Control.TerrainSelect.Items.Cast(Of Terrain)().ToDictionary(Function(t) t.Key, Function(t) t.Color)
        Dim Picture As New Bitmap(Icon)
        Assert.Equal(New Size(23, 23), Picture.Size)
        For Cell As Integer = 0 To 8
            ' A key holds 18 hex digits, two per cell, and each pair is a terrain key. Cells run
            ' left to right, then top to bottom, in 8-pixel steps, and the sample sits 3 pixels
            ' in. Cell 4 reads digits 8-9 and samples pixel (11, 11).
            Dim Expected As Color = Colours(Convert.ToInt32(Key.Substring(Cell * 2, 2), 16))
            Assert.Equal(Expected.ToArgb(), Picture.GetPixel((Cell Mod 3) * 8 + 3, (Cell \ 3) * 8 + 3).ToArgb())
        Next
    End Sub

    ''' <summary>Paints the diamond as the screen does; a cell whose terrain is missing throws.</summary>
    Private Function PaintPattern() As Bitmap
        Dim Picture As New Bitmap(Control.MapTilePanel.Width, Control.MapTilePanel.Height)
        Control.MapTilePanel.DrawToBitmap(Picture, New Rectangle(Point.Empty, Picture.Size))
        Return Picture
    End Function

    <Fact> Sub EditTransitionsShowsEachTransitionSortedWithItsIcon()
        ' Ordinal ordering puts digits before letters and upper case before lower case, which is
        ' the order the tree is expected to show.
        Dim Keys As String() = Xml.Linq.XDocument.Load(TransitionFile).Root.Elements("TransInfo").Select(Function(t) t.Attribute("HashKey").Value).OrderBy(Function(k) k, StringComparer.Ordinal).ToArray()

        Assert.Same(Main, Editor.MdiParent)
        Assert.EndsWith("] Open Transition Editor", LogLines.Last(Function(l) l <> ""))
        Assert.Equal("Cave Entrance -- Grass", Editor.TransitionName.Text)
        Assert.Equal(Keys, Editor.TransitionTreeView.Nodes.Cast(Of TreeNode)().Select(Function(n) n.Text))
        For Each Node As TreeNode In Editor.TransitionTreeView.Nodes
            Assert.Equal(Node.Text, CType(Node.Tag, Transition).HashKey)
            ' The image list keeps its icons in 8-bit colour, so the colours are read off the icon it got.
            Assert.Equal(New Size(23, 23), Editor.TransitionTileImage.Images(Node.ImageIndex).Size)
            AssertIcon(Node.Text, CType(Node.Tag, Transition).ImageIcon(Control.TerrainTable))
        Next
        Assert.Equal({"Cave Entrance", "Forest", "Grass", "Mountain", "Sand", "Water"}, Texts(Control.TerrainSelect.Items))
    End Sub

    <Fact> Sub SelectingATransitionShowsItsKeyIconAndPattern()
        ' Nodes(2) is the third key in ordinal order.
        Dim Node As TreeNode = Editor.TransitionTreeView.Nodes(2)
        Editor.TransitionTreeView.SelectedNode = Node
        Pump()

        Assert.Equal(Node.Text, Control.TransitionHashKeyString.Text)
        AssertIcon(Node.Text, Control.TransitionIcon.Image)
        Assert.Equal(Color.White.ToArgb(), PaintPattern().GetPixel(88, 88).ToArgb())
    End Sub

    <Fact> Sub ChoosingATerrainShowsItsTileAndTileID()
        Control.TerrainSelect.SelectedIndex = 0

        Assert.Equal("Cave Entrance", Control.TerrainSelect.Text)
        Assert.Equal(New Size(44, 44), Control.TerrainSelectImage.Image.Size)
        Assert.True(Control.TerrainSelectTileID.Visible)
        ' 581 is 245 in hex, padded to four digits as 0245.
        Assert.Equal("581", Control.TerrainSelectTileID.Text)
        Assert.True(Control.TerrainSelectTileHexID.Visible)
        Assert.Equal("0245", Control.TerrainSelectTileHexID.Text)
    End Sub

    <Fact> Sub ClearZeroesTheKeyAndRedrawsIt()
        Dim Node As TreeNode = Editor.TransitionTreeView.Nodes(0)
        Editor.TransitionTreeView.SelectedNode = Node
        Pump()
        Control.Transition_Clear.PerformClick()

        ' After Clear every cell names terrain key 0, so AssertIcon needs a terrain with key 0
        ' among the selector's items.
        Assert.Equal("000000000000000000", CType(Node.Tag, Transition).HashKey)
        Assert.Equal("000000000000000000", Control.TransitionHashKeyString.Text)
        AssertIcon("000000000000000000", Control.TransitionIcon.Image)
        Assert.Equal(Color.White.ToArgb(), PaintPattern().GetPixel(88, 88).ToArgb())
    End Sub

End Class
