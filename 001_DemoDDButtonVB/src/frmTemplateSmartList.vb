' Lists the events, properties and public methods of a ListView in a drop-down form, and reports a
' right-clicked entry back to its owning DDButton. The constructor fills three collections once,
' by reflection and type descriptors, and then builds the list. The check boxes filter which
' collections are shown. The Load and splitter handlers size the list between the labels and the
' splitter.
Imports System.Reflection
Imports System.ComponentModel
Public Class frmTemplateSmartList
	Public ParentDDButton As AlterS.DDButton
	Public ValueToSet As String
	Public Type As Integer

	''' <summary>
	''' One list entry. Type holds "0" for an event, "1" for a property or "2" for a method, and
	''' doubles as the image index and the item Tag.
	''' </summary>
	Private Structure ElementInfo
		Dim Name As String
		Dim Type As String
		Dim IsImplemented As Boolean
	End Structure
	Private colMethods As New Collection
	Private colEvents As New Collection
	Private colProperties As New Collection

	Public Sub New()
		MyBase.New()
		InitializeComponent()
		' GetData must run after InitializeComponent, because it reads ListView1 and writes the
		' count labels.
		InitParams()
	End Sub

	Private Sub InitParams()
		GetData()
		FillListView()
	End Sub
	
	Private Sub frmTemplateSmartList_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
		ListView1.Focus()
		ListView1.Columns(0).Width = ListView1.Width - 20
		' Called with Nothing arguments to apply the same layout used when the splitter is
		' dragged.
		Splitter1_SplitterMoved(Nothing, Nothing)
		ListView1.Items(0).Selected = True
	End Sub
	
	Public Sub FillListView()
		' The list is hidden during the refill so it is not redrawn after every added item.
		ListView1.Visible = False
		ListView1.Items.Clear()
		If chkEvents.Checked Then FillLVWfromCollection(colEvents)
		If chkProperties.Checked Then FillLVWfromCollection(colProperties)
		If chkMethods.Checked Then FillLVWfromCollection(colMethods)
		ListView1.Visible = True
	End Sub
	
	Private Sub FillLVWfromCollection(ByRef c As Collection)
			Dim color1 As System.Drawing.Color
			color1 = System.Drawing.Color.FromKnownColor(System.Drawing.KnownColor.BlanchedAlmond)
			Dim Element As ElementInfo
			Dim lvwItem As ListViewItem
			For Each Element In c
				' With chkImplemented checked, only implemented entries are added; otherwise every
				' entry is added and implemented ones are highlighted.
				If chkImplemented.Checked Then
					If Element.IsImplemented Then
						lvwItem = ListView1.Items.Add(Element.Name, CInt(Element.Type))
						lvwItem.BackColor = color1
						lvwItem.ForeColor = System.Drawing.Color.FromKnownColor(System.Drawing.KnownColor.Black)
						lvwItem.Tag = Element.Type
					End If
				Else
					lvwItem = ListView1.Items.Add(Element.Name, CInt(Element.Type))
					lvwItem.Tag = Element.Type
					If Element.IsImplemented Then
						lvwItem.BackColor = color1
						lvwItem.ForeColor = System.Drawing.Color.FromKnownColor(System.Drawing.KnownColor.Black)
					End If
				End If
			Next Element
	End Sub
	Public Sub GetData()
		Dim events As ComponentModel.EventDescriptorCollection
		events = TypeDescriptor.GetEvents(ListView1)
		Label1.Text = events.Count.ToString
		Randomize()
		
		Dim evt As EventDescriptor
		For Each evt In events
			AddElementToCollection(evt.DisplayName, colEvents, 0)
		Next evt
		
		Dim pdc As PropertyDescriptorCollection = TypeDescriptor.GetProperties(ListView1)
		Label2.Text = pdc.Count.ToString
		Randomize()
		
		Dim pd As PropertyDescriptor
		For Each pd In pdc
			AddElementToCollection(pd.DisplayName, colProperties, 1)
		Next pd
		
		Dim MyType As System.Type = GetType(System.Windows.Forms.ListView)
		'Get all the public methods.
		Dim myObjMethodInfoArray As MethodInfo() = MyType.GetMethods(BindingFlags.DeclaredOnly Or BindingFlags.Instance Or BindingFlags.Public)
		Dim myMethodInfo As MethodInfo
		Label3.Text = myObjMethodInfoArray.Length.ToString
		Randomize()
		Dim i As Integer
		For i = 0 To myObjMethodInfoArray.Length - 1
			myMethodInfo = myObjMethodInfoArray(i)
			AddElementToCollection(myMethodInfo.Name, colMethods, 2)
		Next i
	End Sub
	
	''' <summary>
	''' Events and methods get a random IsImplemented flag; properties (Type 1) never do. CInt
	''' rounds Rnd()*4, so the test passes only for Rnd() up to 0.125. For example, 0.1 gives 0.4,
	''' which rounds to 0 and is marked, while 0.2 gives 0.8, which rounds to 1 and is not.
	''' </summary>
	Private Sub AddElementToCollection(ByVal Name As String, ByRef c As Collection, ByVal Type As Integer)
		Dim Element As ElementInfo
		Element.Name = Name
		Element.Type = CStr(Type)
		If CInt(Element.Type) <> 1 Then
			If CInt(Rnd() * 4) < 1 Then
				Element.IsImplemented = True
			End If
		End If
		c.Add(Element)
	End Sub
	
	''' <summary>
	''' A right-click reports the selected item, which the MouseMove handler keeps under the
	''' pointer.
	''' </summary>
	Private Sub ListView1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListView1.MouseDown
		On Error Resume Next
		If ListView1.SelectedItems.Count = 0 Then Exit Sub
		If e.Button = MouseButtons.Right Then
			If Not ParentDDButton Is Nothing Then
				' ValueToSet and Type are set before RaiseEventNotify so the parent's handler can
				' read them.
				ValueToSet = ListView1.SelectedItems(0).Text
				Type = CInt(ListView1.SelectedItems(0).Tag)
				ParentDDButton.RaiseEventNotify()
				ListView1.Enabled = False
				ParentDDButton.HideDroppedForm()
			End If
		End If
	End Sub
	
	Private Sub ListView1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListView1.MouseMove
		Dim currentitem As ListViewItem
		ListView1.Focus()
		' The fixed x of 15 hit-tests the row under the pointer whatever its horizontal position.
		currentitem = ListView1.GetItemAt(15, e.Y)
		If Not currentitem Is Nothing Then
			currentitem.Selected = True
			currentitem.Focused = True
		End If
	End Sub
	
	Private Sub Splitter1_SplitterMoved(ByVal sender As Object, ByVal e As System.Windows.Forms.SplitterEventArgs) Handles Splitter1.SplitterMoved
		ListView1.Top = (Label5.Top + Label5.Height)
		ListView1.Left = Label4.Left + 2
		ListView1.Width = Label4.Width - 4
		ListView1.Height = Splitter1.Top - (Label5.Top + Label5.Height)
	End Sub
	
	Private Sub CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkImplemented.CheckedChanged, chkProperties.CheckedChanged, chkEvents.CheckedChanged, chkMethods.CheckedChanged
		' The Visible check skips rebuilding while the form is not shown.
		If Visible Then FillListView()
	End Sub
	
End Class
