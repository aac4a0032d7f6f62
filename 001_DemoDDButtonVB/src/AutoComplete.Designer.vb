Partial Class AutoComplete
    Inherits System.Windows.Forms.UserControl

#Region "( Windows Form Designer generated code )"
    Friend WithEvents ddbAutoComplete As AlterS.DDButton

    'UserControl overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer.
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer.
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.ddbAutoComplete = New AlterS.DDButton
        Me.SuspendLayout()
        '
        'ddbAutoComplete
        '
        Me.ddbAutoComplete.AccessibleRole = System.Windows.Forms.AccessibleRole.ButtonDropDown
        Me.ddbAutoComplete.AdjustWidthOfDroppedForm = AlterS.DDBEnum.ddbAdjustWidth.ddbAdjForSmallestWidth
        Me.ddbAutoComplete.AllowDrop = True
        Me.ddbAutoComplete.AllowFocusAndProcessKeyMessages = False
        Me.ddbAutoComplete.ArrowStyle = AlterS.DDBEnum.ddbArrowStyle.ddbArwNormal
        Me.ddbAutoComplete.AutoHideOnLastTab = True
        Me.ddbAutoComplete.AutoSize = False
        Me.ddbAutoComplete.BackColor = System.Drawing.SystemColors.Window
        Me.ddbAutoComplete.BindPosition = AlterS.DDBEnum.ddbPointToBind.ddbBindToBottomLeft
        Me.ddbAutoComplete.ButtonStyle = AlterS.DDBEnum.ddbButtonStyle.ddbFlat
        Me.ddbAutoComplete.DockPadding.Bottom = 1
        Me.ddbAutoComplete.DockPadding.Left = 1
        Me.ddbAutoComplete.DockPadding.Right = 17
        Me.ddbAutoComplete.DockPadding.Top = 1
        Me.ddbAutoComplete.DockPaddingRightInternal = 0
        Me.ddbAutoComplete.EnableDrawText = False
        Me.ddbAutoComplete.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.ddbAutoComplete.IsContainer = False
        Me.ddbAutoComplete.IsFormActiveAfterDrop = False
        Me.ddbAutoComplete.KeyHide = System.Windows.Forms.Keys.Escape
        Me.ddbAutoComplete.KeyShow = System.Windows.Forms.Keys.Enter
        Me.ddbAutoComplete.Location = New System.Drawing.Point(4, 4)
        Me.ddbAutoComplete.Name = "ddbAutoComplete"
        Me.ddbAutoComplete.Size = New System.Drawing.Size(16, 32)
        Me.ddbAutoComplete.SupportXPStyle = True
        Me.ddbAutoComplete.TabIndex = 3
        '
        'AutoComplete
        '
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Controls.Add(Me.ddbAutoComplete)
        Me.Name = "AutoComplete"
        Me.Size = New System.Drawing.Size(24, 42)
        Me.ResumeLayout(False)

    End Sub
#End Region

End Class
