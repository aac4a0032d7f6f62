Partial Class DropDownRODataGrid
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents DdButton1 As AlterS.DDButton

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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer. 
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.DdButton1 = New AlterS.DDButton()
        Me.SuspendLayout()
        '
        'DdButton1
        '
        Me.DdButton1.AccessibleRole = System.Windows.Forms.AccessibleRole.ButtonDropDown
        Me.DdButton1.AdjustWidthOfDroppedForm = AlterS.DDBEnum.ddbAdjustWidth.DDBAdjust_DoNothing
        Me.DdButton1.AllowDrop = True
        Me.DdButton1.AllowFocusAndProcessKeyMessages = True
        Me.DdButton1.ArrowStyle = AlterS.DDBEnum.ddbArrowStyle.DDBAS_Standard
        Me.DdButton1.AutoHideOnLastTab = False
        Me.DdButton1.AutoSize = True
        Me.DdButton1.BackColor = System.Drawing.SystemColors.Window
        Me.DdButton1.BindPosition = AlterS.DDBEnum.ddbPointToBind.DDBBP_BottomLeft
        Me.DdButton1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DdButton1.ButtonStyle = AlterS.DDBEnum.ddbButtonStyle.DDBBS_Standard
        Me.DdButton1.DockPadding.Bottom = 1
        Me.DdButton1.DockPadding.Left = 1
        Me.DdButton1.DockPadding.Right = 18
        Me.DdButton1.DockPadding.Top = 1
        Me.DdButton1.DockPaddingRightInternal = 1
        Me.DdButton1.EnableDrawText = True
        Me.DdButton1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DdButton1.ImeMode = System.Windows.Forms.ImeMode.On
        Me.DdButton1.InternalHeight = 17
        Me.DdButton1.IsContainer = True
        Me.DdButton1.IsFormActiveAfterDrop = False
        Me.DdButton1.KeyHide = System.Windows.Forms.Keys.Escape
        Me.DdButton1.KeyShow = System.Windows.Forms.Keys.Enter
        Me.DdButton1.Location = New System.Drawing.Point(8, 8)
        Me.DdButton1.Name = "DdButton1"
        Me.DdButton1.Size = New System.Drawing.Size(184, 21)
        Me.DdButton1.SupportXPStyle = True
        Me.DdButton1.TabIndex = 1
        '
        'DropDownRODataGrid
        '
        Me.Controls.Add(Me.DdButton1)
        Me.Name = "DropDownRODataGrid"
        Me.Size = New System.Drawing.Size(200, 40)
        Me.ResumeLayout(False)

    End Sub

End Class
