Imports AlterS
Public Class frmMain

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Public aux As DDButton
    Protected Overrides Sub WndProc(ByRef m As Message)
        ' m is ByRef, so aux may change the message before the base form sees it.
        If Not aux Is Nothing Then aux.PMSG(m)

        MyBase.WndProc(m)
    End Sub

    Private Sub cmdDialog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDialog.Click
        Dim dlg As New frmDialog()
        dlg.ShowDialog(Me)
        dlg.Dispose()
    End Sub

    Private Sub cmdShowModeless_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShowModeless.Click
        Dim dlg As New frmDialog()
        dlg.Show()
    End Sub

    Private Sub frmMain_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' Activated fires on every refocus; the flag limits centering to the first one.
        Static bShown As Boolean
        If bShown Then Exit Sub
        'Find maximum screen size
        Dim rdbl As Rectangle
        rdbl = System.Windows.Forms.Screen.PrimaryScreen.WorkingArea

        Dim w As Double
        ' Example: a working width of 1280 and a form width of 710 give Left 640 - 355 = 285.
        w = rdbl.Size.Width / 2 - Width / 2
        Dim h As Double
        h = rdbl.Size.Height / 2 - Height / 2

        Left = w
        Top = h
        bShown = True
    End Sub

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        DropDownTreeView_Editable1.ddbTVW.ArrowStyle = DDBEnum.ddbArrowStyle.ddbLoweredLine
        DropDownTreeView_Editable1.ddbTVW.BindPosition = DDBEnum.ddbPointToBind.ddbBottomRight

        AutoComplete1.SetParentControl(txtAutoComplete)
        ' Errors below are ignored and later steps still run, so cmdAdv is sized even if attaching
        ' the form fails.
        On Error Resume Next
        Dim f As Form = New frmTemplateCheckBoxes
        ddbAdv.SetFormToDrop(f)
        ddbAdv.SetObjectToReturnFocus(cmdAdv)
        ddbAdv.IsFormActiveAfterDrop = True
        'NOTE! If IsFormActiveAfterDrop is True, ALWAYS USE BOUND KEYS FOR CLOSING
        'OTHERWISE ALL REFERENCES TO OTHER OBJECTS, IF WE CLOSE WITH CLICK, WILL
        'BE INVALID, BECAUSE THE OTHER OBJECTS ARE MOVED FROM (DEFAULT) AND RETURNED
        'ON THE CONTROL THAT WAS ACTIV BEFORE ACTIVATION. SO IT ITSELF GOT INACTIVE
        'AND ALL TIPS ABOUT FOCUS CHANGINGS WILL BE INVALID.
        f.Hide()
        ' Makes cmdAdv cover the whole DDButton, so with the designer sizes it grows from 56x28 to
        ' 92x28.
        cmdAdv.Width = ddbAdv.Width
        cmdAdv.Height = ddbAdv.Height

    End Sub

    Private Sub cmdAdv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdv.Click
        ' With no form attached a click does nothing; otherwise it toggles the dropped form.
        If Not ddbAdv.RefToFrmToDrop Is Nothing Then
            If CBool(ddbAdv.RefToFrmToDrop.visible) Then
                ddbAdv.HideDroppedForm()
            Else
                ddbAdv.DropDown(0, 0, 0)
            End If
        End If
    End Sub
End Class
