Partial Class frmMain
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtAutoComplete As System.Windows.Forms.TextBox
    Friend WithEvents TestControl1 As DemoDDButtonVB.DropDownTreeView_Editable
    Friend WithEvents cmdDialog As System.Windows.Forms.Button
    Friend WithEvents cmdShowModeless As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ddbAdv As AlterS.DDButton
    Friend WithEvents cmdAdv As System.Windows.Forms.Button
    Friend WithEvents DdButton1 As AlterS.DDButton
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents DropDownTreeView_Editable2 As DemoDDButtonVB.DropDownTreeView_Editable
    Friend WithEvents DropDownTreeView_Editable1 As DemoDDButtonVB.DropDownTreeView_Editable
    Friend WithEvents AutoComplete1 As DemoDDButtonVB.AutoComplete
    Friend WithEvents DropDownSmartList1 As DemoDDButtonVB.DropDownSmartList
    Friend WithEvents DropDownTab1 As DemoDDButtonVB.DropDownTab
    Friend WithEvents DropDownCheckList1 As DemoDDButtonVB.DropDownCheckedList
    Friend WithEvents DropDownTrackBars1 As DemoDDButtonVB.DropDownTrackBars
    Friend WithEvents DropDownRODataGrid1 As DemoDDButtonVB.DropDownRODataGrid
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents DropDownListWithToolbar1 As DemoDDButtonVB.DropDownListWithToolbar
    Friend WithEvents DropDownOptionButtons1 As DemoDDButtonVB.DropDownOptionButtons
    Friend WithEvents DropDownAdvert1 As DemoDDB_Csharp.DropDown_Advert.DropDownAdvert
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMain))
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.DropDownAdvert1 = New DemoDDB_Csharp.DropDown_Advert.DropDownAdvert
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.DropDownListWithToolbar1 = New DemoDDButtonVB.DropDownListWithToolbar
        Me.Label4 = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.DropDownRODataGrid1 = New DemoDDButtonVB.DropDownRODataGrid
        Me.DropDownSmartList1 = New DemoDDButtonVB.DropDownSmartList
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.DropDownTab1 = New DemoDDButtonVB.DropDownTab
        Me.DropDownTrackBars1 = New DemoDDButtonVB.DropDownTrackBars
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.DropDownCheckList1 = New DemoDDButtonVB.DropDownCheckedList
        Me.Label9 = New System.Windows.Forms.Label
        Me.DropDownOptionButtons1 = New DemoDDButtonVB.DropDownOptionButtons
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.DropDownTreeView_Editable2 = New DemoDDButtonVB.DropDownTreeView_Editable
        Me.Label3 = New System.Windows.Forms.Label
        Me.DropDownTreeView_Editable1 = New DemoDDButtonVB.DropDownTreeView_Editable
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.ddbAdv = New AlterS.DDButton
        Me.cmdAdv = New System.Windows.Forms.Button
        Me.AutoComplete1 = New DemoDDButtonVB.AutoComplete
        Me.txtAutoComplete = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.cmdDialog = New System.Windows.Forms.Button
        Me.cmdShowModeless = New System.Windows.Forms.Button
        Me.DdButton1 = New AlterS.DDButton
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.ddbAdv.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(16, 16)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(670, 472)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.ComboBox1)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(662, 446)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "        What you have ><       "
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.DropDownWidth = 120
        Me.ComboBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox1.Location = New System.Drawing.Point(293, 216)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(73, 21)
        Me.ComboBox1.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(183, 194)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(294, 14)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Ordinary combo box: "
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.DropDownAdvert1)
        Me.TabPage2.Controls.Add(Me.GroupBox5)
        Me.TabPage2.Controls.Add(Me.GroupBox4)
        Me.TabPage2.Controls.Add(Me.GroupBox3)
        Me.TabPage2.Controls.Add(Me.GroupBox2)
        Me.TabPage2.Controls.Add(Me.GroupBox1)
        Me.TabPage2.Controls.Add(Me.Label11)
        Me.TabPage2.Controls.Add(Me.cmdDialog)
        Me.TabPage2.Controls.Add(Me.cmdShowModeless)
        Me.TabPage2.DockPadding.All = 16
        Me.TabPage2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TabPage2.Size = New System.Drawing.Size(662, 446)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "<---                                      What you can do with DDButton Control                                       --->"
        '
        'DropDownAdvert1
        '
        Me.DropDownAdvert1.Location = New System.Drawing.Point(573, 362)
        Me.DropDownAdvert1.Name = "DropDownAdvert1"
        Me.DropDownAdvert1.Size = New System.Drawing.Size(76, 70)
        Me.DropDownAdvert1.TabIndex = 15
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.DropDownListWithToolbar1)
        Me.GroupBox5.Controls.Add(Me.Label4)
        Me.GroupBox5.Location = New System.Drawing.Point(16, 376)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(340, 56)
        Me.GroupBox5.TabIndex = 28
        Me.GroupBox5.TabStop = False
        '
        'DropDownListWithToolbar1
        '
        Me.DropDownListWithToolbar1.Location = New System.Drawing.Point(127, 20)
        Me.DropDownListWithToolbar1.Name = "DropDownListWithToolbar1"
        Me.DropDownListWithToolbar1.Size = New System.Drawing.Size(195, 20)
        Me.DropDownListWithToolbar1.TabIndex = 8
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(15, 23)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(100, 16)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "Toolbar:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label10)
        Me.GroupBox4.Controls.Add(Me.Label8)
        Me.GroupBox4.Controls.Add(Me.DropDownRODataGrid1)
        Me.GroupBox4.Controls.Add(Me.DropDownSmartList1)
        Me.GroupBox4.Location = New System.Drawing.Point(16, 281)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(340, 84)
        Me.GroupBox4.TabIndex = 27
        Me.GroupBox4.TabStop = False
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(16, 20)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(96, 20)
        Me.Label10.TabIndex = 14
        Me.Label10.Text = "Datagrid:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(16, 51)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(96, 20)
        Me.Label8.TabIndex = 12
        Me.Label8.Text = """Smart"" list:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DropDownRODataGrid1
        '
        Me.DropDownRODataGrid1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.DropDownRODataGrid1.Location = New System.Drawing.Point(126, 20)
        Me.DropDownRODataGrid1.Name = "DropDownRODataGrid1"
        Me.DropDownRODataGrid1.Size = New System.Drawing.Size(196, 21)
        Me.DropDownRODataGrid1.TabIndex = 6
        '
        'DropDownSmartList1
        '
        Me.DropDownSmartList1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DropDownSmartList1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.DropDownSmartList1.Location = New System.Drawing.Point(126, 50)
        Me.DropDownSmartList1.Name = "DropDownSmartList1"
        Me.DropDownSmartList1.Size = New System.Drawing.Size(195, 20)
        Me.DropDownSmartList1.TabIndex = 7
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.DropDownTab1)
        Me.GroupBox3.Controls.Add(Me.DropDownTrackBars1)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.DropDownCheckList1)
        Me.GroupBox3.Controls.Add(Me.Label9)
        Me.GroupBox3.Controls.Add(Me.DropDownOptionButtons1)
        Me.GroupBox3.Location = New System.Drawing.Point(372, 136)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(276, 172)
        Me.GroupBox3.TabIndex = 26
        Me.GroupBox3.TabStop = False
        '
        'DropDownTab1
        '
        Me.DropDownTab1.Location = New System.Drawing.Point(117, 130)
        Me.DropDownTab1.Name = "DropDownTab1"
        Me.DropDownTab1.Size = New System.Drawing.Size(141, 25)
        Me.DropDownTab1.TabIndex = 12
        '
        'DropDownTrackBars1
        '
        Me.DropDownTrackBars1.Location = New System.Drawing.Point(154, 51)
        Me.DropDownTrackBars1.Name = "DropDownTrackBars1"
        Me.DropDownTrackBars1.Size = New System.Drawing.Size(104, 40)
        Me.DropDownTrackBars1.TabIndex = 10
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(16, 55)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(68, 27)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "Trackbars:"
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(16, 134)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(88, 20)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "Tab:"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(16, 23)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(100, 16)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Option buttons:"
        '
        'DropDownCheckList1
        '
        Me.DropDownCheckList1.BackColor = System.Drawing.SystemColors.Control
        Me.DropDownCheckList1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.DropDownCheckList1.Location = New System.Drawing.Point(117, 100)
        Me.DropDownCheckList1.Name = "DropDownCheckList1"
        Me.DropDownCheckList1.Size = New System.Drawing.Size(141, 20)
        Me.DropDownCheckList1.TabIndex = 11
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(16, 101)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(92, 17)
        Me.Label9.TabIndex = 14
        Me.Label9.Text = "CheckedListBox:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DropDownOptionButtons1
        '
        Me.DropDownOptionButtons1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DropDownOptionButtons1.Location = New System.Drawing.Point(154, 21)
        Me.DropDownOptionButtons1.Name = "DropDownOptionButtons1"
        Me.DropDownOptionButtons1.Size = New System.Drawing.Size(104, 21)
        Me.DropDownOptionButtons1.TabIndex = 9
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.DropDownTreeView_Editable2)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.DropDownTreeView_Editable1)
        Me.GroupBox2.Location = New System.Drawing.Point(16, 136)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(340, 136)
        Me.GroupBox2.TabIndex = 25
        Me.GroupBox2.TabStop = False
        '
        'DropDownTreeView_Editable2
        '
        Me.DropDownTreeView_Editable2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DropDownTreeView_Editable2.Location = New System.Drawing.Point(28, 100)
        Me.DropDownTreeView_Editable2.Name = "DropDownTreeView_Editable2"
        Me.DropDownTreeView_Editable2.Size = New System.Drawing.Size(292, 21)
        Me.DropDownTreeView_Editable2.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(16, 23)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(308, 49)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "These two are drop-down lists with treeview. Use your mouse or keyboard arrow key" & _
        "s to navigate the tree, left-click or Enter to select an element."
        '
        'DropDownTreeView_Editable1
        '
        Me.DropDownTreeView_Editable1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DropDownTreeView_Editable1.Location = New System.Drawing.Point(28, 78)
        Me.DropDownTreeView_Editable1.Name = "DropDownTreeView_Editable1"
        Me.DropDownTreeView_Editable1.Size = New System.Drawing.Size(292, 21)
        Me.DropDownTreeView_Editable1.TabIndex = 4
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.ddbAdv)
        Me.GroupBox1.Controls.Add(Me.AutoComplete1)
        Me.GroupBox1.Controls.Add(Me.txtAutoComplete)
        Me.GroupBox1.Location = New System.Drawing.Point(16, 36)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(632, 92)
        Me.GroupBox1.TabIndex = 24
        Me.GroupBox1.TabStop = False
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(16, 21)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(331, 18)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "This auto-complete window is made using the DDButton control:"
        '
        'ddbAdv
        '
        Me.ddbAdv.AccessibleRole = System.Windows.Forms.AccessibleRole.ButtonDropDown
        Me.ddbAdv.AdjustWidthOfDroppedForm = AlterS.DDBEnum.ddbAdjustWidth.ddbNoSizeChanging
        Me.ddbAdv.AllowDrop = True
        Me.ddbAdv.AllowFocusAndProcessKeyMessages = False
        Me.ddbAdv.ArrowStyle = AlterS.DDBEnum.ddbArrowStyle.ddbArrow
        Me.ddbAdv.AutoHideOnLastTab = False
        Me.ddbAdv.AutoSize = False
        Me.ddbAdv.BackColor = System.Drawing.SystemColors.Window
        Me.ddbAdv.BindPosition = AlterS.DDBEnum.ddbPointToBind.ddbTopLeft
        Me.ddbAdv.ButtonStyle = AlterS.DDBEnum.ddbButtonStyle.ddStandardStyle
        Me.ddbAdv.Controls.Add(Me.cmdAdv)
        Me.ddbAdv.DockPadding.Bottom = 1
        Me.ddbAdv.DockPadding.Left = 1
        Me.ddbAdv.DockPadding.Right = 18
        Me.ddbAdv.DockPadding.Top = 1
        Me.ddbAdv.DockPaddingRightInternal = 0
        Me.ddbAdv.EnableDrawText = False
        Me.ddbAdv.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.ddbAdv.InternalHeight = 28
        Me.ddbAdv.IsContainer = True
        Me.ddbAdv.IsFormActiveAfterDrop = False
        Me.ddbAdv.KeyHide = System.Windows.Forms.Keys.Escape
        Me.ddbAdv.KeyShow = System.Windows.Forms.Keys.Return
        Me.ddbAdv.Location = New System.Drawing.Point(520, 50)
        Me.ddbAdv.Name = "ddbAdv"
        Me.ddbAdv.Size = New System.Drawing.Size(92, 28)
        Me.ddbAdv.SupportXPStyle = False
        Me.ddbAdv.TabIndex = 2
        '
        'cmdAdv
        '
        Me.cmdAdv.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAdv.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmdAdv.Location = New System.Drawing.Point(0, 0)
        Me.cmdAdv.Name = "cmdAdv"
        Me.cmdAdv.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdAdv.Size = New System.Drawing.Size(56, 28)
        Me.cmdAdv.TabIndex = 2
        Me.cmdAdv.Text = "Advanced>>"
        '
        'AutoComplete1
        '
        Me.AutoComplete1.BackColor = System.Drawing.SystemColors.Control
        Me.AutoComplete1.Location = New System.Drawing.Point(412, 44)
        Me.AutoComplete1.Name = "AutoComplete1"
        Me.AutoComplete1.Size = New System.Drawing.Size(17, 32)
        Me.AutoComplete1.TabIndex = 4
        Me.AutoComplete1.Visible = False
        '
        'txtAutoComplete
        '
        Me.txtAutoComplete.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAutoComplete.Location = New System.Drawing.Point(28, 44)
        Me.txtAutoComplete.Multiline = True
        Me.txtAutoComplete.Name = "txtAutoComplete"
        Me.txtAutoComplete.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtAutoComplete.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtAutoComplete.Size = New System.Drawing.Size(472, 34)
        Me.txtAutoComplete.TabIndex = 1
        Me.txtAutoComplete.Text = "Type in a dot ""."" to invoke Auto-Complete"
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.SystemColors.ControlDark
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Location = New System.Drawing.Point(16, 9)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(632, 23)
        Me.Label11.TabIndex = 23
        Me.Label11.Text = "With DDButton you can create any drop down control in almost no time"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdDialog
        '
        Me.cmdDialog.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDialog.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDialog.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmdDialog.Location = New System.Drawing.Point(373, 362)
        Me.cmdDialog.Name = "cmdDialog"
        Me.cmdDialog.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDialog.Size = New System.Drawing.Size(195, 70)
        Me.cmdDialog.TabIndex = 14
        Me.cmdDialog.Text = "Show dialog form with DDButton"
        '
        'cmdShowModeless
        '
        Me.cmdShowModeless.BackColor = System.Drawing.SystemColors.Control
        Me.cmdShowModeless.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdShowModeless.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmdShowModeless.Location = New System.Drawing.Point(373, 318)
        Me.cmdShowModeless.Name = "cmdShowModeless"
        Me.cmdShowModeless.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdShowModeless.Size = New System.Drawing.Size(276, 36)
        Me.cmdShowModeless.TabIndex = 13
        Me.cmdShowModeless.Text = "Show modeless form with DDButton"
        '
        'DdButton1
        '
        Me.DdButton1.AccessibleRole = System.Windows.Forms.AccessibleRole.ButtonDropDown
        Me.DdButton1.AdjustWidthOfDroppedForm = AlterS.DDBEnum.ddbAdjustWidth.ddbMakeFormNoLessThanDDButton
        Me.DdButton1.AllowDrop = True
        Me.DdButton1.AllowFocusAndProcessKeyMessages = False
        Me.DdButton1.ArrowStyle = AlterS.DDBEnum.ddbArrowStyle.ddbArrow
        Me.DdButton1.AutoHideOnLastTab = False
        Me.DdButton1.AutoSize = False
        Me.DdButton1.BackColor = System.Drawing.SystemColors.Window
        Me.DdButton1.BindPosition = AlterS.DDBEnum.ddbPointToBind.ddbTopLeft
        Me.DdButton1.ButtonStyle = AlterS.DDBEnum.ddbButtonStyle.ddStandardStyle
        Me.DdButton1.DockPadding.Bottom = 1
        Me.DdButton1.DockPadding.Left = 1
        Me.DdButton1.DockPadding.Top = 1
        Me.DdButton1.DockPaddingRightInternal = 0
        Me.DdButton1.EnableDrawText = False
        Me.DdButton1.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.DdButton1.InternalHeight = 38
        Me.DdButton1.IsContainer = True
        Me.DdButton1.IsFormActiveAfterDrop = False
        Me.DdButton1.KeyHide = System.Windows.Forms.Keys.Escape
        Me.DdButton1.KeyShow = System.Windows.Forms.Keys.Return
        Me.DdButton1.Location = New System.Drawing.Point(0, 0)
        Me.DdButton1.Name = "DdButton1"
        Me.DdButton1.Size = New System.Drawing.Size(22, 40)
        Me.DdButton1.SupportXPStyle = True
        Me.DdButton1.TabIndex = 1
        '
        'frmMain
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(702, 504)
        Me.Controls.Add(Me.TabControl1)
        Me.DockPadding.All = 16
        Me.ForeColor = System.Drawing.Color.Navy
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmMain"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ZaldaVik DDButton Demo"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.ddbAdv.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
