' Lays a small image and a text box over a drop-down button that drops a template form, and copies
' the form's choice into them. Resizing the control or the button, or changing the font, all lead
' to one routine that stretches the button, refits the text box inside it and matches the
' control's height to the button.
Imports AlterS

Public Class DropDownTab
    Inherits System.Windows.Forms.UserControl

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        InitializeDDB()
    End Sub

    Private Sub InitializeDDB()
        Dim oFrm As New frmTemplateTab
        ddbTab.SetFormToDrop(oFrm)

        ddbTab.SetObjectToReturnFocus(txtTab)
        ddbTab.IsFormActiveAfterDrop = True

        'layout controls
        ddbTab.Top = 0
        ddbTab.Left = 0
        picTab.Width = 16
        picTab.Height = 16
        picTab.Left = 3
        picTab.Top = 4
        txtTab.Top = 1
        ' The text starts after the 16-pixel image plus 3 pixels on each side, so at 22.
        txtTab.Left = 3 + picTab.Width + 3

    End Sub

    Private Sub DropDownTab_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ddbTab.Width = Me.Width
        ddbTab_OnThemeChanged(ddbTab, ddbTab.IsClassicalStyle)
        Me.Height = ddbTab.Height
    End Sub

    Private Sub ddbTab_OnThemeChanged(ByRef sender As AlterS.DDButton, ByVal IsClassicalStyle As Boolean) Handles ddbTab.OnThemeChanged
        ' Fills the button's inner width past the image, less one pixel: an inner width of 122
        ' gives 122 - 22 - 1 = 99.
        txtTab.Width = ddbTab.InternalWidth - txtTab.Left - 1
        If IsClassicalStyle Then
            ddbTab.InternalHeight = txtTab.Height + 3
        Else
            ddbTab.InternalHeight = txtTab.Height + 1
        End If
    End Sub

    Private Sub ddbTab_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddbTab.Resize
        DropDownTab_Resize(Nothing, Nothing)
    End Sub

    Public Overrides Property Font() As System.Drawing.Font
        Get
            Return txtTab.Font
        End Get
        Set(ByVal Value As Font)
            txtTab.Font = Value
            ddbTab_Resize(Nothing, Nothing)
        End Set
    End Property

    Private Sub ddbTab_Notify(ByRef sender As AlterS.DDButton) Handles ddbTab.Notify
        Dim oFrm As frmTemplateTab
        oFrm = ddbTab.RefToFrmToDrop
        txtTab.Text = oFrm.TextToSet
        ' ObjType picks the picture by index in the form's image list.
        picTab.Image = oFrm.ImageList1.Images(oFrm.ObjType)
        txtTab.SelectAll()
    End Sub
End Class
