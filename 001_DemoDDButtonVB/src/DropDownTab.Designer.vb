<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DropDownTab
    Inherits System.Windows.Forms.UserControl

    'Control overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Control Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ddbTab As AlterS.DDButton
    Friend WithEvents txtTab As System.Windows.Forms.TextBox
    Friend WithEvents picTab As System.Windows.Forms.PictureBox

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.ddbTab = New AlterS.DDButton
        Me.txtTab = New System.Windows.Forms.TextBox
        Me.picTab = New System.Windows.Forms.PictureBox
        Me.ddbTab.SuspendLayout()
        Me.SuspendLayout()
        '
        'ddbTab
        '
        Me.ddbTab.AccessibleRole = System.Windows.Forms.AccessibleRole.ButtonDropDown
        Me.ddbTab.AdjustWidthOfDroppedForm = AlterS.DDBEnum.ddbAdjustWidth.Adjust
        Me.ddbTab.AllowDrop = True
        Me.ddbTab.AllowFocusAndProcessKeyMessages = False
        Me.ddbTab.ArrowStyle = AlterS.DDBEnum.ddbArrowStyle.AlwaysVisible
        Me.ddbTab.AutoHideOnLastTab = False
        Me.ddbTab.AutoSize = False
        Me.ddbTab.BackColor = System.Drawing.SystemColors.ControlDark
        Me.ddbTab.BindPosition = AlterS.DDBEnum.ddbPointToBind.Bind_Auto
        Me.ddbTab.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ddbTab.ButtonStyle = AlterS.DDBEnum.ddbButtonStyle.FlatForButtonsWithoutText
        Me.ddbTab.Controls.Add(Me.txtTab)
        Me.ddbTab.Controls.Add(Me.picTab)
        Me.ddbTab.DockPadding.Bottom = 1
        Me.ddbTab.DockPadding.Left = 19
        Me.ddbTab.DockPadding.Right = 17
        Me.ddbTab.DockPadding.Top = 1
        Me.ddbTab.DockPaddingRightInternal = 0
        Me.ddbTab.EnableDrawText = False
        Me.ddbTab.ImeMode = System.Windows.Forms.ImeMode.On
        Me.ddbTab.InternalHeight = 24
        Me.ddbTab.IsContainer = True
        Me.ddbTab.IsFormActiveAfterDrop = False
        Me.ddbTab.KeyHide = System.Windows.Forms.Keys.Escape
        Me.ddbTab.KeyShow = System.Windows.Forms.Keys.Enter
        Me.ddbTab.Location = New System.Drawing.Point(60, 34)
        Me.ddbTab.Name = "ddbTab"
        Me.ddbTab.Size = New System.Drawing.Size(162, 28)
        Me.ddbTab.SupportXPStyle = True
        Me.ddbTab.TabIndex = 19
        '
        'txtTab
        '
        Me.txtTab.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTab.Location = New System.Drawing.Point(32, 2)
        Me.txtTab.Name = "txtTab"
        Me.txtTab.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTab.Size = New System.Drawing.Size(106, 20)
        Me.txtTab.TabIndex = 17
        Me.txtTab.Text = ""
        '
        'picTab
        '
        Me.picTab.BackColor = System.Drawing.SystemColors.ControlDark
        Me.picTab.Location = New System.Drawing.Point(3, 4)
        Me.picTab.Name = "picTab"
        Me.picTab.Size = New System.Drawing.Size(16, 16)
        Me.picTab.TabIndex = 0
        Me.picTab.TabStop = False
        '
        'DropDownTab
        '
        Me.Controls.Add(Me.ddbTab)
        Me.Name = "DropDownTab"
        Me.Size = New System.Drawing.Size(264, 96)
        Me.ddbTab.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
