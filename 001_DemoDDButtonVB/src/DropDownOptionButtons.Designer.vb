Partial Class DropDownOptionButtons
    Inherits System.Windows.Forms.UserControl

#Region " Windows Form Designer generated code "

    'UserControl overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents ddbOption As AlterS.DDButton
    Friend WithEvents txtOption As System.Windows.Forms.TextBox


    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.ddbOption = New AlterS.DDButton
        Me.txtOption = New System.Windows.Forms.TextBox
        Me.ddbOption.SuspendLayout()
        Me.SuspendLayout()
        '
        'ddbOption
        '
        Me.ddbOption.AccessibleRole = System.Windows.Forms.AccessibleRole.ButtonDropDown
        Me.ddbOption.AdjustWidthOfDroppedForm = AlterS.DDBEnum.ddbAdjustWidth.ddbAdjustWidthToRect
        Me.ddbOption.AllowDrop = True
        Me.ddbOption.AllowFocusAndProcessKeyMessages = False
        Me.ddbOption.ArrowStyle = AlterS.DDBEnum.ddbArrowStyle.ddbMiniArrow1
        Me.ddbOption.AutoHideOnLastTab = True
        Me.ddbOption.AutoSize = False
        Me.ddbOption.BackColor = System.Drawing.SystemColors.Window
        Me.ddbOption.BindPosition = AlterS.DDBEnum.ddbPointToBind.ddbNorthEast
        Me.ddbOption.ButtonStyle = AlterS.DDBEnum.ddbButtonStyle.ddbFlatButton
        Me.ddbOption.Controls.Add(Me.txtOption)
        Me.ddbOption.DockPadding.Bottom = 1
        Me.ddbOption.DockPadding.Left = 1
        Me.ddbOption.DockPadding.Right = 17
        Me.ddbOption.DockPadding.Top = 1
        Me.ddbOption.DockPaddingRightInternal = 0
        Me.ddbOption.EnableDrawText = False
        Me.ddbOption.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ddbOption.ImeMode = System.Windows.Forms.ImeMode.On
        Me.ddbOption.InternalHeight = 20
        Me.ddbOption.IsContainer = True
        Me.ddbOption.IsFormActiveAfterDrop = False
        Me.ddbOption.KeyHide = System.Windows.Forms.Keys.Escape
        Me.ddbOption.KeyShow = System.Windows.Forms.Keys.Return
        Me.ddbOption.Location = New System.Drawing.Point(6, 8)
        Me.ddbOption.Name = "ddbOption"
        Me.ddbOption.Size = New System.Drawing.Size(96, 20)
        Me.ddbOption.SupportXPStyle = True
        Me.ddbOption.TabIndex = 10
        '
        'txtOption
        '
        Me.txtOption.AutoSize = False
        Me.txtOption.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtOption.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtOption.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOption.Location = New System.Drawing.Point(1, 1)
        Me.txtOption.Name = "txtOption"
        Me.txtOption.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtOption.Size = New System.Drawing.Size(78, 18)
        Me.txtOption.TabIndex = 10
        Me.txtOption.Text = ""
        '
        'DropDownOptionButtons
        '
        Me.Controls.Add(Me.ddbOption)
        Me.Name = "DropDownOptionButtons"
        Me.Size = New System.Drawing.Size(110, 38)
        Me.ddbOption.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
