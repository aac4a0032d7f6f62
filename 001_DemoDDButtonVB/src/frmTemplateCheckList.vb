' Provides a drop-down checklist form that reports how many items are checked. When OK is clicked,
' it stores the count as text in ValueToSet. It then raises Notify on its parent button, where the
' host reads ValueToSet, and closes the drop-down. The list gets focus whenever the form is
' activated or clicked.
Option Explicit On 

Imports AlterS.DDBEnum

Public Class frmTemplateCheckList
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Without a parent button, clicking OK does nothing.
    ''' </summary>
    Public ParentDDButton As AlterS.DDButton
    Public ValueToSet As String

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#Region " Code added for demonstration "

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click

        If Not ParentDDButton Is Nothing Then

            ValueToSet = CStr(0)

            ' ValueToSet has to be set before RaiseEventNotify, because the Notify handler reads
            ' it right away to build the button text.
            ValueToSet = CStr(Me.CheckedListBox1.CheckedIndices.Count)
            ParentDDButton.RaiseEventNotify()
            ' The form is hidden only after the notify, so the button text is updated before the
            ' drop-down closes.
            ParentDDButton.HideDroppedForm()


        End If
    End Sub

    Private Sub frmTemplateCheckList_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        With Me.Grip1
            ' The grip resizes this form itself, not just the list.
            .SetObjectToResize(Me)
        End With
        With CheckedListBox1
            ' The items are added each time Load runs, and the list starts with nothing checked.
            .Items.Add("MSDN, Books and Periodicals")
            .Items.Add("MSDN, Knowledge Base")
            .Items.Add("MSDN, Office Development")
            .Items.Add("MSDN, Technical Articles and Backgrounders")
            .Items.Add("Platform SDK, COM and ActiveX Object Services")
            .Items.Add("Platform SDK, Database and Messaging Services")
            .Items.Add("Platform SDK, Graphics and Multimedia Services")
            .Items.Add("Platform SDK, Iternet/Intranet/Extranet Services")
            .Items.Add("Platform SDK, Networking and Distributed Services")
            .Items.Add("Platform SDK, Reference")
            .Items.Add("Platform SDK, Setup and Systems Management")
            .Items.Add("Platform SDK, User Interface Services")
            .Items.Add("Platform SDK, Windows Base Services")
            .Items.Add("Platform SDK, Windows Programming Guidelines")
            .Items.Add("Repository 2.0 Documentation")
            .Items.Add("Visual Basic Documentation")
            .Items.Add("Visual C++ Documentation")

        End With


    End Sub

#End Region
  
    Private Sub CheckedListBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CheckedListBox1.MouseDown
        ' Pressing the mouse on the list gives it focus so that keyboard input goes to the list.
        CheckedListBox1.Focus()

    End Sub

    Private Sub frmTemplateCheckList_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' The list is focused each time the form is activated so that keystrokes go straight to
        ' it.
        CheckedListBox1.Focus()

    End Sub

End Class
