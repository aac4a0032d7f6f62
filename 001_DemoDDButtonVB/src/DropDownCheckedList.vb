Option Explicit On 

Imports AlterS.DDBEnum

''' <summary>
''' Wraps one DDButton that drops a frmTemplateCheckList; the control's height always follows the
''' button's.
''' </summary>
Public Class DropDownCheckedList
    Inherits System.Windows.Forms.UserControl

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        Call InitalizeDDB()

    End Sub

#Region " Code added for demonstration "

    ' Code below is added for demonstration purposes and is not 
    ' required for DDButton to work

    Private Sub InitalizeDDB()
        Dim frmToDrop As Form
        ' These run after InitializeComponent, so they override the designer values for the same
        ' properties.
        With ddbCheckList
            'Set form to show
            frmToDrop = New frmTemplateCheckList()
            .Left = 0
            .Top = 0
            ' One form instance is created per control.
            .SetFormToDrop(frmToDrop)
            .AdjustWidthOfDroppedForm = AlterS.DDBEnum.ddbAdjustWidth.ddbAutoWidth
            .IsFormActiveAfterDrop = True
            .EnableDrawText = True
            .AllowFocusAndProcessKeyMessages = True
            .DockPaddingRightInternal = 2
            .AutoSize = True
            .Text = "Click here..."

        End With

        frmToDrop.Hide()  'Not really needed just to make sure

    End Sub

    Private Sub ddbCheckList_Notify(ByRef sender As AlterS.DDButton) Handles ddbCheckList.Notify
        Dim frmTypeCheckList As frmTemplateCheckList
        ' The cast holds only while the dropped form is the frmTemplateCheckList set above.
        frmTypeCheckList = ddbCheckList.RefToFrmToDrop
        ' ValueToSet is a count as text; "0" and "1" get their own wording, "5" gives " 5 topics
        ' are selected".
        Select Case frmTypeCheckList.ValueToSet
            Case "0"
                ddbCheckList.Text = " No topics are selected"
            Case "1"
                ddbCheckList.Text = " 1 topic is selected"
            Case Else
                ddbCheckList.Text = " " + frmTypeCheckList.ValueToSet + " topics are selected"
        End Select
    End Sub

    ''' <summary>
    ''' Width goes to the button and height is taken back from it.
    ''' </summary>
    Private Sub DropDownCheckList_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ddbCheckList.Width = Me.Width
        Me.Height = ddbCheckList.Height
    End Sub

    Private Sub ddbCheckList_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddbCheckList.Resize
        Me.Height = ddbCheckList.Height
    End Sub

#End Region
End Class
