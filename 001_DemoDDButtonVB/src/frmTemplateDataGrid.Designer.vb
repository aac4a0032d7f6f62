Partial Class frmTemplateDataGrid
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
    Friend WithEvents DataSet1 As System.Data.DataSet
    Friend WithEvents DataGrid1 As DataGridWithKeyDownEvents
    Friend WithEvents Grip1 As AlterS.Grip
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer. 
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.DataSet1 = New System.Data.DataSet()
        Me.DataGrid1 = New DataGridWithKeyDownEvents()
        Me.Grip1 = New AlterS.Grip()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DataSet1
        '
        Me.DataSet1.DataSetName = "NewDataSet"
        Me.DataSet1.Locale = New System.Globalization.CultureInfo("en-US")
        '
        'DataGrid1
        '
        Me.DataGrid1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGrid1.DataMember = ""
        Me.DataGrid1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGrid1.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGrid1.Location = New System.Drawing.Point(1, 1)
        Me.DataGrid1.Name = "DataGrid1"
        Me.DataGrid1.Size = New System.Drawing.Size(294, 198)
        Me.DataGrid1.TabIndex = 0
        '
        'Grip1
        '
        Me.Grip1.AdjustXShift = 1
        Me.Grip1.AdjustYShift = 1
        Me.Grip1.AutoAdjustPosition = True
        Me.Grip1.BackColor = System.Drawing.Color.Yellow
        Me.Grip1.EdgeStyle = AlterS.GripEnum.EdgeStyles.SizableCorner
        Me.Grip1.Location = New System.Drawing.Point(248, 164)
        Me.Grip1.Name = "Grip1"
        Me.Grip1.ResizeDirection = AlterS.GripEnum.GripResizeDirection.SEDirection
        Me.Grip1.Size = New System.Drawing.Size(8, 8)
        Me.Grip1.Style = AlterS.GripEnum.GripStyles.Flat
        Me.Grip1.TabIndex = 1
        Me.Grip1.TabStop = False
        '
        'frmTemplateDataGrid
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.WindowFrame
        Me.ClientSize = New System.Drawing.Size(296, 200)
        Me.Controls.Add(Me.Grip1)
        Me.Controls.Add(Me.DataGrid1)
        Me.DockPadding.All = 1
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Name = "frmTemplateDataGrid"
        Me.ShowInTaskbar = False
        Me.Text = "frmTemplateDataGrid"
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
