Partial Class DropDownTreeView_Editable
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    Friend WithEvents ddbTVW As AlterS.DDButton
    Friend WithEvents txtTVW As DemoDDB_Csharp.TextBoxWithNoBeepOnEnter
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.ddbTVW = New AlterS.DDButton()
        Me.txtTVW = New DemoDDB_Csharp.TextBoxWithNoBeepOnEnter()
        Me.ddbTVW.SuspendLayout()
        Me.SuspendLayout()
        '
        'ddbTVW
        '
        Me.ddbTVW.AccessibleRole = System.Windows.Forms.AccessibleRole.ButtonDropDown
        Me.ddbTVW.AdjustWidthOfDroppedForm = AlterS.DDBEnum.ddbAdjustWidth.ddbDoNotAdjustWidth
        Me.ddbTVW.AllowDrop = True
        Me.ddbTVW.AllowFocusAndProcessKeyMessages = False
        Me.ddbTVW.ArrowStyle = AlterS.DDBEnum.ddbArrowStyle.ddbDownArrowBitmap
        Me.ddbTVW.AutoHideOnLastTab = True
        Me.ddbTVW.AutoSize = True
        Me.ddbTVW.BackColor = System.Drawing.SystemColors.Window
        Me.ddbTVW.BindPosition = AlterS.DDBEnum.ddbPointToBind.ddbDownRight
        Me.ddbTVW.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ddbTVW.ButtonStyle = AlterS.DDBEnum.ddbButtonStyle.ddbDoNotIncludeBorders
        Me.ddbTVW.Controls.Add(Me.txtTVW)
        Me.ddbTVW.DockPadding.Bottom = 1
        Me.ddbTVW.DockPadding.Left = 1
        Me.ddbTVW.DockPadding.Right = 19
        Me.ddbTVW.DockPadding.Top = 1
        Me.ddbTVW.DockPaddingRightInternal = 1
        Me.ddbTVW.EnableDrawText = False
        Me.ddbTVW.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ddbTVW.ImeMode = System.Windows.Forms.ImeMode.On
        Me.ddbTVW.IsContainer = True
        Me.ddbTVW.IsFormActiveAfterDrop = False
        Me.ddbTVW.KeyHide = System.Windows.Forms.Keys.Escape
        Me.ddbTVW.KeyShow = System.Windows.Forms.Keys.Enter
        Me.ddbTVW.Location = New System.Drawing.Point(16, 8)
        Me.ddbTVW.Name = "ddbTVW"
        Me.ddbTVW.Size = New System.Drawing.Size(224, 21)
        Me.ddbTVW.SupportXPStyle = True
        Me.ddbTVW.TabIndex = 3
        '
        'txtTVW
        '
        Me.txtTVW.BackColor = System.Drawing.SystemColors.Window
        Me.txtTVW.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtTVW.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtTVW.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTVW.Location = New System.Drawing.Point(1, 1)
        Me.txtTVW.Name = "txtTVW"
        Me.txtTVW.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTVW.Size = New System.Drawing.Size(200, 13)
        Me.txtTVW.TabIndex = 4
        Me.txtTVW.Text = ""
        '
        'DropDownTreeView_Editable
        '
        Me.Controls.Add(Me.ddbTVW)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "DropDownTreeView_Editable"
        Me.Size = New System.Drawing.Size(260, 64)
        Me.ddbTVW.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
