''' <summary>
''' The rules, branches and error paths the jobs rest on.
''' </summary>
Public Class RuleTests
    Inherits MainFormFixture

    ''' <summary>
    ''' This helper resets the box to "obj", puts the caret at the end and types the given text. It
    ''' returns the shared member list so that tests can check what the typing did.
    ''' </summary>
    Private Function DropMembers(ByVal typed As String) As DemoDDB_Csharp.frmTemplateAutoComplete
        Dim box As TextBox = Main.txtAutoComplete
        box.Focus()
        box.Text = "obj"
        box.SelectionStart = 3
        TypeText(box, typed)
        Return Main.AutoComplete1.ddbAutoComplete.RefToFrmToDrop
    End Function

    <Test>
    Public Sub AutoComplete_LetterSearchWrapsPastTheEnd()
        Dim list As DemoDDB_Csharp.frmTemplateAutoComplete = DropMembers(".")
        ' With the last item selected, "a" has to wrap round to the first item starting with A.
        list.ListBox1.SelectedIndex = list.ListBox1.Items.Count - 1
        TypeText(Main.txtAutoComplete, "a")
        Assert.AreEqual("Alignement", list.ListBox1.SelectedItem)
        TypeText(Main.txtAutoComplete, "d")
        ' The first "d" selects the first item starting with D, and the second moves on to the
        ' next one. "DataFormat" is therefore the second D item. Neither letter enters the box.
        TypeText(Main.txtAutoComplete, "d")
        Assert.AreEqual("DataFormat", list.ListBox1.SelectedItem)
        Assert.AreEqual("obj.", Main.txtAutoComplete.Text)
    End Sub

    <Test>
    Public Sub AutoComplete_EscapeClosesTheListAndInsertsNothing()
        Dim list As DemoDDB_Csharp.frmTemplateAutoComplete = DropMembers(".")
        Press(Main.txtAutoComplete, Keys.Escape)
        Assert.IsFalse(list.Visible)
        TypeText(Main.txtAutoComplete, vbCr)
        ' TrimEnd allows for the carriage return landing in the box as text once no list handles
        ' it. No member name may be inserted.
        Assert.AreEqual("obj.", Main.txtAutoComplete.Text.TrimEnd())
    End Sub

    <Test>
    Public Sub AutoComplete_DownMovesIntoTheListAndEnterThereInsertsTheItem()
        Dim list As DemoDDB_Csharp.frmTemplateAutoComplete = DropMembers(".")
        Dim down As New KeyEventArgs(Keys.Down)
        Invoke(Main.txtAutoComplete, "OnKeyDown", down)
        ' Down in the text box while the list is open must be marked handled, so the text box does
        ' not move its own caret.
        Assert.IsTrue(down.Handled)
        list.ListBox1.SelectedIndex = 2
        ' Enter in the list itself inserts the selected item, index 2, just as Enter in the box
        ' does.
        Press(list.ListBox1, Keys.Enter)
        Assert.AreEqual("obj.BackColor", Main.txtAutoComplete.Text)
        Assert.IsFalse(list.Visible)
    End Sub

    <Test>
    Public Sub AutoComplete_AClickInsertsTheItemOnceAndTheNextDotDropsTheListAgain()
        Dim list As DemoDDB_Csharp.frmTemplateAutoComplete = DropMembers(".")
        Dim item As Point = Center(list.ListBox1.GetItemRectangle(5))
        Mouse(list.ListBox1, "OnMouseDown", item)
        list.ListBox1.SelectedIndex = 5
        ' The selection is set between the press and the release, as a real click would change it.
        ' The exact text "obj.DataField" shows the item is inserted once, not on both the press
        ' and the release.
        Mouse(list.ListBox1, "OnMouseUp", item)
        Assert.AreEqual("obj.DataField", Main.txtAutoComplete.Text)
        Assert.IsFalse(list.Visible)
        TypeText(Main.txtAutoComplete, " b.")
        Assert.IsTrue(list.Visible)
        ' A new dot after text that was already inserted must drop the list again, with the first
        ' item selected afresh.
        Assert.AreEqual("Alignement", list.ListBox1.SelectedItem)
        TypeText(Main.txtAutoComplete, vbCr)
        Assert.AreEqual("obj.DataField b.Alignement", Main.txtAutoComplete.Text)
    End Sub

    <Test>
    Public Sub GripTakesTheCornerOfEachDropDirection()
        Dim grip As New AlterS.Grip
        ' Each key combines 1 or 2 with 4 or 8. In this table 2 goes with bottom corners and 1
        ' with top corners, while 8 goes with right corners and 4 with left corners.
        Dim corners As New Dictionary(Of Short, AlterS.GripEnum.GripResizeDirection) From {
            {2 Or 8, AlterS.GripEnum.GripResizeDirection.grdBottomRight},
            {2 Or 4, AlterS.GripEnum.GripResizeDirection.grdBottomLeft},
            {1 Or 4, AlterS.GripEnum.GripResizeDirection.grdTopLeft},
            {1 Or 8, AlterS.GripEnum.GripResizeDirection.grdTopRight}}
        For Each pair As KeyValuePair(Of Short, AlterS.GripEnum.GripResizeDirection) In corners
            modAux.ChangeGripPosition(grip, pair.Key)
            Assert.AreEqual(pair.Value, grip.ResizeDirection, "direction " & pair.Key)
        Next
        ' One grip is reused, so each call must overwrite the last direction. A value of 2 with
        ' neither 4 nor 8 must give the top-right corner.
        modAux.ChangeGripPosition(grip, 2)
        Assert.AreEqual(AlterS.GripEnum.GripResizeDirection.grdTopRight, grip.ResizeDirection, "a direction with no side")
    End Sub

    <Test>
    Public Sub CheckedListSaysNoTopicsAndOneTopic()
        Dim ddb As AlterS.DDButton = Main.DropDownCheckList1.ddbCheckList
        ClickArrow(ddb)
        Dim frm As frmTemplateCheckList = ddb.RefToFrmToDrop
        frm.cmdOK.PerformClick()
        ' No checked items gives the word "No". The text that OK writes starts with a space.
        Assert.AreEqual(" No topics are selected", ddb.Text)
        ' OK hid the form, so the arrow is clicked again before checking one item. One item gives
        ' the singular form.
        ClickArrow(ddb)
        frm.CheckedListBox1.SetItemChecked(4, True)
        frm.cmdOK.PerformClick()
        Assert.AreEqual(" 1 topic is selected", ddb.Text)
    End Sub

    <Test>
    Public Sub TreeExpandAndCollapsePickNothing()
        ' The second tree control is used because its text box starts empty.
        Dim dd As DropDownTreeView_Editable = Main.DropDownTreeView_Editable2
        Dim tree As frmTemplateTreeView = dd.ddbTVW.RefToFrmToDrop
        ClickArrow(dd.ddbTVW)
        Dim germany As TreeNode = tree.tvw.Nodes(2)
        germany.Expand()
        ' Mouse-ups that follow an expand or a collapse, with no move over the node first, must
        ' pick nothing and leave the tree open.
        Mouse(tree.tvw, "OnMouseUp", Center(germany.Bounds))
        germany.Collapse()
        Mouse(tree.tvw, "OnMouseUp", Center(germany.Bounds))
        Assert.AreEqual("", dd.txtTVW.Text)
        Assert.IsTrue(tree.Visible)
        Mouse(tree.tvw, "OnMouseMove", Center(germany.Bounds), MouseButtons.None)
        Mouse(tree.tvw, "OnMouseUp", Center(germany.Bounds))
        Assert.AreEqual("Germany", dd.txtTVW.Text)
    End Sub

    <Test>
    Public Sub TreeEnterOnANodePaintsThePathInTheTextBox()
        Dim dd As DropDownTreeView_Editable = Main.DropDownTreeView_Editable2
        Dim tree As frmTemplateTreeView = dd.ddbTVW.RefToFrmToDrop
        Dim wndProc As MethodInfo = GetType(Control).GetMethod("WndProc", BindingFlags.Instance Or BindingFlags.NonPublic)
        Press(dd.txtTVW, Keys.Down)
        tree.tvw.SelectedNode = tree.tvw.Nodes(2)
        ' The key-down message with 13, the value of Keys.Enter, goes straight to the tree's
        ' window procedure and skips the OnKeyDown path that Press uses.
        wndProc.Invoke(tree.tvw, New Object() {Message.Create(tree.tvw.Handle, &H100, New IntPtr(13), IntPtr.Zero)})
        Assert.AreEqual("Germany", dd.txtTVW.Text)
        ' Under Mono the paint message that follows the Enter key still carries its 13.
        wndProc.Invoke(dd.txtTVW, New Object() {Message.Create(dd.txtTVW.Handle, &HF, New IntPtr(13), IntPtr.Zero)})
        Dim box As Rectangle = dd.txtTVW.RectangleToScreen(dd.txtTVW.ClientRectangle)
        Dim painted As Integer = 0
        Using shot As New Bitmap(box.Width, box.Height), g As Graphics = Graphics.FromImage(shot)
            g.CopyFromScreen(box.Location, Point.Empty, box.Size)
            For x As Integer = 0 To box.Width - 1
                ' A column counts as painted if any pixel in it differs from the text box's
                ' background colour.
                If Enumerable.Range(0, box.Height).Any(Function(y) shot.GetPixel(x, y).ToArgb() <> dd.txtTVW.BackColor.ToArgb()) Then painted += 1
            Next
        End Using
        ' A caret alone would change only a column or so. More than 10 painted columns means the
        ' path text itself was drawn.
        Assert.That(painted, Iz.GreaterThan(10), "columns painted besides the caret")
    End Sub

    <Test>
    Public Sub TreeUpOnTheFirstNodeGivesFocusBackToTheTextBox()
        Dim dd As DropDownTreeView_Editable = Main.DropDownTreeView_Editable1
        Dim tree As frmTemplateTreeView = dd.ddbTVW.RefToFrmToDrop
        Press(dd.txtTVW, Keys.Down)
        ' The second Down is sent while the tree is already dropped.
        Press(dd.txtTVW, Keys.Down)
        tree.tvw.SelectedNode = tree.tvw.Nodes(0)
        Dim up As New KeyEventArgs(Keys.Up)
        Invoke(tree.tvw, "OnKeyDown", up)
        ' Up on the first node must be handled and must hand focus back to the text box.
        Assert.IsTrue(up.Handled)
        Assert.IsTrue(dd.txtTVW.Focused)
    End Sub

    <Test>
    Public Sub CsharpSmartListClickWithNothingSelectedAfterARefillPicksNothing()
        Dim sl As New DemoDDB_Csharp.DropDown_Smart_List.DropDownSmartList()
        ' The C# smart list is added to TabPage2 so that it has a parent and is shown before its
        ' arrow is clicked.
        Main.TabPage2.Controls.Add(sl)
        ClickArrow(sl.ddbSmartList)
        Dim frm As DemoDDB_Csharp.frmTemplateSmartList = sl.ddbSmartList.RefToFrmToDrop
        ' Unchecking Events refills the list and leaves no item selected, which the next assertion
        ' confirms.
        frm.chkEvents.Checked = False
        Assert.AreEqual(0, frm.ListView1.SelectedItems.Count)
        ' A press near the bottom of the list, with nothing selected, must keep the default button
        ' text and leave the form open.
        Mouse(frm.ListView1, "OnMouseDown", New Point(15, frm.ListView1.ClientSize.Height - 2))
        Assert.AreEqual("Click here...", sl.ddbSmartList.Text)
        Assert.IsTrue(frm.Visible)
    End Sub

    <Test>
    Public Sub ToolbarButtonsSwitchTheCountry()
        Dim tl As DropDownListWithToolbar = Main.DropDownListWithToolbar1
        ClickArrow(tl.ddbListTB)
        Dim frm As frmTemplateToolbar = tl.ddbListTB.RefToFrmToDrop
        Dim prefixes() As String = {"US_", "UK_", "CAN_", "GR_", "RUS_"}
        ' Buttons are clicked from 4 down to 0, so each click switches away from the previous
        ' country and the last one returns to the starting US list.
        For i As Integer = 4 To 0 Step -1
            Invoke(frm.ToolBar1, "OnButtonClick", New ToolBarButtonClickEventArgs(frm.ToolBar1.Buttons(i)))
            Assert.AreEqual(prefixes(i) & "user1", frm.ListView1.Items(0).Text)
            Assert.AreEqual(prefixes(i) & "user25", frm.ListView1.Items(24).Text)
            ' Exactly one toolbar button may be shown pushed after each switch.
            Assert.AreEqual(1, frm.ToolBar1.Buttons.Cast(Of ToolBarButton)().Count(Function(b) b.Pushed))
        Next
    End Sub

End Class
