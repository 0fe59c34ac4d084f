' Loads one fixed transition set from an XML file when the form opens, fills a tree with its
' transitions, each shown with an icon drawn from a loaded terrain table, and passes the selected
' transition to an editing control. Icons and tree nodes are added in step, so each node's image
' index points at its own icon.
Partial Public Class Frm_Transitions_Edit

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

#Region " Transitions "
    ''' <summary>
    ''' Declared WithEvents so the empty handler below can receive collection-changed events; it
    ''' stays Nothing until the form loads.
    ''' </summary>
    Private WithEvents iTransitions As Transition_Collection

    Private iTerrainTable As New Terrain_Collection

#End Region

    Private Sub Frm_Transitions_Edit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        iTransitions = New Transition_Collection("Data\Transitions\Wild\Cave Entrance\Cave Entrance -- Grass.xml")
        TransitionName.Text = "Cave Entrance -- Grass"
        ' The terrain table must be loaded before ImageIcon draws icons from it.
        iTerrainTable.Load()

        TransitionTileImage.Images.Clear()
        TransitionTreeView.Nodes.Clear()

        ' Set before any image is added, so every icon is stored at 23 by 23.
        TransitionTileImage.ImageSize = New Size(23, 23)
        Dim oTransition As Transition
        For Each oTransition In iTransitions.TransitionList.Values
            TransitionTileImage.Images.Add(oTransition.ImageIcon(iTerrainTable))
            ' Index of the icon just added: the third transition gets 2, used for both the normal
            ' and selected image.
            Dim iIndex As Integer = TransitionTileImage.Images.Count - 1
            Dim TransitionNode As New TreeNode(oTransition.HashKey, iIndex, iIndex)
            TransitionNode.Tag = oTransition
            TransitionTreeView.Nodes.Add(TransitionNode)
        Next
    End Sub

    Private Sub TransitionTreeView_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TransitionTreeView.AfterSelect
        ' The Tag holds the Transition stored when the node was built, so this cast matches every
        ' node this form adds.
        TransitionCTRL1.TransitionObject = DirectCast(TransitionTreeView.SelectedNode.Tag, Transition)
    End Sub

    Private Sub TransitionCTRL1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles TransitionCTRL1.Load
        TransitionCTRL1.TerrainTable.Load()
    End Sub

    Private Sub iTransitions_Transition_CollectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles iTransitions.Transition_CollectionChanged

    End Sub
End Class
