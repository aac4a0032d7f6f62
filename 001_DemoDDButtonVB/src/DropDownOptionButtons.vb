''' <summary>
''' Hosts a drop-down button that drops a frmTemplateOption form. When the button raises Notify, the
''' form's ValueToSet is copied into txtOption. The resize handlers keep the button as wide as this
''' control and keep this control exactly as tall as the button.
''' </summary>
Public Class DropDownOptionButtons

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        InitalizeDDB()
    End Sub

    Private Sub InitalizeDDB()
        Dim formToDrop As Form = New frmTemplateOption
        ddbOption.SetObjectToReturnFocus(Me.txtOption)
        Me.ddbOption.SetFormToDrop(formToDrop)
        formToDrop.Hide()
        'OPTION 
        Me.ddbOption.AdjustWidthOfDroppedForm = AlterS.DDBEnum.ddbAdjustWidth.ddbAdjustWidthToRect
        Me.ddbOption.AutoSize = True
        Me.ddbOption.Left = 0
        Me.ddbOption.Top = 0
        Me.ddbOption.DockPadding.All = 2

    End Sub

    Private Sub ddbOption_Notify(ByRef sender As AlterS.DDButton) Handles ddbOption.Notify
        ' The cast relies on the dropped form being the frmTemplateOption given to SetFormToDrop
        ' in InitalizeDDB.
        Dim formToDrop As frmTemplateOption = ddbOption.RefToFrmToDrop
        txtOption.Text = formToDrop.ValueToSet
    End Sub

    Private Sub DropDownOptionButtons_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ddbOption.Width = Me.Width
        Me.Height = ddbOption.Height
    End Sub

    Private Sub ddbOption_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddbOption.Resize
        ' With AutoSize on, the button can change its own height, so this control follows it.
        Me.Height = ddbOption.Height
    End Sub


End Class
