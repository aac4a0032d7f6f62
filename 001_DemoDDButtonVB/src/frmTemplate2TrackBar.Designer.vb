Partial Public Class frmTemplate2TrackBar
Inherits System.Windows.Forms.Form

	Friend WithEvents Panel1 As System.Windows.Forms.Panel
	Friend WithEvents TrackBar1 As System.Windows.Forms.TrackBar
	Friend WithEvents TrackBar2 As System.Windows.Forms.TrackBar

	#Region " Windows Form Designer generated code "

	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub

	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.Panel1 = New System.Windows.Forms.Panel
		Me.TrackBar2 = New System.Windows.Forms.TrackBar
		Me.TrackBar1 = New System.Windows.Forms.TrackBar
		Me.Panel1.SuspendLayout()
		CType(Me.TrackBar2, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'Panel1
		'
		Me.Panel1.BackColor = System.Drawing.SystemColors.Window
		Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Panel1.Controls.Add(Me.TrackBar2)
		Me.Panel1.Controls.Add(Me.TrackBar1)
		Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
		Me.Panel1.Location = New System.Drawing.Point(0, 0)
		Me.Panel1.Name = "Panel1"
		Me.Panel1.Size = New System.Drawing.Size(172, 104)
		Me.Panel1.TabIndex = 0
		'
		'TrackBar2
		'
		Me.TrackBar2.BackColor = System.Drawing.SystemColors.Control
		Me.TrackBar2.Location = New System.Drawing.Point(4, 54)
		Me.TrackBar2.Name = "TrackBar2"
		Me.TrackBar2.Size = New System.Drawing.Size(162, 45)
		Me.TrackBar2.TabIndex = 1
		Me.TrackBar2.TickFrequency = 10
		'
		'TrackBar1
		'
		Me.TrackBar1.BackColor = System.Drawing.SystemColors.Control
		Me.TrackBar1.Location = New System.Drawing.Point(4, 4)
		Me.TrackBar1.Name = "TrackBar1"
		Me.TrackBar1.Size = New System.Drawing.Size(162, 45)
		Me.TrackBar1.TabIndex = 0
		Me.TrackBar1.TickFrequency = 10
		'
		'frmTemplate2TrackBar
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.ClientSize = New System.Drawing.Size(172, 104)
		Me.Controls.Add(Me.Panel1)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
		Me.Name = "frmTemplate2TrackBar"
		Me.ShowInTaskbar = False
		Me.Panel1.ResumeLayout(False)
		CType(Me.TrackBar2, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub

	#End Region
End Class
