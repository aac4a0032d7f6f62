''' <summary>
''' User control that wraps one DDButton and sizes itself to the button's height.
''' </summary>
Public Class DropDownRODataGrid

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        InitalizeDDB()

    End Sub

    Private Sub InitalizeDDB()
        ' One form instance serves every drop, so its selection and ValueToSet persist between
        ' openings.
        Dim MyNewForm As New frmTemplateDataGrid
        DdButton1.SetFormToDrop(MyNewForm)
        ' Overrides the designer value False.
        DdButton1.IsFormActiveAfterDrop = True

        DdButton1.EnableDrawText = True
        DdButton1.AdjustWidthOfDroppedForm = AlterS.DDBEnum.ddbAdjustWidth.DDBAdjust_DoNothing

        Me.DdButton1.Text = "Click here..."
        Me.DdButton1.DockPadding.Left = 1
        Me.DdButton1.DockPadding.Bottom = 1
        Me.DdButton1.DockPadding.Top = 1
        ' Right padding keeps the designer value of 18.
        Me.DdButton1.DockPaddingRightInternal = 1
    End Sub

    Private Sub DdButton1_Notify(ByRef sender As AlterS.DDButton) Handles DdButton1.Notify
        'here we can set the text in the button in whatever way. The form we dropped has a public variable
        'called ValueToSet and here we set the text with that value. The form will set that value upon selection, e.g.
        'during key_down event or mouse click...
        sender.Text = sender.RefToFrmToDrop.ValueToSet
    End Sub

    Private Sub DropDownRODataGrid_Resize(ByVal sender As Object, _
                                          ByVal e As System.EventArgs) _
                                          Handles MyBase.Resize
        'Just to set height to the maximum allowed (that of the button)
        Me.DdButton1.Top = 0
        Me.DdButton1.Left = 0
        ' The button fills the width, and the control's height is then locked to the button's
        ' height.
        Me.DdButton1.Width = Me.Width
        Me.Height = DdButton1.Height
    End Sub

    Private Sub DdButton1_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles DdButton1.Resize
        'So... if the button resizes automatically, also the compound resizes...
        Me.Height = DdButton1.Height
    End Sub


    Private Sub DdButton1_AfterFormResize(ByRef sender As AlterS.DDButton, ByVal DropDirection As Short) Handles DdButton1.AfterFormResize
        'here i only call the beforedropdown event handler
        DdButton1_BeforeDropDown(sender, DropDirection)

    End Sub
    Private Sub DdButton1_BeforeDropDown(ByRef sender As AlterS.DDButton, ByVal DropDirection As Short) Handles DdButton1.BeforeDropDown
        ' The cast relies on InitalizeDDB having set a frmTemplateDataGrid as the form to
        ' drop.
        Dim myForm As frmTemplateDataGrid = CType(sender.RefToFrmToDrop, frmTemplateDataGrid)
        modAux.ChangeGripPosition(myForm.Grip1, DropDirection)
    End Sub
End Class
