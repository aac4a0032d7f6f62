' Drop-down form listing 25 generated user names per country prefix, with a five-button toolbar
' whose pushed button picks the prefix. Hovering selects the item under the mouse, and a click
' stores that item's text in ValueToSet before asking ParentDDButton to raise Notify and hide this
' form, so the value is in place when the notify handler reads it.
Option Strict Off
Option Explicit On
Partial Public Class frmTemplateToolbar
    Public Sub New()
        MyBase.New
        'This call is required by the Windows Form Designer.
        InitializeComponent
    End Sub

    Public ParentDDButton As AlterS.DDButton
    ''' <summary>
    ''' Slots 1 to 5 hold the prefixes and slot 0 stays unset, so FillList takes 1-based indexes.
    ''' </summary>
    Dim arrPref(5) As String
    Public ValueToSet As String

    Private Sub frmTBPopUp_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        arrPref(1) = "US_"
        arrPref(2) = "UK_"
        arrPref(3) = "CAN_"
        arrPref(4) = "GR_"
        arrPref(5) = "RUS_"


        'Set ListView Mode
        FillList(1)

        ToolBar1.ImageList = ImageList1

        Dim btn As ToolBarButton

        ToolBar1.Buttons.Clear()

        Dim i As Long
        For i = 1 To 5
            btn = New ToolBarButton
            ' Button i gets image i-1, and the click handler turns ImageIndex back into a prefix
            ' slot by adding one.
            btn.ImageIndex = i - 1
            ToolBar1.Buttons.Add(btn)
        Next

        ToolBar1.Buttons(0).Pushed = True
        ListView1.View = View.List
    End Sub
    Private Sub FillList(ByVal index As Integer)

        ListView1.Clear()

        Dim i As Integer

        For i = 1 To 25
            ListView1.Items.Add(arrPref(index) & "user" & i)
        Next



    End Sub
    Private Sub ToolBar1_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar1.ButtonClick

        ' Clicking the button that is already pushed leaves the list as it is.
        If e.Button.Pushed Then
            Exit Sub
        End If
        Dim o As ToolBarButton
        For Each o In ToolBar1.Buttons
            If o.ImageIndex <> e.Button.ImageIndex Then
                If o.Pushed Then
                    o.Pushed = False
                End If
            Else
                o.Pushed = True
                ' For example, the third button (ImageIndex 2) fills CAN_user1 through CAN_user25.
                FillList(o.ImageIndex + 1)
            End If
        Next

    End Sub

    Private Sub ListView1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListView1.MouseMove
        On Error Resume Next
        Dim it As ListViewItem
        it = ListView1.GetItemAt(e.X, e.Y)
        If Not it Is Nothing Then
            it.Selected = True
            it.Focused = True
        End If
    End Sub

    Private Sub ListView1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.Click
        If Not ParentDDButton Is Nothing Then
            On Error Resume Next
            ' With nothing selected, the indexing throws and On Error Resume Next skips the
            ' assignment, so Notify still fires with the previous ValueToSet.
            ValueToSet = ListView1.SelectedItems(0).Text
            ParentDDButton.RaiseEventNotify()
            ParentDDButton.HideDroppedForm()
        End If
    End Sub
End Class
