Imports AlterS.DDButton
Imports AlterS.DDBEnum

Public Class DropDownTrackBars

	Public Sub New()
		MyBase.New()

		'This call is required by the Windows Form Designer.
		InitializeComponent()

		'Add any initialization after the InitializeComponent() call
		InitializeDDB()
	End Sub

	Private Sub InitializeDDB()
		Dim oFrmToDrop As New frmTemplate2TrackBar
		ddb2TrackBars.Left = 0
		ddb2TrackBars.Top = 0
		ddb2TrackBars.SetFormToDrop(oFrmToDrop)
		ddb2TrackBars.SetObjectToReturnFocus(txtTB1)
		oFrmToDrop.Hide()
		' With a 40-pixel button and 17-pixel boxes, txtTB1 sits at 40/2 - 17 = 3 and txtTB2 at 3
		' + 17 - 1 = 19, so the boxes share one border line.
		txtTB1.Top = ddb2TrackBars.Height / 2 - txtTB1.Height
		txtTB2.Top = txtTB1.Top + txtTB1.Height - 1
		PictureBox2.Top = txtTB2.Top
		PictureBox1.Top = txtTB1.Top
	End Sub

	Private Sub DropDownTrackBars_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
		Me.Height = ddb2TrackBars.Height
		Me.Width = ddb2TrackBars.Width
	End Sub

	Private Sub ddb2TrackBars_Notify(ByRef sender As AlterS.DDButton) Handles ddb2TrackBars.Notify
		'Notify received from the Form to drop
		'Update the textbox from the corresponding scale
		Dim oFrmToDrop As frmTemplate2TrackBar
		' Relies on the dropped form being the frmTemplate2TrackBar set in InitializeDDB.
		oFrmToDrop = ddb2TrackBars.RefToFrmToDrop
		txtTB1.Text = CType(oFrmToDrop.TrackBar1.Value, String) & " %"
		txtTB2.Text = CType(oFrmToDrop.TrackBar2.Value, String) & " %"
	End Sub
End Class
