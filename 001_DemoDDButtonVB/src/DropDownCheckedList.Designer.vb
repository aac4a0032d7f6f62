Partial Class DropDownCheckedList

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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ddbCheckList As AlterS.DDButton

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.ddbCheckList = New AlterS.DDButton
        Me.SuspendLayout()
        '
        'ddbCheckList
        '
        Me.ddbCheckList.AccessibleRole = System.Windows.Forms.AccessibleRole.ButtonDropDown
        Me.ddbCheckList.AdjustWidthOfDroppedForm = AlterS.DDBEnum.ddbAdjustWidth.ddbAutoWidth
        Me.ddbCheckList.AllowDrop = True
        Me.ddbCheckList.AllowFocusAndProcessKeyMessages = False
        Me.ddbCheckList.ArrowStyle = AlterS.DDBEnum.ddbArrowStyle.ddbDefault
        Me.ddbCheckList.AutoHideOnLastTab = False
        Me.ddbCheckList.AutoSize = True
        Me.ddbCheckList.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ddbCheckList.BindPosition = AlterS.DDBEnum.ddbPointToBind.ddbCurrentPositionOfControl
        Me.ddbCheckList.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ddbCheckList.ButtonStyle = AlterS.DDBEnum.ddbButtonStyle.ddbPushButton
        Me.ddbCheckList.DockPadding.Bottom = 1
        Me.ddbCheckList.DockPadding.Left = 1
        Me.ddbCheckList.DockPadding.Right = 18
        Me.ddbCheckList.DockPadding.Top = 1
        Me.ddbCheckList.DockPaddingRightInternal = 0
        Me.ddbCheckList.EnableDrawText = False
        Me.ddbCheckList.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ddbCheckList.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.ddbCheckList.InternalHeight = 18
        Me.ddbCheckList.IsContainer = True
        Me.ddbCheckList.IsFormActiveAfterDrop = False
        Me.ddbCheckList.KeyHide = System.Windows.Forms.Keys.Escape
        Me.ddbCheckList.KeyShow = System.Windows.Forms.Keys.Enter
        Me.ddbCheckList.Location = New System.Drawing.Point(2, 2)
        Me.ddbCheckList.Name = "ddbCheckList"
        Me.ddbCheckList.Size = New System.Drawing.Size(144, 20)
        Me.ddbCheckList.SupportXPStyle = True
        Me.ddbCheckList.TabIndex = 17
        '
        'DropDownCheckedList
        '
        Me.Controls.Add(Me.ddbCheckList)
        Me.Name = "DropDownCheckedList"
        Me.Size = New System.Drawing.Size(158, 38)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
