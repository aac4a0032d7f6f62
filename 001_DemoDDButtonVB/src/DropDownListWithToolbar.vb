' Pairs a text box with a drop-down button flush against its right edge, binds a hidden list form
' to the button, and copies that form's ValueToSet into the text box when the button raises
' Notify; resize handlers keep the text box filling the width left of the button at a shared
' height.
Partial Public Class DropDownListWithToolbar

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        InitializeDDB()

    End Sub

    Private Sub InitializeDDB()
        Dim frmToBind As System.Windows.Forms.Form = New frmTemplateToolbar
        ddbListTB.SetFormToDrop(frmToBind)
        ddbListTB.SetParentControl(txtListTB)

        ddbListTB.SetObjectToReturnFocus(txtListTB)
        ddbListTB.IsFormActiveAfterDrop = True
        frmToBind.Hide()
        ' With the control 200 wide and the button 20, the button sits at 180 and the text box
        ' spans 0 to 180.
        ddbListTB.Left = Me.Width - ddbListTB.Width
        txtListTB.Left = 0
        txtListTB.Width = ddbListTB.Left
        ddbListTB.Top = 0
        txtListTB.Top = 0
    End Sub

    Private Sub txtListTB_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtListTB.Resize
        Me.Height = txtListTB.Height
        ddbListTB.Height = txtListTB.Height
    End Sub

    Private Sub DropDownListWithToolbar_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ddbListTB.Left = Me.Width - ddbListTB.Width
        txtListTB.Left = 0
        txtListTB.Width = ddbListTB.Left
        Me.Height = ddbListTB.Height

    End Sub

    Private Sub ddbListTB_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddbListTB.Resize
        ' Re-runs the control's layout so a resized button stays flush right.
        DropDownListWithToolbar_Resize(Nothing, Nothing)
    End Sub

    Private Sub ddbListTB_Notify(ByRef sender As AlterS.DDButton) Handles ddbListTB.Notify
        Dim frm As frmTemplateToolbar = sender.RefToFrmToDrop
        txtListTB.Text = frm.ValueToSet
    End Sub
End Class
