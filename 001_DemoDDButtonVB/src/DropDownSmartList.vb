Option Explicit On 

Public Class DropDownSmartList

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        InitializeDDB()
    End Sub

    Private Sub InitializeDDB()
        Dim formToDrop As New frmTemplateSmartList
        'SmartList
        Me.ddbSmartList.AllowFocusAndProcessKeyMessages = True
        Me.ddbSmartList.SetFormToDrop(formToDrop)
        ddbSmartList.SetObjectToReturnFocus(ddbSmartList)
        ' With focus on object hosted by dropped form you have to set to true only IsFormActiveAfterDrop property 
        'because focus is given to form and objects on form get focus according form ActiveControl and tab order of controls on form.
        ddbSmartList.IsFormActiveAfterDrop = True
        ddbSmartList.Text = "Click here..."
        ddbSmartList.EnableDrawText = True
        ddbSmartList.Top = 0
        ddbSmartList.Left = 0
        picSmartList.Height = 16
        picSmartList.Width = 16
        picSmartList.Top = ddbSmartList.Height \ 2 - 8
        ' With the icon at Left 2 and 16 wide, this gives 20, so the drawn text starts two pixels
        ' right of the icon.
        ddbSmartList.DockPadding.Left = picSmartList.Left + picSmartList.Width + 2
        ddbSmartList.DockPadding.Top = 1
        ddbSmartList.DockPadding.Bottom = 1
    End Sub


    ''' <summary>
    ''' The button spans the control's width, and the control takes the button's height.
    ''' </summary>
    Private Sub DropDownSmartList_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ddbSmartList.Width = Me.Width
        Me.Height = ddbSmartList.Height
    End Sub

#Region "ddbSmartList"

    ''' <summary>
    ''' This reads the choice from the dropped form, so that form must be a frmTemplateSmartList
    ''' whose Type selects an image in its ImageList1.
    ''' </summary>
    Private Sub ddbSmartList_Notify(ByRef sender As AlterS.DDButton) Handles ddbSmartList.Notify
        With CType(ddbSmartList.RefToFrmToDrop, frmTemplateSmartList)
            ddbSmartList.Text = .ValueToSet
            picSmartList.Image = .ImageList1.Images(.Type)
        End With
    End Sub

    Private Sub ddbSmartList_BeforeDropDown(ByRef sender As AlterS.DDButton, ByVal DropDirection As Short) Handles ddbSmartList.BeforeDropDown
        ' ListView1 is enabled before every drop, whatever state the previous drop left it in.
        CType(ddbSmartList.RefToFrmToDrop, frmTemplateSmartList).ListView1.Enabled = True
    End Sub

    Private Sub ddbSmartList_OnThemeChanged(ByRef sender As AlterS.DDButton, ByVal IsClassicalStyle As Boolean) Handles ddbSmartList.OnThemeChanged
        If IsClassicalStyle Then
            picSmartList.Top = 1
        Else
            picSmartList.Top = 3
        End If
    End Sub

    Private Sub ddbSmartList_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddbSmartList.Resize
        Me.Height = ddbSmartList.Height
    End Sub

#End Region

End Class
