Public Class frmTemplateOption

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Public ParentDDButton As AlterS.DDButton
    Public ValueToSet As String

    ''' <summary>
    ''' ValueToSet is stored before Notify is raised because the Notify handler reads it. Without a
    ''' ParentDDButton, a click does nothing.
    ''' </summary>
    Private Sub RadioButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton1.Click, RadioButton4.Click, RadioButton3.Click, RadioButton2.Click
        If Not ParentDDButton Is Nothing Then
            Me.ValueToSet = sender.text
            ParentDDButton.RaiseEventNotify()
            ParentDDButton.HideDroppedForm()
        End If
    End Sub

End Class
