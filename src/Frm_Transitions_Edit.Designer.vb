Partial Public Class Frm_Transitions_Edit
    Inherits System.Windows.Forms.Form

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

    Friend WithEvents ToolBar1 As System.Windows.Forms.ToolBar
    Friend WithEvents ToolBarButton1 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton2 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton3 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton4 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton5 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton6 As System.Windows.Forms.ToolBarButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents TransitionName As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TransitionTreeView As System.Windows.Forms.TreeView
    Friend WithEvents TransitionTileImage As System.Windows.Forms.ImageList
    Friend WithEvents TransitionCTRL1 As TransitionCTRL
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolBar1 = New System.Windows.Forms.ToolBar
        Me.ToolBarButton5 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton1 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton2 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton3 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton4 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton6 = New System.Windows.Forms.ToolBarButton
        Me.TransitionTreeView = New System.Windows.Forms.TreeView
        Me.TransitionTileImage = New System.Windows.Forms.ImageList(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.TransitionName = New System.Windows.Forms.TextBox
        Me.TransitionCTRL1 = New UOLandscaper.TransitionCTRL
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolBar1
        '
        Me.ToolBar1.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.ToolBarButton5, Me.ToolBarButton1, Me.ToolBarButton2, Me.ToolBarButton3, Me.ToolBarButton4, Me.ToolBarButton6})
        Me.ToolBar1.Divider = False
        Me.ToolBar1.DropDownArrows = True
        Me.ToolBar1.Location = New System.Drawing.Point(0, 0)
        Me.ToolBar1.Name = "ToolBar1"
        Me.ToolBar1.ShowToolTips = True
        Me.ToolBar1.Size = New System.Drawing.Size(264, 40)
        Me.ToolBar1.TabIndex = 0
        '
        'ToolBarButton5
        '
        Me.ToolBarButton5.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'ToolBarButton1
        '
        Me.ToolBarButton1.Tag = "New"
        Me.ToolBarButton1.Text = "New"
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
        Me.ToolBarButton4.Tag = "Clone"
        Me.ToolBarButton4.Text = "Clone"
        '
        'ToolBarButton6
        '
        Me.ToolBarButton6.Tag = "Clear"
        Me.ToolBarButton6.Text = "Clear"
        '
        'TransitionTreeView
        '
        Me.TransitionTreeView.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.TransitionTreeView.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TransitionTreeView.ImageList = Me.TransitionTileImage
        Me.TransitionTreeView.Location = New System.Drawing.Point(8, 88)
        Me.TransitionTreeView.Name = "TransitionTreeView"
        Me.TransitionTreeView.ShowLines = False
        Me.TransitionTreeView.Size = New System.Drawing.Size(248, 416)
        Me.TransitionTreeView.Sorted = True
        Me.TransitionTreeView.TabIndex = 1
        '
        'TransitionTileImage
        '
        Me.TransitionTileImage.ImageSize = New System.Drawing.Size(16, 16)
        Me.TransitionTileImage.TransparentColor = System.Drawing.Color.Transparent
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.TransitionName)
        Me.Panel1.Controls.Add(Me.ToolBar1)
        Me.Panel1.Controls.Add(Me.TransitionTreeView)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(264, 517)
        Me.Panel1.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 48)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(87, 16)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Transition Name"
        '
        'TransitionName
        '
        Me.TransitionName.Location = New System.Drawing.Point(8, 64)
        Me.TransitionName.Name = "TransitionName"
        Me.TransitionName.Size = New System.Drawing.Size(248, 20)
        Me.TransitionName.TabIndex = 2
        Me.TransitionName.Text = ""
        '
        'TransitionCTRL1
        '
        Me.TransitionCTRL1.Location = New System.Drawing.Point(272, 40)
        Me.TransitionCTRL1.Name = "TransitionCTRL1"
        Me.TransitionCTRL1.Size = New System.Drawing.Size(200, 464)
        Me.TransitionCTRL1.TabIndex = 3
        Me.TransitionCTRL1.TransitionObject = Nothing
        '
        'Frm_Transitions_Edit
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(480, 517)
        Me.Controls.Add(Me.TransitionCTRL1)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "Frm_Transitions_Edit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Transitions"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
