Partial Class DropDownSmartList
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

    Friend WithEvents ddbSmartList As AlterS.DDButton
    Friend WithEvents picSmartList As System.Windows.Forms.PictureBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(DropDownSmartList))
        Me.ddbSmartList = New AlterS.DDButton
        Me.picSmartList = New System.Windows.Forms.PictureBox
        Me.ddbSmartList.SuspendLayout()
        Me.SuspendLayout()
        '
        'ddbSmartList
        '
        Me.ddbSmartList.AccessibleRole = System.Windows.Forms.AccessibleRole.ButtonDropDown
        Me.ddbSmartList.AdjustWidthOfDroppedForm = AlterS.DDBEnum.ddbAdjustWidth.ddbAdjustWidthToRect
        Me.ddbSmartList.AllowDrop = True
        Me.ddbSmartList.AllowFocusAndProcessKeyMessages = True
        Me.ddbSmartList.ArrowStyle = AlterS.DDBEnum.ddbArrowStyle.ddbStandardArrow
        Me.ddbSmartList.AutoHideOnLastTab = False
        Me.ddbSmartList.AutoSize = True
        Me.ddbSmartList.BackColor = System.Drawing.SystemColors.Window
        Me.ddbSmartList.BindPosition = AlterS.DDBEnum.ddbPointToBind.ddbNorthWest
        Me.ddbSmartList.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ddbSmartList.ButtonStyle = AlterS.DDBEnum.ddbButtonStyle.ddbNotSunkenBorderButton
        Me.ddbSmartList.Controls.Add(Me.picSmartList)
        Me.ddbSmartList.DockPadding.Bottom = 1
        Me.ddbSmartList.DockPadding.Left = 19
        Me.ddbSmartList.DockPadding.Right = 18
        Me.ddbSmartList.DockPadding.Top = 1
        Me.ddbSmartList.DockPaddingRightInternal = 1
        Me.ddbSmartList.EnableDrawText = True
        Me.ddbSmartList.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ddbSmartList.ImeMode = System.Windows.Forms.ImeMode.On
        Me.ddbSmartList.IsContainer = True
        Me.ddbSmartList.IsFormActiveAfterDrop = False
        Me.ddbSmartList.KeyHide = System.Windows.Forms.Keys.Escape
        Me.ddbSmartList.KeyShow = System.Windows.Forms.Keys.Return
        Me.ddbSmartList.Location = New System.Drawing.Point(36, 22)
        Me.ddbSmartList.Name = "ddbSmartList"
        Me.ddbSmartList.Size = New System.Drawing.Size(188, 20)
        Me.ddbSmartList.SupportXPStyle = True
        Me.ddbSmartList.TabIndex = 8
        Me.ddbSmartList.TabStop = True
        Me.ddbSmartList.Tag = ""
        '
        'picSmartList
        '
        Me.picSmartList.Image = CType(resources.GetObject("picSmartList.Image"), System.Drawing.Image)
        Me.picSmartList.Location = New System.Drawing.Point(2, 1)
        Me.picSmartList.Name = "picSmartList"
        Me.picSmartList.Size = New System.Drawing.Size(16, 16)
        Me.picSmartList.TabIndex = 1
        Me.picSmartList.TabStop = False
        '
        'DropDownSmartList
        '
        Me.Controls.Add(Me.ddbSmartList)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "DropDownSmartList"
        Me.Size = New System.Drawing.Size(260, 64)
        Me.ddbSmartList.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
