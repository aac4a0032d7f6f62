' Drop-down form of three list boxes that reports a choice back to its owning button. Hovering
' selects the item under the mouse. A click or Enter stores the item's text and the list's Tag in
' the public fields, raises the button's Notify and hides the form, while Escape only hides it.
' Nothing is reported while ParentDDButton is unset.
Option Explicit On 

Imports AlterS

Public Class frmTemplateTab
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Public ParentDDButton As AlterS.DDButton
    Public TextToSet As String
    Public ObjType As Integer

    Private Sub ListBox_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListBox2.MouseMove, ListBox1.MouseMove, ListBox3.MouseMove
        Dim oListbox As System.Windows.Forms.ListBox = sender
        Dim iIndex As Integer
        iIndex = oListbox.IndexFromPoint(e.X, e.Y)
        ' IndexFromPoint gives a negative value when the mouse is over no item, which leaves the
        ' selection unchanged.
        If iIndex >= 0 And iIndex <= oListbox.Items.Count Then
            oListbox.SelectedIndex = iIndex
        End If
        sender.Focus()
    End Sub


    Private Sub ListBox_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox2.Click, ListBox1.Click, ListBox3.Click
        SetValue(sender)
    End Sub

    Private Sub ListBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ListBox2.KeyDown, ListBox1.KeyDown, ListBox3.KeyDown
        If e.KeyCode = Keys.Enter Then
            SetValue(sender)
        End If
        If e.KeyCode = Keys.Escape Then
            If Not ParentDDButton Is Nothing Then
                ParentDDButton.HideDroppedForm()
            End If
        End If
    End Sub

    Private Sub SetValue(ByRef sender As Object)
        ' With no item selected yet (Enter, or a click on blank space) there is nothing to set.
        If Not ParentDDButton Is Nothing AndAlso Not sender.SelectedItem Is Nothing Then
            TextToSet = sender.SelectedItem.ToString
            ObjType = sender.tag
            ' The fields are filled before raising Notify because the handler reads them back from
            ' this form.
            ParentDDButton.RaiseEventNotify()
            ParentDDButton.HideDroppedForm()
        End If
    End Sub

End Class
