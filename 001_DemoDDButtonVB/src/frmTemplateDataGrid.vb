''' <summary>
''' Borderless drop-down form that shows a read-only grid. It passes the chosen row back to its
''' DDButton through ValueToSet and the button's Notify event.
''' </summary>
Public Class frmTemplateDataGrid

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        LoadData()

    End Sub

    ''' <summary>
    ''' The selected text, written just before Notify is raised. It keeps its last value between
    ''' drops because the form instance is reused.
    ''' </summary>
    Public ValueToSet As String

    ' This member variable is necessary for the MouseMove handler
    ' below ;-)
    Private Const InitRowSel As Integer = -2
    ''' <summary>
    ''' Row currently highlighted. InitRowSel (-2) means none yet, and it cannot clash with the
    ''' -1 that HitTest returns outside rows.
    ''' </summary>
    Private PrevRowSel As Integer = InitRowSel

    ' Border width variable for the form ;-)
    Private Const border_width As Integer = 1

    Public WithEvents ParentDDButton As AlterS.DDButton

    Public Sub LoadData()
        Dim Table As DataTable = New DataTable("Books")

        Dim ccAuthor As DataColumn = New DataColumn("Author")
        Dim ccBook As DataColumn = New DataColumn("Book")
        Dim dgtsDataGrid As DataGridTableStyle = New DataGridTableStyle
        Dim dgtsAuthor As DataGridTextBoxColumn = New DataGridTextBoxColumn
        Dim dgtsBook As DataGridTextBoxColumn = New DataGridTextBoxColumn
        Dim sColValue(1) As String
        Dim i As Integer
        ' The grip resizes this whole form, not just the grid.
        Me.Grip1.SetObjectToResize(Me)
        ' A 1-pixel padding lets the form's WindowFrame back colour show around the docked
        ' grid as its border.
        Me.DockPadding.All = border_width
        Table.Columns.Add(ccAuthor)
        Table.Columns.Add(ccBook)
        Me.DataSet1.Tables.Add(Table)
        For i = 1 To 100
            sColValue(0) = "Author name " & CStr(i)
            ' Authors count up while titles count down. Row 0 is "Author name 1" / "Book title
            ' 99" and row 99 is "Author name 100" / "Book title 0".
            sColValue(1) = "Book title " & CStr(100 - i)
            Me.DataSet1.Tables(0).Rows.Add(sColValue)
        Next

        With dgtsAuthor
            .HeaderText = "Author"
            ' Mapping names must equal the DataColumn names, or the column style is not
            ' applied.
            .MappingName = "Author"
            .Width = 100
        End With
        With dgtsBook
            .HeaderText = "Book"
            .MappingName = "Book"
            .Width = 125
        End With
        With dgtsDataGrid
            .AlternatingBackColor = Color.AliceBlue
            .HeaderBackColor = Color.LightSlateGray
            .HeaderForeColor = Color.White
            Me.DataGrid1.BackgroundColor = Color.WhiteSmoke
            .RowHeaderWidth = 25
            ' This must equal the DataTable name "Books", or the grid ignores this table
            ' style.
            .MappingName = "Books"
            .GridColumnStyles.AddRange(New DataGridColumnStyle() {dgtsAuthor, _
                    dgtsBook})
        End With
        Me.DataGrid1.CaptionVisible = False
        Me.DataGrid1.ReadOnly = True
        Me.DataGrid1.DataSource = Me.DataSet1.Tables(0)
        Me.DataGrid1.TableStyles.Add(dgtsDataGrid)

    End Sub

    Private Sub DataGrid1_MouseDown(ByVal sender As Object, _
                                    ByVal e As System.Windows.Forms.MouseEventArgs) _
                                    Handles DataGrid1.MouseDown

        If e.Button = Windows.Forms.MouseButtons.Left Then
            Dim myGrid As Windows.Forms.DataGrid
            myGrid = CType(sender, Windows.Forms.DataGrid)

            ' Check whether it's on row
            Dim hti As Windows.Forms.DataGrid.HitTestInfo
            hti = myGrid.HitTest(e.X, e.Y)

            If hti.Type = DataGrid.HitTestType.Cell Then
                ' It was in a cell!
                If Not Me.ParentDDButton Is Nothing Then
                    ' Book first, then author. Row 0 gives "Book title 99, Author name 1".
                    ' ValueToSet must be set before RaiseEventNotify, because the Notify
                    ' handler reads it.
                    ValueToSet = Me.DataGrid1.Item(hti.Row, 1) & ", " & Me.DataGrid1.Item(hti.Row, 0)
                    ParentDDButton.RaiseEventNotify()
                    ParentDDButton.HideDroppedForm()
                End If
            End If
        End If

    End Sub

    Private Sub DataGrid1_KeyDown(ByVal sender As Object, _
                                  ByVal e As System.Windows.Forms.KeyEventArgs) _
                                  Handles DataGrid1.KeyDown
        Select Case e.KeyCode
            Case Windows.Forms.Keys.Enter
                If Not Me.ParentDDButton Is Nothing Then
                    ' The Enter path quotes the title. Row 0 gives "Book title 99", Author
                    ' name 1 with the quotes included.
                    ValueToSet = """" & Me.DataGrid1.Item(Me.DataGrid1.CurrentRowIndex, 1) & """, " _
                            & Me.DataGrid1.Item(Me.DataGrid1.CurrentRowIndex, 0)
                    ParentDDButton.RaiseEventNotify()
                    ParentDDButton.HideDroppedForm()
                End If
                e.Handled = True
            Case Windows.Forms.Keys.Escape
                If Not Me.ParentDDButton Is Nothing Then
                    ParentDDButton.HideDroppedForm()
                End If
                e.Handled = True
        End Select

    End Sub

    Private Sub DataGrid1_MouseMove(ByVal sender As Object, _
                    ByVal e As System.Windows.Forms.MouseEventArgs) _
                    Handles DataGrid1.MouseMove
        ' I need this to avoid recurring calls
        Static LastMoveY As Integer
        Static LastMoveX As Integer
        'This if just to avoid bizzare wrong recalls for the MouseMove event (sometimes it is raised 
        'also in vacuum...)
        If LastMoveX = e.X And LastMoveY = e.Y Then Exit Sub
        LastMoveX = e.X
        LastMoveY = e.Y

        ' Hover highlighting is skipped while any button is held.
        If e.Button <> Windows.Forms.MouseButtons.None Then Exit Sub

        Dim myGrid As Windows.Forms.DataGrid
        myGrid = CType(sender, Windows.Forms.DataGrid)

        ' Check whether it's on row
        Dim hti As Windows.Forms.DataGrid.HitTestInfo
        hti = myGrid.HitTest(e.X, e.Y)

        'HACK: Check whether it's still on same row 
        'IMPORTANT: previously PrevRow keeps trace of previously selected row. The problem is that they are multiple calls
        'So it depends on when DropDown will be called... even different from time to time!
        If PrevRowSel = hti.Row Or hti.Row = -1 Then Exit Sub

        'if we went to a different row...
        If hti.Type = DataGrid.HitTestType.Cell Then
            ' It was in a cell!
            If PrevRowSel <> InitRowSel Then
                Me.DataGrid1.UnSelect(PrevRowSel)
            Else
                ' Before the first hover, AfterDropDown has selected row 0, so that is the row
                ' to clear.
                Me.DataGrid1.UnSelect(0)
            End If
            Me.DataGrid1.Select(hti.Row)
            ' Moving the current row as well keeps Enter in step with the hovered row.
            Me.DataGrid1.CurrentRowIndex = hti.Row

            'Remark: Always before making invisible this form we'll select previous row (nothing to do in Hide sub)
            'I'll know what to do because PrevRow will keep there previous line (not the default one). 
            'I use PrevRowSel to "synchronize" The current and the first row, too ;-)
            PrevRowSel = hti.Row
        End If

    End Sub

    Private Sub ParentDDButton_AfterDropDown(ByRef sender As AlterS.DDButton, _
                                             ByVal DropDirection As Short) _
                                             Handles ParentDDButton.AfterDropDown
        ' The form is reused across drops, so the remembered row is highlighted again, or row
        ' 0 the first time.
        If PrevRowSel = InitRowSel Then
            Me.DataGrid1.Select(0)
        Else
            Me.DataGrid1.Select(PrevRowSel)
        End If
    End Sub

    Private Sub DataGrid1_CurrentCellChanged(ByVal sender As Object, _
                                             ByVal e As System.EventArgs) _
                                             Handles DataGrid1.CurrentCellChanged
        ' Keeps the highlight on the current row when it moves by keyboard. Before any row is
        ' tracked, row 0, selected by AfterDropDown, is the one to clear.
        If PrevRowSel <> InitRowSel Then Me.DataGrid1.UnSelect(PrevRowSel) Else Me.DataGrid1.UnSelect(0)
        Me.DataGrid1.Select(Me.DataGrid1.CurrentRowIndex)
        PrevRowSel = Me.DataGrid1.CurrentRowIndex
    End Sub

    Private Sub Grip1_GotFocus(ByVal sender As Object, _
                               ByVal e As System.EventArgs) _
                               Handles Grip1.GotFocus
        ' The grip never keeps focus, so Enter and Escape still reach the grid's KeyDown.
        Me.DataGrid1.Focus()
    End Sub
End Class
