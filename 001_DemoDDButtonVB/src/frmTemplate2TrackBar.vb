''' <summary>
''' Two-trackbar panel that, once ParentDDButton is set, calls its RaiseEventNotify on each scroll
''' of either bar, and resizes itself around both bars whenever its size changes.
''' </summary>
Public Class frmTemplate2TrackBar

	Public ParentDDButton As AlterS.DDButton

	Public Sub New()
		MyBase.New()

		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub

	Private Sub TrackBar_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrackBar2.Scroll, TrackBar1.Scroll
		'Notify the control
		If ParentDDButton Is Nothing = False Then
			ParentDDButton.RaiseEventNotify()
		End If
	End Sub

	Private Sub frmTemplate2TrackBar_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.SizeChanged
		Dim Offset As Short
		Offset = 4
		TrackBar1.Maximum = 100
		TrackBar2.Maximum = 100
		' Fits two stacked bars with three 4-pixel gaps (above, between, below) plus 2 pixels.
		Me.Height = ((2 * TrackBar1.Height) + (Offset * 3)) + 2
		Me.Width = (TrackBar2.Width + (2 * Offset)) + 2
		With TrackBar1
			.Top = Offset
			.Left = Offset
		End With
		TrackBar2.Top = TrackBar1.Top + TrackBar1.Height + Offset
		TrackBar2.Left = Offset
	End Sub
End Class
