''' <summary>
''' A user control that shows a transition's hash key, its icon and a diamond of nine terrain tiles,
''' and lists the terrains for picking one. The terrain table supplies every tile image, so it
''' should be set before TransitionObject, whose setter builds the icon from it. The TerrainChanged
''' event refills the picker, and the clear button resets the key and redraws the same displays the
''' setter fills.
''' </summary>
Public Class TransitionCTRL
    Inherits System.Windows.Forms.UserControl

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region

    ''' <summary>
    ''' Declared WithEvents so that the TerrainChanged handler follows whichever collection is
    ''' assigned through TerrainTable.
    ''' </summary>
    Private WithEvents m_TerrainTable As New Terrain_Collection
    Private m_Transition As Transition

    Public Property TerrainTable() As Terrain_Collection
        Get
            Return m_TerrainTable
        End Get
        Set(ByVal Value As Terrain_Collection)
            m_TerrainTable = Value
        End Set
    End Property

    Public Property TransitionObject() As Transition
        Get
            Return m_Transition
        End Get
        Set(ByVal Value As Transition)
            m_Transition = Value

            ' Assigning Nothing only stores it and leaves the previous text, icon and tiles on
            ' screen.
            If m_Transition Is Nothing Then Return

            Me.TransitionHashKeyString.Text = m_Transition.HashKey

            Me.TransitionIcon.Image = m_Transition.ImageIcon(m_TerrainTable)
            Me.MapTilePanel.Refresh()
        End Set
    End Property

    Private Sub MapTilePanel_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MapTilePanel.Paint
        If m_Transition Is Nothing Then Return

        With e.Graphics
            .Clear(Color.White)
            ' Position Index is row r = Index \ 3 and column c = Index Mod 3, drawn at x = 61 +
            ' 23*(c - r) and y = 15 + 23*(c + r). For example, 5 gives r = 1 and c = 2, which
            ' places it at (84, 84).
            .DrawImage(GetUOArtImage(0), New Point(61, 15))
            .DrawImage(GetUOArtImage(1), New Point(84, 38))
            .DrawImage(GetUOArtImage(2), New Point(107, 61))
            .DrawImage(GetUOArtImage(3), New Point(38, 38))
            .DrawImage(GetUOArtImage(4), New Point(61, 61))
            .DrawImage(GetUOArtImage(5), New Point(84, 84))
            .DrawImage(GetUOArtImage(6), New Point(15, 61))
            .DrawImage(GetUOArtImage(7), New Point(38, 84))
            .DrawImage(GetUOArtImage(8), New Point(61, 107))
        End With

    End Sub

    Private Function GetUOArtImage(ByVal Index As Integer) As System.Drawing.Bitmap

        ' Each of the nine positions reads its own Byte from the transition's key, and that Byte
        ' selects the tile image.
        Dim TerrainKey As Byte = m_Transition.GetHashKey(Index)

        Return m_TerrainTable.GetTileImage(TerrainKey)

    End Function

    Private Sub TerrainSelect_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TerrainSelect.SelectedIndexChanged
        If TerrainSelect.SelectedItem Is Nothing Then Return

        Dim selTerrain As Terrain = CType(TerrainSelect.SelectedItem, Terrain)

        Me.TerrainSelectTileID.Visible = True
        Me.TerrainSelectTileHexID.Visible = True

        Me.TerrainSelectImage.Image = selTerrain.TileImage()
        Me.TerrainSelectTileID.Text = CStr(selTerrain.Tile_ID)
        Me.TerrainSelectTileHexID.Text = selTerrain.Tile_IDHex
    End Sub

    Private Sub m_TerrainTable_TerrainChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_TerrainTable.TerrainChanged
        With Me.TerrainSelect.Items
            .Clear()
            Dim terrainItem As Terrain
            ' The list is rebuilt from scratch, so an earlier selection is lost.
            For Each terrainItem In m_TerrainTable.TerrainList.Values
                .Add(terrainItem)
            Next
        End With
    End Sub

    Private Sub Transition_Clear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Transition_Clear.Click
        If m_Transition Is Nothing Then Return
        m_Transition.ClearKey()
        Me.TransitionHashKeyString.Text = m_Transition.HashKey
        Me.TransitionIcon.Image = m_Transition.ImageIcon(m_TerrainTable)
        Me.MapTilePanel.Refresh()
    End Sub
End Class
