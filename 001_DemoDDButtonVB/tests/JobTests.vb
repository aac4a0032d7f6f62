''' <summary>
''' One test a job of the program, each driven through frmMain's own controls.
''' </summary>
Public Class JobTests
    Inherits MainFormFixture

    ''' <summary>
    ''' Checks that the main form is centred on the primary screen's working area and has two tabs.
    ''' It then walks every control under TabPage2 and checks each visible DDButton.
    ''' </summary>
    <Test>
    Public Sub J0_MainFormOpensCentredWithTwoTabsAndEveryDropDownLaidOut()
        Dim area As Rectangle = Screen.PrimaryScreen.WorkingArea
        Assert.AreEqual("ZaldaVik DDButton Demo", Main.Text)
        ' The expected Left uses integer division. For example, a working width of 1920 and a form
        ' width of 800 give 960 - 400 = 560. Within(1) allows for rounding on odd widths.
        Assert.That(Main.Left, Iz.EqualTo(area.Width \ 2 - Main.Width \ 2).Within(1))
        Assert.That(Main.Top, Iz.EqualTo(area.Height \ 2 - Main.Height \ 2).Within(1))
        Assert.AreEqual(2, Main.TabControl1.TabPages.Count)
        Assert.IsTrue(Main.TabPage1.Controls.Contains(Main.ComboBox1))
        Dim buttons As Integer = 0
        ' The walk starts from TabPage2 alone, so buttons on the first tab are never counted. It
        ' uses an explicit stack, and each control's children are pushed before its own type
        ' check. That lets buttons nested inside user controls be reached.
        Dim pending As New Stack(Of Control)(New Control() {Main.TabPage2})
        While pending.Count > 0
            Dim c As Control = pending.Pop()
            For Each child As Control In c.Controls
                pending.Push(child)
            Next
            ' Hidden buttons are skipped, so the count of 11 covers only visible ones. Each of
            ' them must have a window handle, must fit inside its parent's client width, and must
            ' already have a form to drop.
            If TypeOf c Is AlterS.DDButton AndAlso c.Visible Then
                buttons += 1
                Assert.IsTrue(c.IsHandleCreated, c.Name)
                Assert.That(c.Right, Iz.LessThanOrEqualTo(c.Parent.ClientSize.Width), c.Name & " sticks out of its parent")
                Assert.IsNotNull(CType(c, AlterS.DDButton).RefToFrmToDrop, c.Name)
            End If
        End While
        Assert.AreEqual(11, buttons)
    End Sub

    <Test>
    Public Sub J1_DotDropsTheMembersAtTheCaretAndALetterAndEnterInsertOne()
        Dim box As TextBox = Main.txtAutoComplete
        ' The list form is taken from the drop-down button before typing, because the same form
        ' instance is shown and hidden on every drop.
        Dim list As DemoDDB_Csharp.frmTemplateAutoComplete = Main.AutoComplete1.ddbAutoComplete.RefToFrmToDrop
        box.Focus()
        box.Text = "obj"
        ' The caret goes after "obj" because TypeText inserts through SelectedText at the caret.
        box.SelectionStart = 3
        TypeText(box, ".")
        Assert.IsTrue(list.Visible)
        Assert.AreEqual(0, list.ListBox1.SelectedIndex)
        Dim boxOnScreen As Rectangle = box.RectangleToScreen(box.ClientRectangle)
        ' The list must appear to the right of and below the box's top-left corner on screen, not
        ' over the box's origin.
        Assert.That(list.Left, Iz.GreaterThan(boxOnScreen.Left))
        Assert.That(list.Top, Iz.GreaterThan(boxOnScreen.Top))
        ' While the list is open, a letter only moves the selection. The final text "obj.Width"
        ' shows that the "w" never stayed in the box. The caret at 9 is the end of that
        ' 9-character text.
        TypeText(box, "w")
        Assert.AreEqual("Width", list.ListBox1.SelectedItem)
        TypeText(box, vbCr)
        Assert.AreEqual("obj.Width", box.Text)
        Assert.AreEqual(9, box.SelectionStart)
        Assert.IsFalse(list.Visible)
    End Sub

    <Test>
    Public Sub J2_AdvancedDropsTheCheckBoxesAndASecondClickOrOkHidesThem()
        ' The Advanced button toggles its form: the first click shows it, the second hides it, and
        ' a third shows it again. After that, the form's own Button1 must hide it too.
        Main.cmdAdv.PerformClick()
        Dim frm As DemoDDB_Csharp.frmTemplateCheckBoxes = Main.ddbAdv.RefToFrmToDrop
        Assert.IsTrue(frm.Visible)
        Main.cmdAdv.PerformClick()
        Assert.IsFalse(frm.Visible)
        Main.cmdAdv.PerformClick()
        frm.Button1.PerformClick()
        Assert.IsFalse(frm.Visible)
    End Sub

    <Test>
    Public Sub J3_TreeDropsOnDownAndPutsThePickedPathInTheTextBox()
        Dim dd As DropDownTreeView_Editable = Main.DropDownTreeView_Editable1
        Dim tree As frmTemplateTreeView = dd.ddbTVW.RefToFrmToDrop
        ' Down in the text box drops the tree without any click on the arrow.
        Press(dd.txtTVW, Keys.Down)
        Assert.IsTrue(tree.Visible)
        tree.tvw.Nodes(1).Expand()
        Dim sydney As TreeNode = tree.tvw.Nodes(1).Nodes(2)
        ' This mouse-up on Australia comes with no mouse move before it. Only the move and
        ' mouse-up on Sydney that follow are expected to set the text, as
        ' TreeExpandAndCollapsePickNothing shows.
        Mouse(tree.tvw, "OnMouseUp", Center(tree.tvw.Nodes(1).Bounds))
        Mouse(tree.tvw, "OnMouseMove", Center(sydney.Bounds), MouseButtons.None)
        Mouse(tree.tvw, "OnMouseUp", Center(sydney.Bounds))
        ' The picked node is written as its path, with a backslash between the parent and the
        ' child.
        Assert.AreEqual("Australia\Sydney", dd.txtTVW.Text)
        Assert.IsFalse(tree.Visible)
        Press(dd.txtTVW, Keys.Enter)
        tree.tvw.SelectedNode = tree.tvw.Nodes(2)
        ' Enter in the tree picks the selected top-level node and replaces the earlier path with
        ' just its name.
        Press(tree.tvw, Keys.Enter)
        Assert.AreEqual("Germany", dd.txtTVW.Text)
        ' A drop opened from the arrow must close on Escape pressed in the tree.
        ClickArrow(dd.ddbTVW)
        Press(tree.tvw, Keys.Escape)
        Assert.IsFalse(tree.Visible)
    End Sub

    <Test>
    Public Sub J3_TreeGripSitsInTheCornerOfTheDropAndResizesTheList()
        Dim dd As DropDownTreeView_Editable = Main.DropDownTreeView_Editable1
        Dim tree As frmTemplateTreeView = dd.ddbTVW.RefToFrmToDrop
        ClickArrow(dd.ddbTVW)
        ' Bound on the right and dropped below, the list extends to the left: the grip takes the bottom-left corner.
        Assert.AreEqual(AlterS.GripEnum.GripResizeDirection.grdBottomLeft, tree.Grip1.ResizeDirection)
        ' The grip must sit in the left half and the lower half of the dropped form's client area.
        Assert.That(tree.Grip1.Left, Iz.LessThan(tree.ClientSize.Width \ 2))
        Assert.That(tree.Grip1.Top, Iz.GreaterThan(tree.ClientSize.Height \ 2))
        Dim before As Rectangle = tree.Bounds
        ' The real cursor is moved along with the event coordinates, so both describe the same
        ' drag of 30 left and 40 down.
        Cursor.Position = tree.Grip1.PointToScreen(New Point(4, 4))
        Mouse(tree.Grip1, "OnMouseDown", New Point(4, 4))
        Cursor.Position = Cursor.Position + New Size(-30, 40)
        ' (-26, 44) is the grip-relative start point (4, 4) shifted by (-30, +40).
        Mouse(tree.Grip1, "OnMouseMove", New Point(-26, 44))
        Mouse(tree.Grip1, "OnMouseUp", New Point(-26, 44))
        ' Dragging the bottom-left grip left and down grows the form by 30 in width and 40 in
        ' height while its right edge stays fixed.
        Assert.AreEqual(before.Right, tree.Right)
        Assert.AreEqual(before.Width + 30, tree.Width)
        Assert.AreEqual(before.Height + 40, tree.Height)
    End Sub

    <Test>
    Public Sub J4_OptionThreePutsItsTextInTheBox()
        Dim opt As DropDownOptionButtons = Main.DropDownOptionButtons1
        ClickArrow(opt.ddbOption)
        Dim frm As frmTemplateOption = opt.ddbOption.RefToFrmToDrop
        Assert.IsTrue(frm.Visible)
        ' Picking the third radio button must write its caption into the text box and close the
        ' form.
        frm.RadioButton3.PerformClick()
        Assert.AreEqual("Option 3", opt.txtOption.Text)
        Assert.IsFalse(frm.Visible)
    End Sub

    <Test>
    Public Sub J5_MovingEitherSliderShowsItsValueWhileTheFormIsOpen()
        Dim tb As DropDownTrackBars = Main.DropDownTrackBars1
        ClickArrow(tb.ddb2TrackBars)
        Dim frm As frmTemplate2TrackBar = tb.ddb2TrackBars.RefToFrmToDrop
        ' Setting Value from code does not raise the TrackBar's Scroll event, so OnScroll is
        ' invoked by hand to run the handler.
        frm.TrackBar1.Value = 44
        Invoke(frm.TrackBar1, "OnScroll", EventArgs.Empty)
        ' Each slider writes its value followed by " %" into its own text box. The form stays
        ' open, unlike the pick-and-close drops.
        Assert.AreEqual("44 %", tb.txtTB1.Text)
        frm.TrackBar2.Value = 7
        Invoke(frm.TrackBar2, "OnScroll", EventArgs.Empty)
        Assert.AreEqual("7 %", tb.txtTB2.Text)
        Assert.IsTrue(frm.Visible)
    End Sub

    <Test>
    Public Sub J6_OkWritesTheCountOfCheckedTopicsOnTheButton()
        Dim ddb As AlterS.DDButton = Main.DropDownCheckList1.ddbCheckList
        ClickArrow(ddb)
        Dim frm As frmTemplateCheckList = ddb.RefToFrmToDrop
        ' Checking items 0, 2 and 5 gives a count of 3. The button text that OK writes starts with
        ' a space; CheckedListSaysNoTopicsAndOneTopic covers the counts 0 and 1.
        For Each i As Integer In New Integer() {0, 2, 5}
            frm.CheckedListBox1.SetItemChecked(i, True)
        Next
        frm.cmdOK.PerformClick()
        Assert.AreEqual(" 3 topics are selected", ddb.Text)
        Assert.IsFalse(frm.Visible)
    End Sub

    <Test>
    Public Sub J7_AdminsOnTheGroupsTabShowsWithItsIcon()
        Dim tab As DropDownTab = Main.DropDownTab1
        ClickArrow(tab.ddbTab)
        Dim frm As frmTemplateTab = tab.ddbTab.RefToFrmToDrop
        Dim before As Image = tab.picTab.Image
        frm.TabControl1.SelectedTab = frm.TabPage2
        ' Enter with no list item selected must leave the form open.
        Press(frm.ListBox2, Keys.Enter)
        Assert.IsTrue(frm.Visible, "Enter with no item selected")
        frm.ListBox2.SelectedIndex = 0
        ' A click with item 0 selected on the second tab picks "Admins", sets ObjType to 1 and
        ' replaces the picture box image with a new Image object.
        Invoke(frm.ListBox2, "OnClick", EventArgs.Empty)
        Assert.AreEqual("Admins", tab.txtTab.Text)
        Assert.AreEqual(1, frm.ObjType)
        Assert.IsNotNull(tab.picTab.Image)
        Assert.AreNotSame(before, tab.picTab.Image)
        Assert.IsFalse(frm.Visible)
    End Sub

    <Test>
    Public Sub J8_GridPicksARowByClickOrEnterAndHighlightsTheHoveredRow()
        Dim ddb As AlterS.DDButton = Main.DropDownRODataGrid1.DdButton1
        ClickArrow(ddb)
        Dim frm As frmTemplateDataGrid = ddb.RefToFrmToDrop
        Dim grid As DataGrid = frm.DataGrid1
        ' Hovering alone must select row 2 and make it the current row, without any click.
        Mouse(grid, "OnMouseMove", Center(grid.GetCellBounds(2, 1)), MouseButtons.None)
        Assert.IsTrue(grid.IsSelected(2))
        Assert.AreEqual(2, grid.CurrentRowIndex)
        Mouse(grid, "OnMouseMove", Center(grid.GetCellBounds(0, 1)), MouseButtons.None)
        ' PressAt sends the press to whichever child control covers the cell, as a real click
        ' would. The pick writes the title and the author separated by a comma.
        PressAt(grid, Center(grid.GetCellBounds(0, 0)))
        Assert.AreEqual("Book title 99, Author name 1", ddb.Text)
        Assert.IsFalse(frm.Visible)
        ClickArrow(ddb)
        ' Enter goes through GridKey, so pre-processing sees the key before the window does. This
        ' path writes the title in double quotes, unlike the click path.
        GridKey(grid, Keys.Enter)
        Assert.AreEqual("""Book title 99"", Author name 1", ddb.Text)
        ClickArrow(ddb)
        ' Row 0 is current after the reopen, so Down must move to row 1 without picking or
        ' closing.
        GridKey(grid, Keys.Down)
        Assert.AreEqual(1, grid.CurrentRowIndex, "Down moves to the next row")
        GridKey(grid, Keys.Escape)
        Assert.IsFalse(frm.Visible)
    End Sub

    <Test>
    Public Sub J9_SmartListCountsFiltersAndRightClickPicks()
        Dim sl As DropDownSmartList = Main.DropDownSmartList1
        ClickArrow(sl.ddbSmartList)
        Dim frm As frmTemplateSmartList = sl.ddbSmartList.RefToFrmToDrop
        ' The three labels hold the counts of events, properties and methods. The events count
        ' must equal what TypeDescriptor reports for the ListView itself.
        Dim events As Integer = CInt(frm.Label1.Text), props As Integer = CInt(frm.Label2.Text), methods As Integer = CInt(frm.Label3.Text)
        Assert.AreEqual(ComponentModel.TypeDescriptor.GetEvents(frm.ListView1).Count, events)
        Assert.AreEqual(events + props + methods, frm.ListView1.Items.Count)
        ' Unchecking Events must refill the list with only properties and methods, so item 4 below
        ' is counted in the filtered list.
        frm.chkEvents.Checked = False
        Assert.AreEqual(props + methods, frm.ListView1.Items.Count)
        Dim item As ListViewItem = frm.ListView1.Items(4)
        Dim before As Image = sl.picSmartList.Image
        Dim p As New Point(15, item.Bounds.Top + 2)
        Mouse(frm.ListView1, "OnMouseMove", p, MouseButtons.None)
        ' The mouse move comes before the right-button press, and the press picks the item under
        ' it. The pick copies the item's text to the button, its Tag to Type, and sets a new
        ' picture.
        Mouse(frm.ListView1, "OnMouseDown", p, MouseButtons.Right)
        Assert.AreEqual(item.Text, sl.ddbSmartList.Text)
        Assert.AreEqual(CInt(item.Tag), frm.Type)
        Assert.AreNotSame(before, sl.picSmartList.Image)
        Assert.IsFalse(frm.Visible)
    End Sub

    <Test>
    Public Sub J10_ToolbarSwitchesTheNamesAndAClickPutsOneInTheBox()
        Dim tl As DropDownListWithToolbar = Main.DropDownListWithToolbar1
        ClickArrow(tl.ddbListTB)
        Dim frm As frmTemplateToolbar = tl.ddbListTB.RefToFrmToDrop
        Assert.AreEqual("US_user1", frm.ListView1.Items(0).Text)
        ' Toolbar button 2 switches the list to 25 names with the "CAN_" prefix, as
        ' ToolbarButtonsSwitchTheCountry shows. Item 1 is therefore "CAN_user2".
        Invoke(frm.ToolBar1, "OnButtonClick", New ToolBarButtonClickEventArgs(frm.ToolBar1.Buttons(2)))
        Assert.AreEqual(25, frm.ListView1.Items.Count)
        frm.ListView1.Items(1).Selected = True
        Invoke(frm.ListView1, "OnClick", EventArgs.Empty)
        Assert.AreEqual("CAN_user2", tl.txtListTB.Text)
        Assert.IsFalse(frm.Visible)
    End Sub

    <Test>
    Public Sub J11_AdvertUnderlinesTheHoveredLineAndAClickStartsTheBrowser()
        ' An empty temp file is created, and its path is handed on through the IEXPLORE_LOG
        ' environment variable. The test then expects the advertised address, trimmed, to be the
        ' file's whole content.
        Dim log As String = IO.Path.GetTempFileName()
        Environment.SetEnvironmentVariable("IEXPLORE_LOG", log)
        Dim ddb As AlterS.DDButton = Main.DropDownAdvert1.ddbAdvert
        ClickArrow(ddb)
        Dim frm As DemoDDB_Csharp.frmAdvert = ddb.RefToFrmToDrop
        Dim pic As PictureBox = Field(frm, "pictureBox1")
        Mouse(pic, "OnMouseMove", New Point(10, pic.Height \ 2), MouseButtons.None)
        Assert.AreEqual(2, Field(frm, "ItmUnderl"))
        Invoke(pic, "OnClick", EventArgs.Empty)
        Assert.IsFalse(frm.Visible)
        ' Whatever fills the log writes it after the click has returned. The loop therefore polls
        ' up to 100 times at 50 ms, about 5 seconds, before reading the file.
        Dim waited As Integer = 0
        While IO.File.ReadAllText(log) = "" AndAlso waited < 100
            Threading.Thread.Sleep(50)
            waited += 1
        End While
        Assert.AreEqual("www.ddbutton-vendor.example", IO.File.ReadAllText(log).Trim())
    End Sub

    ''' <summary>Drops the dialog's tree with Down and picks Germany with Enter.</summary>
    Private Shared Function PickInDialog(ByVal dlg As frmDialog) As String
        Dim dd As DropDownTreeView_Editable = dlg.DropDownTreeView_Editable1
        Dim tree As frmTemplateTreeView = dd.ddbTVW.RefToFrmToDrop
        Press(dd.txtTVW, Keys.Down)
        ' It returns a marker string instead of failing here, so the caller's equality assertion
        ' shows which step went wrong.
        If Not tree.Visible Then Return "not dropped"
        tree.tvw.SelectedNode = tree.tvw.Nodes(2)
        Press(tree.tvw, Keys.Enter)
        Return dd.txtTVW.Text
    End Function

    <Test>
    Public Sub J12_ModelessDialogHasAWorkingTree()
        Main.cmdShowModeless.PerformClick()
        ' Single throws unless exactly one frmDialog is open, which also catches a dialog left
        ' over from another test.
        Dim dlg As frmDialog = Application.OpenForms.OfType(Of frmDialog)().Single()
        Assert.AreEqual("Germany", PickInDialog(dlg))
        dlg.Close()
    End Sub

    <Test>
    Public Sub J13_ModalDialogHasAWorkingTree()
        ' PerformClick blocks inside the modal dialog's own message loop. The picking therefore
        ' runs from a Timer tick on that loop and writes to the captured variable picked.
        Dim picked As String = Nothing
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   Dim dlg As frmDialog = Application.OpenForms.OfType(Of frmDialog)().FirstOrDefault()
                                   ' Ticks that come before the dialog is open and visible do
                                   ' nothing. The timer is stopped before picking, so the pick
                                   ' runs only once.
                                   If dlg Is Nothing OrElse Not dlg.Visible Then Return
                                   timer.Stop()
                                   picked = PickInDialog(dlg)
                                   ' Closing the dialog ends its modal loop and lets PerformClick
                                   ' return, so the assertion then sees picked.
                                   dlg.Close()
                               End Sub
        timer.Start()
        Main.cmdDialog.PerformClick()
        timer.Dispose()
        Assert.AreEqual("Germany", picked)
    End Sub

    <Test>
    Public Sub J14_EnterDropsAndEscapeHidesOnButtonsThatTakeFocus()
        ' These three drop-down buttons take focus. For each one, Enter on the button must drop
        ' its form and Escape on that form must hide it.
        For Each ddb As AlterS.DDButton In New AlterS.DDButton() {Main.DropDownCheckList1.ddbCheckList, Main.DropDownRODataGrid1.DdButton1, Main.DropDownSmartList1.ddbSmartList}
            Dim frm As Form = ddb.RefToFrmToDrop
            Press(ddb, Keys.Enter)
            Assert.IsTrue(frm.Visible, ddb.Name)
            Press(frm, Keys.Escape)
            Assert.IsFalse(frm.Visible, ddb.Name)
        Next
    End Sub

End Class
