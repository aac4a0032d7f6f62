''' <summary>
''' Drives the program's controls as the mouse and the keyboard would, through their protected On* methods,
''' and opens frmMain on its second tab for each test.
''' </summary>
<Apartment(Threading.ApartmentState.STA)>
Public MustInherit Class MainFormFixture

    Protected Main As frmMain

    <SetUp>
    Public Sub OpenMainForm()
        Main = New frmMain()
        Main.Show()
        Main.TabControl1.SelectedIndex = 1
        Pump()
    End Sub

    <TearDown>
    Public Sub CloseMainForm()
        Main.Close()
        Main.Dispose()
        Pump()
    End Sub

    Protected Shared Sub Pump()
        For i As Integer = 1 To 10
            Application.DoEvents()
            Threading.Thread.Sleep(5)
        Next
    End Sub

    Protected Shared Function Invoke(ByVal target As Object, ByVal method As String, ByVal ParamArray args() As Object) As Object
        Dim m As MethodInfo = target.GetType().GetMethod(method, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic, Nothing, Type.GetTypeArray(args), Nothing)
        Invoke = m.Invoke(target, args)
        Pump()
    End Function

    Protected Shared Function Field(ByVal target As Object, ByVal name As String) As Object
        Return target.GetType().GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(target)
    End Function

    Protected Shared Sub Press(ByVal c As Control, ByVal key As Keys)
        Invoke(c, "OnKeyDown", New KeyEventArgs(key))
    End Sub

    ''' <summary>Each character raises KeyPress; a text box takes the ones no handler took.</summary>
    Protected Shared Sub TypeText(ByVal box As TextBoxBase, ByVal text As String)
        For Each ch As Char In text
            Dim e As New KeyPressEventArgs(ch)
            Invoke(box, "OnKeyPress", e)
            If Not e.Handled Then box.SelectedText = ch
        Next
    End Sub

    Protected Shared Sub Mouse(ByVal c As Control, ByVal method As String, ByVal p As Point, Optional ByVal button As MouseButtons = MouseButtons.Left)
        Invoke(c, method, New MouseEventArgs(button, 1, p.X, p.Y, 0))
    End Sub

    ''' <summary>A left button press on whatever control lies at the point, as a real click lands.</summary>
    Protected Shared Sub PressAt(ByVal c As Control, ByVal p As Point)
        Dim child As Control = c.GetChildAtPoint(p)
        While child IsNot Nothing AndAlso child.Visible
            p = child.PointToClient(c.PointToScreen(p))
            c = child
            child = c.GetChildAtPoint(p)
        End While
        Mouse(c, "OnMouseDown", p)
    End Sub

    Protected Shared Sub ClickArrow(ByVal ddb As AlterS.DDButton)
        Mouse(ddb, "OnMouseDown", New Point(ddb.ClientSize.Width - 3, ddb.ClientSize.Height \ 2))
    End Sub

    Protected Shared Function Center(ByVal r As Rectangle) As Point
        Return New Point(r.Left + r.Width \ 2, r.Top + r.Height \ 2)
    End Function

    ''' <summary>A key down as the message loop hands it to a grid: pre-processing first, then the window.</summary>
    Protected Shared Sub GridKey(ByVal grid As DataGrid, ByVal key As Keys)
        Dim m As Message = Message.Create(grid.Handle, &H100, New IntPtr(key), IntPtr.Zero)
        If Not grid.PreProcessMessage(m) Then GetType(Control).GetMethod("WndProc", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(grid, New Object() {m})
        Pump()
    End Sub

End Class
