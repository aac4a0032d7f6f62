Option Strict On
Option Explicit On 

''' <summary>
''' Text box hosted inside the DDButton; the control's own height always follows the button's.
''' </summary>
Public Class DropDownTreeView_Editable

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        InitializeDDB()
    End Sub

#Region " Initialize Everything "
    Private Sub InitializeDDB()
        Dim frm As Form

        'set the formdrop that will pop below the button
        frm = New frmTemplateTreeView 'creates a new instance of the form
        ddbTVW.SetFormToDrop((frm))

        'Set the control to be activated when the drop down form hides
        '(note : that's automatic if the control is focusable (ex: textbox)
        '       the focus is **realy** on the button when droping down.
        'so... to give the focus to the Text in the property Text, simply call
        '       this method and set the control's reference to return focus when the drop down hides
        '(if the control can't get the focus (ex: labels) no need to call this methode
        ddbTVW.SetObjectToReturnFocus((txtTVW))

        'inform the DDB instance to sets the focus to the frmToDrop before hiding.
        '(default = false). Otherwise, focus will be send to the new active control behind (ex Form)
        ddbTVW.IsFormActiveAfterDrop = True

        'Adds these lines, in order to handle the ddbTVW.resize event:
        'Note:
        'By Default on a Windows Form, the DDButton ####### AutoSize property = TRUE ##########
        ddbTVW.AutoSize = True

        'NOTE: USER CONTROL DOES NOT SUPPORT AutoSize PROPERTY AND EVENT
        'USE THE DDButton RESIZE EVENT INSTEAD.
        '--+4/09/03, If you use a USERCONTROL,
        '   you can have problem with the DDBUTTON resulting to an invisible button
        '   if the Property AutoSize is left TRUE (AutoSize=true -> Size = min (0,0))
    End Sub
#End Region

#Region "Handles text Box nav keys. Dont forget to look at next pass of text key Handler"
    Private Sub txtTVW_parent_KeyDown_Handler(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTVW.KeyDown
        Dim auxfrm As frmTemplateTreeView
        'key is passed to its parent, thus one recall the parent DDB instance
        auxfrm = CType(ddbTVW.RefToFrmToDrop, frmTemplateTreeView)
        If auxfrm Is Nothing = True Then Return
        Select Case e.KeyCode
            ' Down opens the list when closed and moves focus into it when open; Enter toggles it
            ' and is marked handled.
            Case Keys.Down
                If auxfrm.Visible = False Then
                    Me.ddbTVW.DropDown(0, 0, 0)
                Else
                    ddbTVW.SetDroppedFormAsActive()
                End If
            Case Keys.Enter
                If auxfrm.Visible = False Then
                    Me.ddbTVW.DropDown(0, 0, 0)
                Else
                    ddbTVW.HideDroppedForm()
                End If
                e.Handled = True
        End Select
    End Sub
#End Region

#Region "Common to both this handling, versus The Return Focus handling(upTriangle key)"
    ''' <summary>
    ''' Raised by the tree form after it sets ValueToSet, so the text becomes e.g. Australia\Sydney.
    ''' </summary>
    Private Sub ddbTVW_Notify(ByRef sender As AlterS.DDButton) Handles ddbTVW.Notify
        Dim FrmDrp As frmTemplateTreeView
        'NOT mandatory, but gives an example or select and get data back from the Form To Drop
        '1) get a new (but local) reference to the form to drop
        FrmDrp = CType(sender.RefToFrmToDrop, frmTemplateTreeView)
        '2) use it...
        txtTVW.Text = FrmDrp.ValueToSet
    End Sub

    Private Sub ddbTVW_BeforeDropDown(ByRef sender As AlterS.DDButton, ByVal DropDirection As Short) Handles ddbTVW.BeforeDropDown
        Dim FrmDrp As frmTemplateTreeView
        'NOT mandatory, but gives an example or select and get data back from the Form To Drop
        '1) get a new (but local) reference to the form to drop
        FrmDrp = CType(sender.RefToFrmToDrop, frmTemplateTreeView)
        ChangeGripPosition(FrmDrp.Grip1, DropDirection)
        ' Undoes the disable done on a mouse pick; a disabled form would ignore input when
        ' reopened.
        FrmDrp.Enabled = True
    End Sub

    Private Sub ddbTVW_AfterFormResize(ByRef sender As AlterS.DDButton, ByVal DropDirection As Short) Handles ddbTVW.AfterFormResize
        ' Reuses the drop steps, so the grip is repositioned and the form re-enabled after every
        ' resize.
        Call ddbTVW_BeforeDropDown(sender, DropDirection)
    End Sub

    Private Sub ddbTVW_AfterHide(ByRef sender As AlterS.DDButton) Handles ddbTVW.AfterHide
        sender.ReturnFocusToParentControl()

        'In order to allow 2 way keyboard navigation, see also the texbox KeyDown event Handler
        'Note, you could also set focus on something else on the parent Form
    End Sub

    Private Sub ddbTVW_OnThemeChanged(ByRef sender As AlterS.DDButton, ByVal IsClassicalStyle As Boolean) Handles ddbTVW.OnThemeChanged
        ' Classic style lets the text box fill the button; otherwise it sits at 3,3 and 20 pixels
        ' narrower, e.g. InternalWidth 224 gives 204.
        If IsClassicalStyle = True Then
            txtTVW.Dock = DockStyle.Fill
        Else
            txtTVW.Dock = DockStyle.None
            txtTVW.Width = ddbTVW.InternalWidth - 20
            txtTVW.Top = 3
            txtTVW.Left = 3
        End If
    End Sub
#End Region

#Region "For REsizing"
    Private Sub DropDownTreeView_Editable_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        'the following values (0,0) for the ddb are to be expected
        '/---
        ddbTVW.Top = 0
        ' Pinning the button at the origin with matching width keeps it covering the control;
        ' height is then forced to the button's, so a 260 by 64 design ends button-high.
        ddbTVW.Left = 0
        '\\---
        ddbTVW.Width = Me.Width
        Me.Height = ddbTVW.Height
    End Sub

    Private Sub ddbTVW_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddbTVW.Resize
        ' Follows the button's AutoSize changes, since the user control does not size itself.
        Me.Height = ddbTVW.Height
    End Sub
#End Region

End Class
