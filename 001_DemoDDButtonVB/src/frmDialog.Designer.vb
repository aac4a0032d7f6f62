Partial Class frmDialog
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
    Friend WithEvents TestControl1 As DropDownTreeView_Editable
    Friend WithEvents DropDownTreeView_Editable1 As DropDownTreeView_Editable
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.DropDownTreeView_Editable1 = New DemoDDButtonVB.DropDownTreeView_Editable()
        Me.SuspendLayout()
        '
        'DropDownTreeView_Editable1
        '
        Me.DropDownTreeView_Editable1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DropDownTreeView_Editable1.Location = New System.Drawing.Point(56, 43)
        Me.DropDownTreeView_Editable1.Name = "DropDownTreeView_Editable1"
        Me.DropDownTreeView_Editable1.Size = New System.Drawing.Size(288, 21)
        Me.DropDownTreeView_Editable1.TabIndex = 1
        '
        'frmDialog
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(394, 108)
        Me.Controls.Add(Me.DropDownTreeView_Editable1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmDialog"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Dialog"
        Me.ResumeLayout(False)

    End Sub

End Class
