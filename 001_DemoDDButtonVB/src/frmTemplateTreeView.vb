Option Strict On
Option Explicit On 
''' <summary>
''' Drop-down content: the chosen node's path is left in ValueToSet, and the owning DDButton is told
''' through RaiseEventNotify.
''' </summary>
Public Class frmTemplateTreeView

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        InitParams()
    End Sub

    Public ParentDDButton As AlterS.DDButton
    Public ValueToSet As String 'when TV expands, do not return to the DDButton
    Public SupressDataExch As Boolean ' so... flag it when collapsed.

    '////////////////////////////////////////////////////////////////////////////////////
    'Exposes all params here, so that it is easier to change them or play whith them===
    '///-----------------------------------------
    Private Sub InitParams()
        Grip1.SetObjectToResize((Me))
        ' Nodes(0) throws on an empty tree, so InitParams must stay after InitializeComponent,
        ' which adds the nodes.
        tvw.Nodes( _
                0).EnsureVisible() 'ensure the first item is visible when droping the treeview
        tvw.BorderStyle = BorderStyle.FixedSingle

        SupressDataExch = False

    End Sub
    '\\------------------------------------
    Private Sub frmTemplateTreeView_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' Keeps the form at least 10 by 10 while the grip drags it; a drag to 4 wide snaps back to
        ' 10.
        If Me.Width <= 10 Then Me.Width = 10
        If Me.Height <= 10 Then Me.Height = 10
        tvw.Focus()
    End Sub

    Private Sub tvw_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tvw.MouseUp
        Dim Pnt As Point
        Pnt = New Point
        Pnt.X = e.X : Pnt.Y = e.Y
        If tvw.GetNodeAt(Pnt) Is Nothing = True Then Exit Sub 'outside of nodes...
        ' Any expand or collapse sets the flag, so the mouse-up from a plus or minus click is
        ' swallowed instead of picking a value. It is cleared here, or by a key-up.
        If SupressDataExch = True Then : SupressDataExch = False : Exit Sub : End If
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            If Me.ParentDDButton Is Nothing = False Then
                ' MouseMove keeps SelectedNode under the pointer, so this is the clicked node;
                ' FullPath gives e.g. Germany\Berlin.
                Me.ValueToSet = Me.tvw.SelectedNode.FullPath
                ' Re-enabled by the owner's BeforeDropDown handler before the next drop.
                Me.Enabled = False
                Me.ParentDDButton.RaiseEventNotify()
                Me.ParentDDButton.HideDroppedForm()
            End If
        End If
    End Sub

    Private Sub tvw_BeforeCollapse(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewCancelEventArgs) Handles tvw.BeforeCollapse
        SupressDataExch = True
    End Sub

    Private Sub tvw_BeforeExpand(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewCancelEventArgs) Handles tvw.BeforeExpand
        SupressDataExch = True
    End Sub

    Private Sub tvw_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tvw.KeyUp
        ' An expand or collapse by the keyboard has no mouse-up to swallow.
        SupressDataExch = False
    End Sub
    Private Sub tvw_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tvw.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                If Me.ParentDDButton Is Nothing Then
                Else
                    Me.ValueToSet = Me.tvw.SelectedNode.FullPath
                    Me.ParentDDButton.RaiseEventNotify()
                    Me.ParentDDButton.HideDroppedForm()
                End If
                e.Handled = True
            Case Keys.Escape
                If Me.ParentDDButton Is Nothing Then
                Else
                    Me.ParentDDButton.HideDroppedForm()
                End If
                e.Handled = True
        End Select
        If e.KeyCode = Keys.Up Then
            ' Up on the first root node hands focus back through the DDButton, so the keyboard can
            ' leave the list upward.
            If Me.tvw.SelectedNode.Parent Is Nothing And Me.tvw.SelectedNode.Index = 0 Then
                If Me.ParentDDButton Is Nothing Then
                Else
                    Me.ParentDDButton.ReturnFocusToParentControl()
                End If
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub tvw_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tvw.MouseMove
        Dim par As TreeNode
        Dim Pnt As Point
        Pnt = New Point
        Pnt.X = e.X : Pnt.Y = e.Y
        par = Me.tvw.GetNodeAt(Pnt)
        If par Is Nothing Then Exit Sub
        Me.tvw.SelectedNode = par
    End Sub

End Class
