Partial Class Frm_Veiwer
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Terrain_List As System.Windows.Forms.ListBox
    Friend WithEvents Btn_Terrain_Add As System.Windows.Forms.Button
    Friend WithEvents Btn_Terrain_Delete As System.Windows.Forms.Button
    Friend WithEvents Altitude_List As System.Windows.Forms.ListBox
    Friend WithEvents Btn_Altitude_Delete As System.Windows.Forms.Button
    Friend WithEvents Btn_Altitude_Add As System.Windows.Forms.Button
    Friend WithEvents PropertyGrid2 As System.Windows.Forms.PropertyGrid
    Friend WithEvents LandTileImage As System.Windows.Forms.PictureBox
    Friend WithEvents ToolBar1 As System.Windows.Forms.ToolBar
    Friend WithEvents ToolBarButton1 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton2 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton3 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton4 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton5 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton6 As System.Windows.Forms.ToolBarButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ToolBarButton7 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton8 As System.Windows.Forms.ToolBarButton
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Frm_Veiwer))
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.Btn_Terrain_Delete = New System.Windows.Forms.Button
        Me.Btn_Terrain_Add = New System.Windows.Forms.Button
        Me.Terrain_List = New System.Windows.Forms.ListBox
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.Btn_Altitude_Delete = New System.Windows.Forms.Button
        Me.Btn_Altitude_Add = New System.Windows.Forms.Button
        Me.Altitude_List = New System.Windows.Forms.ListBox
        Me.PropertyGrid2 = New System.Windows.Forms.PropertyGrid
        Me.LandTileImage = New System.Windows.Forms.PictureBox
        Me.ToolBar1 = New System.Windows.Forms.ToolBar
        Me.ToolBarButton1 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton2 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton3 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton4 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton5 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton6 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton7 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton8 = New System.Windows.Forms.ToolBarButton
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Left
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(216, 401)
        Me.TabControl1.TabIndex = 10
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Btn_Terrain_Delete)
        Me.TabPage1.Controls.Add(Me.Btn_Terrain_Add)
        Me.TabPage1.Controls.Add(Me.Terrain_List)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(208, 375)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Terrain Types"
        '
        'Btn_Terrain_Delete
        '
        Me.Btn_Terrain_Delete.Location = New System.Drawing.Point(72, 344)
        Me.Btn_Terrain_Delete.Name = "Btn_Terrain_Delete"
        Me.Btn_Terrain_Delete.Size = New System.Drawing.Size(56, 23)
        Me.Btn_Terrain_Delete.TabIndex = 8
        Me.Btn_Terrain_Delete.Text = "Delete"
        '
        'Btn_Terrain_Add
        '
        Me.Btn_Terrain_Add.Location = New System.Drawing.Point(8, 344)
        Me.Btn_Terrain_Add.Name = "Btn_Terrain_Add"
        Me.Btn_Terrain_Add.Size = New System.Drawing.Size(56, 23)
        Me.Btn_Terrain_Add.TabIndex = 7
        Me.Btn_Terrain_Add.Text = "Add"
        '
        'Terrain_List
        '
        Me.Terrain_List.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Terrain_List.Location = New System.Drawing.Point(8, 8)
        Me.Terrain_List.Name = "Terrain_List"
        Me.Terrain_List.Size = New System.Drawing.Size(192, 327)
        Me.Terrain_List.Sorted = True
        Me.Terrain_List.TabIndex = 0
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Btn_Altitude_Delete)
        Me.TabPage2.Controls.Add(Me.Btn_Altitude_Add)
        Me.TabPage2.Controls.Add(Me.Altitude_List)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(208, 375)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Altitude Types"
        '
        'Btn_Altitude_Delete
        '
        Me.Btn_Altitude_Delete.Location = New System.Drawing.Point(72, 344)
        Me.Btn_Altitude_Delete.Name = "Btn_Altitude_Delete"
        Me.Btn_Altitude_Delete.Size = New System.Drawing.Size(56, 23)
        Me.Btn_Altitude_Delete.TabIndex = 10
        Me.Btn_Altitude_Delete.Text = "Delete"
        '
        'Btn_Altitude_Add
        '
        Me.Btn_Altitude_Add.Location = New System.Drawing.Point(8, 344)
        Me.Btn_Altitude_Add.Name = "Btn_Altitude_Add"
        Me.Btn_Altitude_Add.Size = New System.Drawing.Size(56, 23)
        Me.Btn_Altitude_Add.TabIndex = 9
        Me.Btn_Altitude_Add.Text = "Add"
        '
        'Altitude_List
        '
        Me.Altitude_List.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Altitude_List.Location = New System.Drawing.Point(8, 8)
        Me.Altitude_List.Name = "Altitude_List"
        Me.Altitude_List.Size = New System.Drawing.Size(192, 327)
        Me.Altitude_List.Sorted = True
        Me.Altitude_List.TabIndex = 2
        '
        'PropertyGrid2
        '
        Me.PropertyGrid2.CommandsBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.PropertyGrid2.CommandsVisibleIfAvailable = True
        Me.PropertyGrid2.LargeButtons = False
        Me.PropertyGrid2.LineColor = System.Drawing.SystemColors.ScrollBar
        Me.PropertyGrid2.Location = New System.Drawing.Point(224, 8)
        Me.PropertyGrid2.Name = "PropertyGrid2"
        Me.PropertyGrid2.Size = New System.Drawing.Size(256, 336)
        Me.PropertyGrid2.TabIndex = 11
        Me.PropertyGrid2.Text = "PropertyGrid2"
        Me.PropertyGrid2.ViewBackColor = System.Drawing.SystemColors.Window
        Me.PropertyGrid2.ViewForeColor = System.Drawing.SystemColors.WindowText
        '
        'LandTileImage
        '
        Me.LandTileImage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LandTileImage.Location = New System.Drawing.Point(224, 352)
        Me.LandTileImage.Name = "LandTileImage"
        Me.LandTileImage.Size = New System.Drawing.Size(44, 44)
        Me.LandTileImage.TabIndex = 12
        Me.LandTileImage.TabStop = False
        '
        'ToolBar1
        '
        Me.ToolBar1.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.ToolBarButton1, Me.ToolBarButton2, Me.ToolBarButton3, Me.ToolBarButton4, Me.ToolBarButton5, Me.ToolBarButton6, Me.ToolBarButton7, Me.ToolBarButton8})
        Me.ToolBar1.DropDownArrows = True
        Me.ToolBar1.Location = New System.Drawing.Point(0, 0)
        Me.ToolBar1.Name = "ToolBar1"
        Me.ToolBar1.ShowToolTips = True
        Me.ToolBar1.Size = New System.Drawing.Size(490, 42)
        Me.ToolBar1.TabIndex = 13
        '
        'ToolBarButton1
        '
        Me.ToolBarButton1.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'ToolBarButton2
        '
        Me.ToolBarButton2.Tag = "Load"
        Me.ToolBarButton2.Text = "Load"
        '
        'ToolBarButton3
        '
        Me.ToolBarButton3.Tag = "Save"
        Me.ToolBarButton3.Text = "Save"
        '
        'ToolBarButton4
        '
        Me.ToolBarButton4.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'ToolBarButton5
        '
        Me.ToolBarButton5.Tag = "ACT"
        Me.ToolBarButton5.Text = "ACT"
        '
        'ToolBarButton6
        '
        Me.ToolBarButton6.Tag = "ACO"
        Me.ToolBarButton6.Text = "ACO"
        '
        'ToolBarButton7
        '
        Me.ToolBarButton7.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'ToolBarButton8
        '
        Me.ToolBarButton8.Tag = "Print"
        Me.ToolBarButton8.Text = "Print"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.TabControl1)
        Me.Panel1.Controls.Add(Me.PropertyGrid2)
        Me.Panel1.Controls.Add(Me.LandTileImage)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 42)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(490, 401)
        Me.Panel1.TabIndex = 14
        '
        'Frm_Veiwer
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(490, 443)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ToolBar1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Frm_Veiwer"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Veiwer"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
