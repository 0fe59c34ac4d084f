<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TransitionCTRL
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents VScrollBar1 As System.Windows.Forms.VScrollBar
    Friend WithEvents VScrollBar2 As System.Windows.Forms.VScrollBar
    Friend WithEvents MapTilePanel As System.Windows.Forms.Panel
    Friend WithEvents TransitionIcon As System.Windows.Forms.PictureBox
    Friend WithEvents TransitionHashKeyString As System.Windows.Forms.TextBox
    Friend WithEvents TerrainSelect As System.Windows.Forms.ComboBox
    Friend WithEvents TerrainSelectTileHexID As System.Windows.Forms.Label
    Friend WithEvents TerrainSelectTileID As System.Windows.Forms.Label
    Friend WithEvents TerrainSelectImage As System.Windows.Forms.PictureBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Transition_Clear As System.Windows.Forms.Button

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.MapTilePanel = New System.Windows.Forms.Panel
        Me.TransitionHashKeyString = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.Button5 = New System.Windows.Forms.Button
        Me.Button6 = New System.Windows.Forms.Button
        Me.Button7 = New System.Windows.Forms.Button
        Me.Button8 = New System.Windows.Forms.Button
        Me.Button9 = New System.Windows.Forms.Button
        Me.TerrainSelect = New System.Windows.Forms.ComboBox
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.Label2 = New System.Windows.Forms.Label
        Me.TransitionIcon = New System.Windows.Forms.PictureBox
        Me.TerrainSelectTileHexID = New System.Windows.Forms.Label
        Me.TerrainSelectTileID = New System.Windows.Forms.Label
        Me.TerrainSelectImage = New System.Windows.Forms.PictureBox
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.VScrollBar1 = New System.Windows.Forms.VScrollBar
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.VScrollBar2 = New System.Windows.Forms.VScrollBar
        Me.Transition_Clear = New System.Windows.Forms.Button
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.SuspendLayout()
        '
        'MapTilePanel
        '
        Me.MapTilePanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MapTilePanel.Location = New System.Drawing.Point(8, 8)
        Me.MapTilePanel.Name = "MapTilePanel"
        Me.MapTilePanel.Size = New System.Drawing.Size(176, 176)
        Me.MapTilePanel.TabIndex = 0
        '
        'TransitionHashKeyString
        '
        Me.TransitionHashKeyString.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TransitionHashKeyString.Location = New System.Drawing.Point(8, 16)
        Me.TransitionHashKeyString.Name = "TransitionHashKeyString"
        Me.TransitionHashKeyString.Size = New System.Drawing.Size(184, 20)
        Me.TransitionHashKeyString.TabIndex = 1
        Me.TransitionHashKeyString.Text = ""
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 16)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Hashkey"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(8, 192)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(32, 32)
        Me.Button1.TabIndex = 3
        Me.Button1.Text = "7"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(40, 192)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(32, 32)
        Me.Button2.TabIndex = 4
        Me.Button2.Text = "8"
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(72, 192)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(32, 32)
        Me.Button3.TabIndex = 5
        Me.Button3.Text = "9"
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(8, 224)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(32, 32)
        Me.Button4.TabIndex = 6
        Me.Button4.Text = "4"
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(40, 224)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(32, 32)
        Me.Button5.TabIndex = 7
        Me.Button5.Text = "5"
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(72, 224)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(32, 32)
        Me.Button6.TabIndex = 8
        Me.Button6.Text = "6"
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(8, 256)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(32, 32)
        Me.Button7.TabIndex = 9
        Me.Button7.Text = "1"
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(40, 256)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(32, 32)
        Me.Button8.TabIndex = 10
        Me.Button8.Text = "2"
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(72, 256)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(32, 32)
        Me.Button9.TabIndex = 11
        Me.Button9.Text = "3"
        '
        'TerrainSelect
        '
        Me.TerrainSelect.Location = New System.Drawing.Point(8, 312)
        Me.TerrainSelect.Name = "TerrainSelect"
        Me.TerrainSelect.Size = New System.Drawing.Size(176, 21)
        Me.TerrainSelect.Sorted = True
        Me.TerrainSelect.TabIndex = 12
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.TabControl1.Location = New System.Drawing.Point(0, 40)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(200, 424)
        Me.TabControl1.TabIndex = 13
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Transition_Clear)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.TransitionIcon)
        Me.TabPage1.Controls.Add(Me.TerrainSelectTileHexID)
        Me.TabPage1.Controls.Add(Me.TerrainSelectTileID)
        Me.TabPage1.Controls.Add(Me.TerrainSelectImage)
        Me.TabPage1.Controls.Add(Me.MapTilePanel)
        Me.TabPage1.Controls.Add(Me.Button5)
        Me.TabPage1.Controls.Add(Me.Button9)
        Me.TabPage1.Controls.Add(Me.Button3)
        Me.TabPage1.Controls.Add(Me.Button7)
        Me.TabPage1.Controls.Add(Me.Button1)
        Me.TabPage1.Controls.Add(Me.Button6)
        Me.TabPage1.Controls.Add(Me.Button2)
        Me.TabPage1.Controls.Add(Me.Button8)
        Me.TabPage1.Controls.Add(Me.Button4)
        Me.TabPage1.Controls.Add(Me.TerrainSelect)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(192, 398)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Draw"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(8, 296)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(103, 16)
        Me.Label2.TabIndex = 17
        Me.Label2.Text = "Select Terrain Type"
        '
        'TransitionIcon
        '
        Me.TransitionIcon.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TransitionIcon.Location = New System.Drawing.Point(112, 192)
        Me.TransitionIcon.Name = "TransitionIcon"
        Me.TransitionIcon.Size = New System.Drawing.Size(25, 25)
        Me.TransitionIcon.TabIndex = 16
        Me.TransitionIcon.TabStop = False
        '
        'TerrainSelectTileHexID
        '
        Me.TerrainSelectTileHexID.AutoSize = True
        Me.TerrainSelectTileHexID.Location = New System.Drawing.Point(56, 360)
        Me.TerrainSelectTileHexID.Name = "TerrainSelectTileHexID"
        Me.TerrainSelectTileHexID.Size = New System.Drawing.Size(38, 16)
        Me.TerrainSelectTileHexID.TabIndex = 15
        Me.TerrainSelectTileHexID.Text = "Label3"
        Me.TerrainSelectTileHexID.Visible = False
        '
        'TerrainSelectTileID
        '
        Me.TerrainSelectTileID.AutoSize = True
        Me.TerrainSelectTileID.Location = New System.Drawing.Point(56, 344)
        Me.TerrainSelectTileID.Name = "TerrainSelectTileID"
        Me.TerrainSelectTileID.Size = New System.Drawing.Size(38, 16)
        Me.TerrainSelectTileID.TabIndex = 14
        Me.TerrainSelectTileID.Text = "Label2"
        Me.TerrainSelectTileID.Visible = False
        '
        'TerrainSelectImage
        '
        Me.TerrainSelectImage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TerrainSelectImage.Location = New System.Drawing.Point(8, 336)
        Me.TerrainSelectImage.Name = "TerrainSelectImage"
        Me.TerrainSelectImage.Size = New System.Drawing.Size(44, 44)
        Me.TerrainSelectImage.TabIndex = 13
        Me.TerrainSelectImage.TabStop = False
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.VScrollBar1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(192, 398)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Map Tiles"
        '
        'VScrollBar1
        '
        Me.VScrollBar1.Dock = System.Windows.Forms.DockStyle.Right
        Me.VScrollBar1.Location = New System.Drawing.Point(176, 0)
        Me.VScrollBar1.Name = "VScrollBar1"
        Me.VScrollBar1.Size = New System.Drawing.Size(16, 398)
        Me.VScrollBar1.TabIndex = 0
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.VScrollBar2)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(192, 398)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Static Tiles"
        '
        'VScrollBar2
        '
        Me.VScrollBar2.Dock = System.Windows.Forms.DockStyle.Right
        Me.VScrollBar2.Location = New System.Drawing.Point(176, 0)
        Me.VScrollBar2.Name = "VScrollBar2"
        Me.VScrollBar2.Size = New System.Drawing.Size(16, 398)
        Me.VScrollBar2.TabIndex = 0
        '
        'Transition_Clear
        '
        Me.Transition_Clear.Location = New System.Drawing.Point(112, 224)
        Me.Transition_Clear.Name = "Transition_Clear"
        Me.Transition_Clear.Size = New System.Drawing.Size(72, 23)
        Me.Transition_Clear.TabIndex = 18
        Me.Transition_Clear.Text = "Clear"
        '
        'TransitionCTRL
        '
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.TransitionHashKeyString)
        Me.Controls.Add(Me.Label1)
        Me.Name = "TransitionCTRL"
        Me.Size = New System.Drawing.Size(200, 464)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
