Public Class AutoComplete

    Private WithEvents txtAutoComplete As System.Windows.Forms.TextBox
    Private PositionToInsert As Integer

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        InitializeDDB()
    End Sub

#Region "( Initialization )"
    ' initialization routines
    Private Sub InitializeDDB()
        ' create the form to be dropped down
        Dim frm As Form = New frmTemplateAutoComplete
        ' specify the kind of the form to be dropped down
        ddbAutoComplete.IsContainer = False
        ' and add it to the control
        ddbAutoComplete.SetFormToDrop(frm)
        ' fill the list of members
        CType(frm, frmTemplateAutoComplete).FillListBox()
    End Sub

    ' sets the text box
    Public Sub SetParentControl(ByVal tb As TextBox)
        ' save it in the local member
        Me.txtAutoComplete = tb
        ' so we can update it and set it as the parent control
        Me.ddbAutoComplete.SetParentControl(tb)
    End Sub
#End Region

    ''' <summary>
    ''' Arrow keys do not raise KeyPress, so list navigation is handled here.
    ''' </summary>
    Private Sub txtAutoComplete_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtAutoComplete.KeyDown
        ' is there a droped down form?
        Dim frm As frmTemplateAutoComplete = ddbAutoComplete.RefToFrmToDrop
        ' if not, just exit
        If frm Is Nothing Then Exit Sub
        ' if it is visible, check whether the key message must reach it
        If (frm.Visible) Then
            Select Case e.KeyValue
                Case 27        ' Escape
                    ddbAutoComplete.HideDroppedForm()

                Case 38, 40    ' Up, Down
                    ddbAutoComplete.SetDroppedFormAsActive()
                    frm.ListBox1.Focus()
                    ' This stops the text box caret from also moving.
                    e.Handled = (True)

            End Select
        End If

    End Sub

    Private Sub txtAutoComplete_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAutoComplete.KeyPress
        Dim KeyValue As Integer
        Dim frm As frmTemplateAutoComplete
        Dim PosAux As POINTAPI
        Dim Hwnd As IntPtr

        ' is there a dropped down form?
        frm = ddbAutoComplete.RefToFrmToDrop
        If frm Is Nothing Then Exit Sub

        ' get the keycode equivalent
        KeyValue = Asc(e.KeyChar)

        ' if it is visible, check whether the key message must reach it
        If frm.Visible Then
            ' now has the form to process this key
            frm.HandleKeyPressInParentControl(KeyValue)
        End If

        ' did the user press Enter?
        If (KeyValue = &HD And frm.Visible) Then
            e.Handled = True
            ' This must be set before the direct call below, or the handler would not write into
            ' the text box.
            frm.DataExchMode = frmTemplateAutoComplete.ExchangeMode.HostReplacesString
            ddbAutoComplete_Notify(Nothing)
            ' and hide the dropped form
            ddbAutoComplete.HideDroppedForm()

            ' test whether the key pressed is the '.' that opens the AutoComplete
            ' if it happens and the AutoComplete is not visible we open it
        ElseIf ((KeyValue = &H2E) And Not (frm.Visible)) Then
            ' KeyPress fires before the period reaches the text, so adding one points just past
            ' it. For example, with the caret at 4 in "obj1", the period lands at index 4 and the
            ' entry goes in at 5.
            PositionToInsert = txtAutoComplete.SelectionStart + 1
            ' the selection is not made by a mouse click
            frm.IsMouseClick = False
            ' always preselect the first item
            frm.ListBox1.SelectedIndex = 0
            GetCaretPos(PosAux)
            Hwnd = txtAutoComplete.Handle
            ' GetCaretPos gives client coordinates, and DropDown expects screen ones.
            ClientToScreen(Hwnd.ToInt32(), PosAux)
            ' The list opens two font sizes below the caret so it does not cover the line being
            ' typed.
            ddbAutoComplete.DropDown(PosAux.x, PosAux.y + 2 * txtAutoComplete.Font.Size, 2 * txtAutoComplete.Font.Size)
        Else
            If frm.Visible Then
                ' While the list is open, other keys go only to it and never into the text box.
                e.Handled = (True)
            End If
        End If
    End Sub

    Private Sub ddbAutoComplete_Notify(ByRef sender As AlterS.DDButton) Handles ddbAutoComplete.Notify
        Dim s1 As String
        Dim s2 As String
        ' is there a droped down form?
        Dim frm As frmTemplateAutoComplete = ddbAutoComplete.RefToFrmToDrop
        ' if not, just exit
        If frm Is Nothing Then Exit Sub

        ' build autocomplete string
        s1 = frm.ListBox1.Items(frm.ListBox1.SelectedIndex)
        s2 = txtAutoComplete.Text

        ' why was AutoComplete form hidden ?
        ' either is the user mode or is programattically
        Select Case frm.DataExchMode
            Case frmTemplateAutoComplete.ExchangeMode.HostReplacesString
                ' Mid is 1-based, so the first part keeps the text up to and including the period.
                ' For example, "obj." with PositionToInsert 4 and entry "Name" gives "obj.Name".
                txtAutoComplete.Text = Mid(s2, 1, PositionToInsert) & s1 & Mid(s2, PositionToInsert + 1, Len(s2) - PositionToInsert)
                txtAutoComplete.SelectionStart = PositionToInsert + Len(s1)   ' set cursor at the end of the selection

            Case frmTemplateAutoComplete.ExchangeMode.HostReadsData
                ' nothing is done

        End Select
    End Sub

    Private Sub AutoComplete_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' align to left, right and center the button
        Me.ddbAutoComplete.Top = 0
        Me.ddbAutoComplete.Left = 0
        ' The control always takes the button's size.
        Me.Height = Me.ddbAutoComplete.Height
        Me.Width = Me.ddbAutoComplete.Width
    End Sub
End Class
