' Lists the terrain and altitude entries held by two collections, showing the selected entry in a
' property grid and, for terrain, its tile image. Toolbar buttons load, save or export both
' collections. When a collection raises its changed event, the matching list is rebuilt and the
' parent form's progress bar tracks the refill. Every handler that reaches the parent casts
' MdiParent to Frm_Main, so the form must be opened as an MDI child of Frm_Main.
#Region " Imports "

Imports System.Drawing.Drawing2D
Imports System.IO
Imports Ultima

#End Region

Public Class Frm_Veiwer

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#Region " Declare "

    ''' <summary>
    ''' Declared WithEvents so the TerrainChanged and AltitudeChanged handlers below are wired to
    ''' these instances. Both are created with the form.
    ''' </summary>
    Private WithEvents m_Altitude As New Altitude_Collection()
    Private WithEvents m_Terrain As New Terrain_Collection()

    Private m_UOArt As Ultima.Art

#End Region

    Private Sub Veiwer_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' A Nothing selection clears the picture but keeps the picture box visible.
    ''' </summary>
    Private Sub Terrain_List_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Terrain_List.SelectedIndexChanged

        Me.PropertyGrid2.SelectedObject = Terrain_List.SelectedItem

        With LandTileImage
            .Visible = True
            If Terrain_List.SelectedItem Is Nothing Then
                .Image = Nothing
            Else
                ' The cast holds because only m_Terrain_TerrainChanged fills this list, and it
                ' adds Terrain objects only.
                .Image = CType(Terrain_List.SelectedItem, Terrain).TileImage
            End If
        End With

    End Sub

    ''' <summary>
    ''' Altitude entries show no tile, so the picture box is hidden and its image dropped.
    ''' </summary>
    Private Sub Altitude_List_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Altitude_List.SelectedIndexChanged
        Me.PropertyGrid2.SelectedObject = Altitude_List.SelectedItem
        With LandTileImage
            .Visible = False
            .Image = Nothing
        End With

    End Sub

    ''' <summary>
    ''' The list is cleared before refilling so that entries are not duplicated. For example, with 3
    ''' entries, Maximum becomes 3, Value steps 1, 2, 3, then resets to 0 once the loop ends.
    ''' </summary>
    Private Sub m_Terrain_TerrainChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_Terrain.TerrainChanged

        ' This cast fails if the form has no MdiParent or the parent is not a Frm_Main.
        Dim MainForm As Frm_Main = CType(Me.MdiParent, Frm_Main)
        With Terrain_List.Items
            .Clear()

            MainForm.ProgressBar1.Maximum = m_Terrain.TerrainList.Count
            MainForm.ProgressBar1.Value = 0

            For Each MyTerrain As Terrain In m_Terrain.TerrainList.Values
                .Add(MyTerrain)
                MainForm.ProgressBar1.Value += 1
            Next
        End With
        MainForm.ProgressBar1.Value = 0

    End Sub

    Private Sub m_Altitude_AltitudeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_Altitude.AltitudeChanged

        Dim MainForm As Frm_Main = CType(Me.MdiParent, Frm_Main)
        With Altitude_List.Items
            .Clear()

            MainForm.ProgressBar1.Maximum = m_Altitude.AltitudeList.Count
            MainForm.ProgressBar1.Value = 0

            For Each MyAltitude As Altitude In m_Altitude.AltitudeList.Values
                .Add(MyAltitude)
                MainForm.ProgressBar1.Value += 1
            Next
        End With
        MainForm.ProgressBar1.Value = 0

    End Sub

    ''' <summary>
    ''' The action is chosen by the button's Tag string. In each Try, terrain runs before altitude,
    ''' so a terrain failure skips the altitude step and its log line. The outer message and any
    ''' inner message are logged, and the status shows only the outer one.
    ''' </summary>
    Private Sub ToolBar1_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar1.ButtonClick

        Dim MainForm As Frm_Main = CType(Me.MdiParent, Frm_Main)

        Select Case e.Button.Tag

            Case "Load"
                Try
                    m_Terrain.Load()
                    MainForm.Add_ActionLog("Terrain File loaded.", True)
                    m_Altitude.Load()
                    MainForm.Add_ActionLog("Altitude File loaded.", True)
                Catch e1 As Exception
                    With e1
                        MainForm.Add_ActionLog(.Message, True)
                        If Not .InnerException Is Nothing Then MainForm.Add_ActionLog(.InnerException.Message, True)
                    End With
                    MainForm.ErrorStatus.Text = e1.Message
                End Try

            Case "Save"
                Try
                    m_Terrain.Save()
                    MainForm.Add_ActionLog("Terrain File saved.", True)
                    m_Altitude.Save()
                    MainForm.Add_ActionLog("Altitude File saved.", True)
                Catch e2 As Exception
                    With e2
                        MainForm.Add_ActionLog(.Message, True)
                        If Not .InnerException Is Nothing Then MainForm.Add_ActionLog(.InnerException.Message, True)
                    End With
                    MainForm.ErrorStatus.Text = e2.Message
                End Try

            ' A single log line covers both exports, and it is written only when neither export
            ' throws.
            Case "ACT"
                Try
                    m_Terrain.SaveACT()
                    m_Altitude.SaveACT()
                    MainForm.Add_ActionLog("Photoshop ACT file created.", True)
                Catch e3 As Exception
                    With e3
                        MainForm.Add_ActionLog(.Message, True)
                        If Not .InnerException Is Nothing Then MainForm.Add_ActionLog(.InnerException.Message, True)
                    End With
                    MainForm.ErrorStatus.Text = e3.Message
                End Try

            Case "ACO"
                Try
                    m_Terrain.SaveACO()
                    m_Altitude.SaveACO()
                    MainForm.Add_ActionLog("Photoshop ACO file created.", True)
                Catch e4 As Exception
                    With e4
                        MainForm.Add_ActionLog(.Message, True)
                        If Not .InnerException Is Nothing Then MainForm.Add_ActionLog(.InnerException.Message, True)
                    End With
                    MainForm.ErrorStatus.Text = e4.Message
                End Try

            ' Print has no action yet beyond this message box.
            Case "Print"
                MsgBox("N/A")

        End Select

    End Sub

    Private Sub Frm_Veiwer_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        Dim MainForm As Frm_Main = CType(Me.MdiParent, Frm_Main)
        MainForm.Add_ActionLog("Closed Viewer.", True)

    End Sub

    ''' <summary>
    ''' Keeps the grid and picture box in step with the tab being shown, mirroring the two list
    ''' selection handlers. Tabs are matched by caption text, so renaming a tab stops its case from
    ''' matching. Any other caption changes nothing.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        Select Case TabControl1.SelectedTab.Text
            Case "Altitude Types"
                Me.PropertyGrid2.SelectedObject = Altitude_List.SelectedItem
                With LandTileImage
                    .Visible = False
                    .Image = Nothing
                End With

            Case "Terrain Types"
                Me.PropertyGrid2.SelectedObject = Terrain_List.SelectedItem
                With LandTileImage
                    .Visible = True
                    If Terrain_List.SelectedItem Is Nothing Then
                        .Image = Nothing
                    Else
                        .Image = CType(Terrain_List.SelectedItem, Terrain).TileImage
                    End If
                End With

        End Select
    End Sub

End Class
