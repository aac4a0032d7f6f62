Partial Public Class DropDownListWithToolbar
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
    Friend WithEvents ddbListTB As AlterS.DDButton
    Friend WithEvents txtListTB As System.Windows.Forms.TextBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.ddbListTB = New AlterS.DDButton
        Me.txtListTB = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'ddbListTB
        '
        Me.ddbListTB.AccessibleRole = System.Windows.Forms.AccessibleRole.ButtonDropDown
        Me.ddbListTB.AdjustWidthOfDroppedForm = AlterS.DDBEnum.ddbAdjustWidth.dddbMatchWidth
        Me.ddbListTB.AllowDrop = True
        Me.ddbListTB.AllowFocusAndProcessKeyMessages = False
        Me.ddbListTB.ArrowStyle = AlterS.DDBEnum.ddbArrowStyle.ddbDownArrow
        Me.ddbListTB.AutoHideOnLastTab = True
        Me.ddbListTB.AutoSize = False
        Me.ddbListTB.BackColor = System.Drawing.SystemColors.Control
        Me.ddbListTB.BindPosition = AlterS.DDBEnum.ddbPointToBind.ddbButtonRight
        Me.ddbListTB.ButtonStyle = AlterS.DDBEnum.ddbButtonStyle.ddbEmpty
        Me.ddbListTB.DockPadding.Bottom = 1
        Me.ddbListTB.DockPadding.Left = 1
        Me.ddbListTB.DockPadding.Top = 1
        Me.ddbListTB.DockPaddingRightInternal = 0
        Me.ddbListTB.EnableDrawText = False
        Me.ddbListTB.ImeMode = System.Windows.Forms.ImeMode.On
        Me.ddbListTB.InternalHeight = 20
        Me.ddbListTB.IsContainer = False
        Me.ddbListTB.IsFormActiveAfterDrop = False
        Me.ddbListTB.KeyHide = System.Windows.Forms.Keys.Escape
        Me.ddbListTB.KeyShow = System.Windows.Forms.Keys.Return
        Me.ddbListTB.Location = New System.Drawing.Point(146, 14)
        Me.ddbListTB.Name = "ddbListTB"
        Me.ddbListTB.Size = New System.Drawing.Size(16, 20)
        Me.ddbListTB.SupportXPStyle = True
        Me.ddbListTB.TabIndex = 9
        '
        'txtListTB
        '
        Me.txtListTB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtListTB.Location = New System.Drawing.Point(16, 12)
        Me.txtListTB.Name = "txtListTB"
        Me.txtListTB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtListTB.Size = New System.Drawing.Size(120, 20)
        Me.txtListTB.TabIndex = 10
        Me.txtListTB.Text = ""
        '
        'DropDownListWithToolbar
        '
        Me.Controls.Add(Me.ddbListTB)
        Me.Controls.Add(Me.txtListTB)
        Me.Name = "DropDownListWithToolbar"
        Me.Size = New System.Drawing.Size(172, 42)
        Me.ResumeLayout(False)

    End Sub
End Class
