Partial Public Class DropDownTrackBars
Inherits System.Windows.Forms.UserControl

	Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
	Friend WithEvents txtTB1 As System.Windows.Forms.TextBox
	Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
	Friend WithEvents txtTB2 As System.Windows.Forms.TextBox
	Friend WithEvents ddb2TrackBars As AlterS.DDButton

	#Region " Component Designer generated code "
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer

	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub
	#End Region

	#Region "InitializeComponent"

	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(DropDownTrackBars))
		Me.ddb2TrackBars = New AlterS.DDButton()
		Me.txtTB2 = New System.Windows.Forms.TextBox()
		Me.txtTB1 = New System.Windows.Forms.TextBox()
		Me.PictureBox2 = New System.Windows.Forms.PictureBox()
		Me.PictureBox1 = New System.Windows.Forms.PictureBox()
		Me.ddb2TrackBars.SuspendLayout()
		Me.SuspendLayout()
		'
		'ddb2TrackBars
		'
		Me.ddb2TrackBars.AccessibleRole = System.Windows.Forms.AccessibleRole.ButtonDropDown
		Me.ddb2TrackBars.AdjustWidthOfDroppedForm = AlterS.DDBEnum.ddbAdjustWidth.ddbUseSameWidth
		Me.ddb2TrackBars.AllowDrop = True
		Me.ddb2TrackBars.AllowFocusAndProcessKeyMessages = False
		Me.ddb2TrackBars.ArrowStyle = AlterS.DDBEnum.ddbArrowStyle.ddbStyleXP
		Me.ddb2TrackBars.AutoHideOnLastTab = True
		Me.ddb2TrackBars.AutoSize = False
		Me.ddb2TrackBars.BackColor = System.Drawing.SystemColors.ControlLightLight
		Me.ddb2TrackBars.BindPosition = AlterS.DDBEnum.ddbPointToBind.ddbBindBottomLeft
		Me.ddb2TrackBars.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.ddb2TrackBars.ButtonStyle = AlterS.DDBEnum.ddbButtonStyle.ddbStyleTextBoxButtonRight
		Me.ddb2TrackBars.Controls.Add(Me.txtTB2)
		Me.ddb2TrackBars.Controls.Add(Me.txtTB1)
		Me.ddb2TrackBars.Controls.Add(Me.PictureBox2)
		Me.ddb2TrackBars.Controls.Add(Me.PictureBox1)
		Me.ddb2TrackBars.DockPadding.Bottom = 1
		Me.ddb2TrackBars.DockPadding.Left = 1
		Me.ddb2TrackBars.DockPadding.Right = 17
		Me.ddb2TrackBars.DockPadding.Top = 1
		Me.ddb2TrackBars.DockPaddingRightInternal = 0
		Me.ddb2TrackBars.EnableDrawText = False
		Me.ddb2TrackBars.ImeMode = System.Windows.Forms.ImeMode.[On]
		Me.ddb2TrackBars.InternalHeight = 38
		Me.ddb2TrackBars.IsContainer = True
		Me.ddb2TrackBars.IsFormActiveAfterDrop = False
		Me.ddb2TrackBars.KeyHide = System.Windows.Forms.Keys.Escape
		Me.ddb2TrackBars.KeyShow = System.Windows.Forms.Keys.[Return]
		Me.ddb2TrackBars.Location = New System.Drawing.Point(26, 18)
		Me.ddb2TrackBars.Name = "ddb2TrackBars"
		Me.ddb2TrackBars.Size = New System.Drawing.Size(104, 40)
		Me.ddb2TrackBars.SupportXPStyle = True
		Me.ddb2TrackBars.TabIndex = 15
		'
		'txtTB2
		'
		Me.txtTB2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.txtTB2.Font = New System.Drawing.Font("Arial", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtTB2.ForeColor = System.Drawing.Color.Blue
		Me.txtTB2.Location = New System.Drawing.Point(38, 18)
		Me.txtTB2.Name = "txtTB2"
		Me.txtTB2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtTB2.Size = New System.Drawing.Size(40, 17)
		Me.txtTB2.TabIndex = 15
		Me.txtTB2.Text = "0%"
		Me.txtTB2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'txtTB1
		'
		Me.txtTB1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.txtTB1.Font = New System.Drawing.Font("Arial", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtTB1.ForeColor = System.Drawing.Color.Red
		Me.txtTB1.Location = New System.Drawing.Point(38, 4)
		Me.txtTB1.Name = "txtTB1"
		Me.txtTB1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtTB1.Size = New System.Drawing.Size(40, 17)
		Me.txtTB1.TabIndex = 14
		Me.txtTB1.Text = "0%"
		Me.txtTB1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'PictureBox2
		'
		Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
		Me.PictureBox2.Location = New System.Drawing.Point(5, 18)
		Me.PictureBox2.Name = "PictureBox2"
		Me.PictureBox2.Size = New System.Drawing.Size(33, 14)
		Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
		Me.PictureBox2.TabIndex = 1
		Me.PictureBox2.TabStop = False
		'
		'PictureBox1
		'
		Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
		Me.PictureBox1.Location = New System.Drawing.Point(7, 4)
		Me.PictureBox1.Name = "PictureBox1"
		Me.PictureBox1.Size = New System.Drawing.Size(33, 14)
		Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
		Me.PictureBox1.TabIndex = 0
		Me.PictureBox1.TabStop = False
		'
		'DropDownTrackBars
		'
		Me.Controls.Add(Me.ddb2TrackBars)
		Me.Name = "DropDownTrackBars"
		Me.Size = New System.Drawing.Size(288, 144)
		Me.ddb2TrackBars.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub

	#End Region
End Class
