Partial Class frmTemplateTreeView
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
    Friend WithEvents tvw As DemoDDB_Csharp.TreeViewWithNoBeepOnEnter
    Friend WithEvents Grip1 As AlterS.Grip

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Grip1 = New AlterS.Grip()
        Me.tvw = New DemoDDB_Csharp.TreeViewWithNoBeepOnEnter()
        Me.SuspendLayout()
        '
        'Grip1
        '
        Me.Grip1.AdjustXShift = 1
        Me.Grip1.AdjustYShift = 1
        Me.Grip1.AutoAdjustPosition = True
        Me.Grip1.BackColor = System.Drawing.Color.Yellow
        Me.Grip1.EdgeStyle = AlterS.GripEnum.EdgeStyles.ResizeButton_RoundedRightBottom
        Me.Grip1.Location = New System.Drawing.Point(152, 136)
        Me.Grip1.Name = "Grip1"
        Me.Grip1.ResizeDirection = AlterS.GripEnum.GripResizeDirection.Both
        Me.Grip1.Size = New System.Drawing.Size(8, 8)
        Me.Grip1.Style = AlterS.GripEnum.GripStyles.Classic
        Me.Grip1.TabIndex = 1
        Me.Grip1.TabStop = False
        '
        'tvw
        '
        Me.tvw.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvw.ImageIndex = -1
        Me.tvw.Location = New System.Drawing.Point(0, 0)
        Me.tvw.Name = "tvw"
        Me.tvw.Nodes.AddRange(New System.Windows.Forms.TreeNode() {New System.Windows.Forms.TreeNode("Use the small yellow square to resize the drop-down part"), New System.Windows.Forms.TreeNode("Australia", New System.Windows.Forms.TreeNode() {New System.Windows.Forms.TreeNode("Canberra"), New System.Windows.Forms.TreeNode("Melbourne"), New System.Windows.Forms.TreeNode("Sydney")}), New System.Windows.Forms.TreeNode("Germany", New System.Windows.Forms.TreeNode() {New System.Windows.Forms.TreeNode("Berlin"), New System.Windows.Forms.TreeNode("Dresden"), New System.Windows.Forms.TreeNode("Munich")}), New System.Windows.Forms.TreeNode("United States", New System.Windows.Forms.TreeNode() {New System.Windows.Forms.TreeNode("Dallas"), New System.Windows.Forms.TreeNode("New-York"), New System.Windows.Forms.TreeNode("Washington")})})
        Me.tvw.SelectedImageIndex = -1
        Me.tvw.Size = New System.Drawing.Size(180, 160)
        Me.tvw.TabIndex = 2
        '
        'frmTemplateTreeView
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(180, 160)
        Me.ControlBox = False
        Me.Controls.Add(Me.Grip1)
        Me.Controls.Add(Me.tvw)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmTemplateTreeView"
        Me.ShowInTaskbar = False
        Me.ResumeLayout(False)

    End Sub

End Class
