Partial Class frmTemplateSmartList
	Inherits System.Windows.Forms.Form

	Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
	Friend WithEvents Label5 As System.Windows.Forms.Label
	Friend WithEvents ListView1 As System.Windows.Forms.ListView
	Friend WithEvents c As System.Windows.Forms.ColumnHeader
	Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
	Friend WithEvents Label3 As System.Windows.Forms.Label
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents chkImplemented As System.Windows.Forms.CheckBox
	Friend WithEvents chkProperties As System.Windows.Forms.CheckBox
	Friend WithEvents chkEvents As System.Windows.Forms.CheckBox
	Friend WithEvents chkMethods As System.Windows.Forms.CheckBox
	Friend WithEvents Label4 As System.Windows.Forms.Label

	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer

	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not (components Is Nothing) Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmTemplateSmartList))
		Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
		Me.Label5 = New System.Windows.Forms.Label
		Me.ListView1 = New System.Windows.Forms.ListView
		Me.c = New System.Windows.Forms.ColumnHeader
		Me.Splitter1 = New System.Windows.Forms.Splitter
		Me.Label3 = New System.Windows.Forms.Label
		Me.Label2 = New System.Windows.Forms.Label
		Me.Label1 = New System.Windows.Forms.Label
		Me.chkImplemented = New System.Windows.Forms.CheckBox
		Me.chkProperties = New System.Windows.Forms.CheckBox
		Me.chkEvents = New System.Windows.Forms.CheckBox
		Me.chkMethods = New System.Windows.Forms.CheckBox
		Me.Label4 = New System.Windows.Forms.Label
		Me.SuspendLayout()
		'
		'ImageList1
		'
		Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
		Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
		Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
		'
		'Label5
		'
		Me.Label5.BackColor = System.Drawing.SystemColors.Control
		Me.Label5.Location = New System.Drawing.Point(1, 25)
		Me.Label5.Name = "Label5"
		Me.Label5.Size = New System.Drawing.Size(243, 2)
		Me.Label5.TabIndex = 24
		'
		'ListView1
		'
		Me.ListView1.Alignment = System.Windows.Forms.ListViewAlignment.Left
		Me.ListView1.BackColor = System.Drawing.SystemColors.Window
		Me.ListView1.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.c})
		Me.ListView1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ListView1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.ListView1.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
		Me.ListView1.HideSelection = False
		Me.ListView1.LabelWrap = False
		Me.ListView1.LargeImageList = Me.ImageList1
		Me.ListView1.Location = New System.Drawing.Point(6, 32)
		Me.ListView1.MultiSelect = False
		Me.ListView1.Name = "ListView1"
		Me.ListView1.Size = New System.Drawing.Size(224, 170)
		Me.ListView1.SmallImageList = Me.ImageList1
		Me.ListView1.Sorting = System.Windows.Forms.SortOrder.Ascending
		Me.ListView1.TabIndex = 23
		Me.ListView1.View = System.Windows.Forms.View.Details
		'
		'c
		'
		Me.c.Width = 50
		'
		'Splitter1
		'
		Me.Splitter1.BackColor = System.Drawing.Color.Silver
		Me.Splitter1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Splitter1.Dock = System.Windows.Forms.DockStyle.Bottom
		Me.Splitter1.Location = New System.Drawing.Point(0, 224)
		Me.Splitter1.MinExtra = 50
		Me.Splitter1.Name = "Splitter1"
		Me.Splitter1.Size = New System.Drawing.Size(240, 2)
		Me.Splitter1.TabIndex = 22
		Me.Splitter1.TabStop = False
		'
		'Label3
		'
		Me.Label3.BackColor = System.Drawing.SystemColors.ControlDark
		Me.Label3.ForeColor = System.Drawing.SystemColors.HighlightText
		Me.Label3.Location = New System.Drawing.Point(176, 4)
		Me.Label3.Name = "Label3"
		Me.Label3.Size = New System.Drawing.Size(23, 20)
		Me.Label3.TabIndex = 20
		Me.Label3.Text = "100"
		Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'Label2
		'
		Me.Label2.BackColor = System.Drawing.SystemColors.ControlDark
		Me.Label2.ForeColor = System.Drawing.SystemColors.HighlightText
		Me.Label2.Location = New System.Drawing.Point(110, 4)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(23, 20)
		Me.Label2.TabIndex = 19
		Me.Label2.Text = "100"
		Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'Label1
		'
		Me.Label1.BackColor = System.Drawing.SystemColors.ControlDark
		Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.HighlightText
		Me.Label1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.Label1.Location = New System.Drawing.Point(42, 4)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(23, 20)
		Me.Label1.TabIndex = 18
		Me.Label1.Text = "100"
		Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'chkImplemented
		'
		Me.chkImplemented.BackColor = System.Drawing.SystemColors.ControlDark
		Me.chkImplemented.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.chkImplemented.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkImplemented.ForeColor = System.Drawing.SystemColors.HighlightText
		Me.chkImplemented.Location = New System.Drawing.Point(210, 4)
		Me.chkImplemented.Name = "chkImplemented"
		Me.chkImplemented.Size = New System.Drawing.Size(32, 20)
		Me.chkImplemented.TabIndex = 17
		Me.chkImplemented.Text = "V"
		'
		'chkProperties
		'
		Me.chkProperties.BackColor = System.Drawing.SystemColors.ControlDark
		Me.chkProperties.Checked = True
		Me.chkProperties.CheckState = System.Windows.Forms.CheckState.Checked
		Me.chkProperties.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.chkProperties.ForeColor = System.Drawing.SystemColors.HighlightText
		Me.chkProperties.Image = CType(resources.GetObject("chkProperties.Image"), System.Drawing.Image)
		Me.chkProperties.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.chkProperties.Location = New System.Drawing.Point(72, 4)
		Me.chkProperties.Name = "chkProperties"
		Me.chkProperties.Size = New System.Drawing.Size(38, 20)
		Me.chkProperties.TabIndex = 15
		'
		'chkEvents
		'
		Me.chkEvents.BackColor = System.Drawing.SystemColors.ControlDark
		Me.chkEvents.Checked = True
		Me.chkEvents.CheckState = System.Windows.Forms.CheckState.Checked
		Me.chkEvents.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.chkEvents.ForeColor = System.Drawing.SystemColors.HighlightText
		Me.chkEvents.Image = CType(resources.GetObject("chkEvents.Image"), System.Drawing.Image)
		Me.chkEvents.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.chkEvents.Location = New System.Drawing.Point(8, 4)
		Me.chkEvents.Name = "chkEvents"
		Me.chkEvents.Size = New System.Drawing.Size(34, 20)
		Me.chkEvents.TabIndex = 14
		Me.chkEvents.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'chkMethods
		'
		Me.chkMethods.BackColor = System.Drawing.SystemColors.ControlDark
		Me.chkMethods.Checked = True
		Me.chkMethods.CheckState = System.Windows.Forms.CheckState.Checked
		Me.chkMethods.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.chkMethods.ForeColor = System.Drawing.SystemColors.HighlightText
		Me.chkMethods.Image = CType(resources.GetObject("chkMethods.Image"), System.Drawing.Image)
		Me.chkMethods.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.chkMethods.Location = New System.Drawing.Point(140, 4)
		Me.chkMethods.Name = "chkMethods"
		Me.chkMethods.Size = New System.Drawing.Size(36, 20)
		Me.chkMethods.TabIndex = 16
		Me.chkMethods.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'Label4
		'
		Me.Label4.BackColor = System.Drawing.SystemColors.ControlDark
		Me.Label4.Dock = System.Windows.Forms.DockStyle.Bottom
		Me.Label4.ForeColor = System.Drawing.SystemColors.HighlightText
		Me.Label4.Location = New System.Drawing.Point(0, 226)
		Me.Label4.Name = "Label4"
		Me.Label4.Size = New System.Drawing.Size(240, 52)
		Me.Label4.TabIndex = 21
		Me.Label4.Text = "Use the splitter to resize the description area."
		'
		'frmTemplateSmartList
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.BackColor = System.Drawing.SystemColors.ControlDark
		Me.ClientSize = New System.Drawing.Size(240, 278)
		Me.ControlBox = False
		Me.Controls.Add(Me.Label5)
		Me.Controls.Add(Me.ListView1)
		Me.Controls.Add(Me.Splitter1)
		Me.Controls.Add(Me.Label3)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.Label1)
		Me.Controls.Add(Me.chkImplemented)
		Me.Controls.Add(Me.chkProperties)
		Me.Controls.Add(Me.chkEvents)
		Me.Controls.Add(Me.chkMethods)
		Me.Controls.Add(Me.Label4)
		Me.DockPadding.Top = -1
		Me.ForeColor = System.Drawing.SystemColors.Window
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
		Me.MaximizeBox = False
		Me.Name = "frmTemplateSmartList"
		Me.ShowInTaskbar = False
		Me.ResumeLayout(False)

	End Sub

End Class
