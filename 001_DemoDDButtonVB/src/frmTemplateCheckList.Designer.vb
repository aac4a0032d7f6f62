Partial Class frmTemplateCheckList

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

    Friend WithEvents CheckedListBox1 As System.Windows.Forms.CheckedListBox
    Friend WithEvents cmdOK As System.Windows.Forms.Button

    Friend WithEvents Grip1 As AlterS.Grip

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.CheckedListBox1 = New System.Windows.Forms.CheckedListBox
        Me.Grip1 = New AlterS.Grip
        Me.cmdOK = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'CheckedListBox1
        '
        Me.CheckedListBox1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CheckedListBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.CheckedListBox1.CheckOnClick = True
        Me.CheckedListBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CheckedListBox1.IntegralHeight = False
        Me.CheckedListBox1.Location = New System.Drawing.Point(2, 2)
        Me.CheckedListBox1.Name = "CheckedListBox1"
        Me.CheckedListBox1.Size = New System.Drawing.Size(187, 141)
        Me.CheckedListBox1.TabIndex = 0
        '
        'Grip1
        '
        Me.Grip1.AdjustXShift = 1
        Me.Grip1.AdjustYShift = 1
        Me.Grip1.AutoAdjustPosition = True
        Me.Grip1.BackColor = System.Drawing.SystemColors.Control
        Me.Grip1.EdgeStyle = AlterS.GripEnum.EdgeStyles.ege3D
        Me.Grip1.Location = New System.Drawing.Point(168, 156)
        Me.Grip1.Name = "Grip1"
        Me.Grip1.ResizeDirection = AlterS.GripEnum.GripResizeDirection.gripResizeBoth
        Me.Grip1.Size = New System.Drawing.Size(17, 17)
        Me.Grip1.Style = AlterS.GripEnum.GripStyles.Triangle
        Me.Grip1.TabIndex = 2
        Me.Grip1.TabStop = False
        '
        'cmdOK
        '
        Me.cmdOK.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdOK.BackColor = System.Drawing.Color.WhiteSmoke
        Me.cmdOK.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdOK.Location = New System.Drawing.Point(48, 150)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(92, 24)
        Me.cmdOK.TabIndex = 3
        Me.cmdOK.Text = "&OK"
        '
        'frmTemplateCheckList
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(190, 178)
        Me.ControlBox = False
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.Grip1)
        Me.Controls.Add(Me.CheckedListBox1)
        Me.DockPadding.Bottom = 35
        Me.DockPadding.Left = 2
        Me.DockPadding.Right = 1
        Me.DockPadding.Top = 2
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmTemplateCheckList"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
