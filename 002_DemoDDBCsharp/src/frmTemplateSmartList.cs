/*
 * Lists the ListView control's events, properties and public methods that ListView itself
 * declares, gathered once at construction through TypeDescriptor and reflection into three
 * hashtables keyed by name. Each entry gets a pseudo-random implemented flag, which properties
 * never receive. FillListView rebuilds the list from whichever category checkboxes are on, either
 * highlighting flagged entries or showing only them. Checkbox, mouse and splitter handlers are
 * attached in Load. A left click stores the pick in ValueToSet and Type, then notifies
 * ParentDDButton and hides the dropped form; nothing happens on click unless the host has assigned
 * ParentDDButton.
 */
using System;
using System.Drawing;
using System.Collections;
using System.ComponentModel;
using System.Windows.Forms;
using System.Resources;
namespace DemoDDB_Csharp
{
	public class frmTemplateSmartList : System.Windows.Forms.Form
	{
		public AlterS.DDButton ParentDDButton ;
		public string ValueToSet ;
		public int Type ;
		#region " Código generado por el Diseñador de Windows Forms "

		public frmTemplateSmartList()
		{
			base.Load += new System.EventHandler(this.frmTemplateSmartList_Load);

			//El Diseñador de Windows Forms requiere esta llamada.
			InitializeComponent();

			//Agregar cualquier inicialización después de la llamada a InitializeComponent()
			InitParams();

		}

		//Form reemplaza a Dispose para depurar la lista de componentes.
		protected override void Dispose( bool disposing )
		{
			if( disposing )
			{
				if( components != null )
					components.Dispose();
			}
			base.Dispose( disposing );
		}

		//NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
		//Se puede modificar utilizando el Diseñador de Windows Forms. 
		//No lo modifique con el editor de código.
		internal System.Windows.Forms.ImageList ImageList1;
		internal System.Windows.Forms.Label Label5;
		internal System.Windows.Forms.ListView ListView1;
		internal System.Windows.Forms.ColumnHeader c;
		internal System.Windows.Forms.Splitter Splitter1;
		internal System.Windows.Forms.Label Label3;
		internal System.Windows.Forms.Label Label2;
		internal System.Windows.Forms.Label Label1;
		internal System.Windows.Forms.CheckBox chkImplemented;
		internal System.Windows.Forms.CheckBox chkProperties;
		internal System.Windows.Forms.CheckBox chkEvents;
		internal System.Windows.Forms.CheckBox chkMethods;
		internal System.Windows.Forms.Label Label4;
		private System.ComponentModel.IContainer components ;

		[System.Diagnostics.DebuggerStepThrough()]private void InitializeComponent()
		{
			this.components = new System.ComponentModel.Container();
			ResourceManager resources = new ResourceManager(typeof(frmTemplateSmartList));
			this.ImageList1 = new System.Windows.Forms.ImageList(this.components);
			this.Label5 = new System.Windows.Forms.Label();
			this.ListView1 = new System.Windows.Forms.ListView();
			this.c = new System.Windows.Forms.ColumnHeader();
			this.Splitter1 = new System.Windows.Forms.Splitter();
			this.Label3 = new System.Windows.Forms.Label();
			this.Label2 = new System.Windows.Forms.Label();
			this.Label1 = new System.Windows.Forms.Label();
			this.chkImplemented = new System.Windows.Forms.CheckBox();
			this.chkProperties = new System.Windows.Forms.CheckBox();
			this.chkEvents = new System.Windows.Forms.CheckBox();
			this.chkMethods = new System.Windows.Forms.CheckBox();
			this.Label4 = new System.Windows.Forms.Label();
			this.SuspendLayout();
			this.ImageList1.ImageSize = new System.Drawing.Size(16, 16);
			this.ImageList1.ImageStream = (System.Windows.Forms.ImageListStreamer)resources.GetObject("ImageList1.ImageStream");
			this.ImageList1.TransparentColor = Color.Transparent;
			this.Label5.BackColor = Color.Black;
			this.Label5.Location = new System.Drawing.Point(1, 27);
			this.Label5.Name = "Label5";
			this.Label5.Size = new System.Drawing.Size(252, 2);
			this.Label5.TabIndex = 24;
			this.ListView1.Alignment = System.Windows.Forms.ListViewAlignment.Left;
			this.ListView1.BackColor = SystemColors.Window;
			this.ListView1.BorderStyle = System.Windows.Forms.BorderStyle.None;
			this.ListView1.Columns.AddRange(new System.Windows.Forms.ColumnHeader[]{this.c});
			this.ListView1.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, (byte)(0));
			this.ListView1.ForeColor = SystemColors.WindowText;
			this.ListView1.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None;
			this.ListView1.HideSelection = false;
			this.ListView1.LabelWrap = false;
			this.ListView1.Location = new System.Drawing.Point(12, 32);
			this.ListView1.MultiSelect = false;
			this.ListView1.Name = "ListView1";
			this.ListView1.Size = new System.Drawing.Size(224, 122);
			this.ListView1.SmallImageList = this.ImageList1;
			this.ListView1.Sorting = System.Windows.Forms.SortOrder.Ascending;
			this.ListView1.TabIndex = 23;
			this.ListView1.View = System.Windows.Forms.View.Details;
			this.c.Width = 50;
			this.Splitter1.BackColor = Color.Black;
			this.Splitter1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
			this.Splitter1.Dock = System.Windows.Forms.DockStyle.Bottom;
			this.Splitter1.Location = new System.Drawing.Point(0, 242);
			this.Splitter1.MinExtra = 50;
			this.Splitter1.Name = "Splitter1";
			this.Splitter1.Size = new System.Drawing.Size(252, 2);
			this.Splitter1.TabIndex = 22;
			this.Splitter1.TabStop = false;
			this.Label3.BackColor = SystemColors.ControlDark;
			this.Label3.Font = new System.Drawing.Font("Microsoft Sans Serif", 7.8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, (byte)(0));
			this.Label3.ForeColor = SystemColors.Window;
			this.Label3.Location = new System.Drawing.Point(176, 4);
			this.Label3.Name = "Label3";
			this.Label3.Size = new System.Drawing.Size(23, 20);
			this.Label3.TabIndex = 20;
			this.Label3.Text = "100";
			this.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
			this.Label2.BackColor = SystemColors.ControlDark;
			this.Label2.Font = new System.Drawing.Font("Microsoft Sans Serif", 7.8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, (byte)(0));
			this.Label2.ForeColor = SystemColors.Window;
			this.Label2.Location = new System.Drawing.Point(110, 4);
			this.Label2.Name = "Label2";
			this.Label2.Size = new System.Drawing.Size(23, 20);
			this.Label2.TabIndex = 19;
			this.Label2.Text = "100";
			this.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
			this.Label1.BackColor = SystemColors.ControlDark;
			this.Label1.Font = new System.Drawing.Font("Microsoft Sans Serif", 7.8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, (byte)(0));
			this.Label1.ForeColor = SystemColors.Window;
			this.Label1.Location = new System.Drawing.Point(42, 4);
			this.Label1.Name = "Label1";
			this.Label1.Size = new System.Drawing.Size(26, 20);
			this.Label1.TabIndex = 18;
			this.Label1.Text = "100";
			this.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
			this.chkImplemented.BackColor = SystemColors.ControlDark;
			this.chkImplemented.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
			this.chkImplemented.Font = new System.Drawing.Font("Verdana", 8.25F, System.Drawing.FontStyle.Bold | System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, (byte)(0));
			this.chkImplemented.ForeColor = SystemColors.Window;
			this.chkImplemented.Location = new System.Drawing.Point(210, 4);
			this.chkImplemented.Name = "chkImplemented";
			this.chkImplemented.Size = new System.Drawing.Size(32, 20);
			this.chkImplemented.TabIndex = 17;
			this.chkImplemented.Text = "V";
			this.chkProperties.BackColor = SystemColors.ControlDark;
			this.chkProperties.Checked = true;
			this.chkProperties.CheckState = System.Windows.Forms.CheckState.Checked;
			this.chkProperties.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
			this.chkProperties.ForeColor = SystemColors.Window;
			this.chkProperties.Image = (System.Drawing.Image)resources.GetObject("chkProperties.Image");
			this.chkProperties.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft;
			this.chkProperties.Location = new System.Drawing.Point(72, 4);
			this.chkProperties.Name = "chkProperties";
			this.chkProperties.Size = new System.Drawing.Size(38, 20);
			this.chkProperties.TabIndex = 15;
			this.chkEvents.BackColor = SystemColors.ControlDark;
			this.chkEvents.Checked = true;
			this.chkEvents.CheckState = System.Windows.Forms.CheckState.Checked;
			this.chkEvents.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
			this.chkEvents.ForeColor = SystemColors.Window;
			this.chkEvents.Image = (System.Drawing.Image)resources.GetObject("chkEvents.Image");
			this.chkEvents.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft;
			this.chkEvents.Location = new System.Drawing.Point(8, 4);
			this.chkEvents.Name = "chkEvents";
			this.chkEvents.Size = new System.Drawing.Size(34, 20);
			this.chkEvents.TabIndex = 14;
			this.chkEvents.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
			this.chkMethods.BackColor = SystemColors.ControlDark;
			this.chkMethods.Checked = true;
			this.chkMethods.CheckState = System.Windows.Forms.CheckState.Checked;
			this.chkMethods.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
			this.chkMethods.ForeColor = SystemColors.Window;
			this.chkMethods.Image = (System.Drawing.Image)resources.GetObject("chkMethods.Image");
			this.chkMethods.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft;
			this.chkMethods.Location = new System.Drawing.Point(140, 4);
			this.chkMethods.Name = "chkMethods";
			this.chkMethods.Size = new System.Drawing.Size(36, 20);
			this.chkMethods.TabIndex = 16;
			this.chkMethods.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
			this.Label4.BackColor = SystemColors.ControlDark;
			this.Label4.Dock = System.Windows.Forms.DockStyle.Bottom;
			this.Label4.ForeColor = SystemColors.Window;
			this.Label4.Location = new System.Drawing.Point(0, 244);
			this.Label4.Name = "Label4";
			this.Label4.Size = new System.Drawing.Size(252, 50);
			this.Label4.TabIndex = 21;
			this.Label4.Text = "Use the splitter to resize the description area.";
			this.AutoScaleBaseSize = new System.Drawing.Size(5, 13);
			this.BackColor = SystemColors.ControlDark;
			this.ClientSize = new System.Drawing.Size(252, 294);
			this.Controls.Add(this.Label5);
			this.Controls.Add(this.ListView1);
			this.Controls.Add(this.Splitter1);
			this.Controls.Add(this.Label3);
			this.Controls.Add(this.Label2);
			this.Controls.Add(this.Label1);
			this.Controls.Add(this.chkImplemented);
			this.Controls.Add(this.chkProperties);
			this.Controls.Add(this.chkEvents);
			this.Controls.Add(this.chkMethods);
			this.Controls.Add(this.Label4);
			this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None;
			this.Name = "frmTemplateSmartList";
			this.ShowInTaskbar = false;
			this.Text = "frmTemplateSmartList";
			this.ResumeLayout(false);
		}
		#endregion

		/// <summary>
		/// Keyed by element name, so a repeated name (such as an overloaded method) is stored only
		/// once, under its first occurrence.
		/// </summary>
		Hashtable colMethods = new Hashtable();
		Hashtable colEvents = new Hashtable();
		Hashtable colProperties = new Hashtable();

		/// <summary>
		/// Type is 0 for events, 1 for properties and 2 for methods, and doubles as the ImageList1
		/// index and the item Tag.
		/// </summary>
		private struct ElementInfo
		{
			public ElementInfo(string Name, int Type, bool IsImplemented)
			{
				this.Name = Name;
				this.Type = Type;
				this.IsImplemented = IsImplemented;
			}

			public string Name;
			public int Type;
			public bool IsImplemented;
		}

		private void InitParams()
		{
			GetData();
			FillListView();
		}
		public void FillListView()
		{
			// The list stays hidden while it is cleared and refilled, so it is not redrawn item by
			// item.
			ListView1.Visible = false;
			ListView1.Items.Clear();
			if (chkEvents.Checked)
				FillLVWfromCollection(ref colEvents);
			if (chkProperties.Checked)
				FillLVWfromCollection(ref colProperties);
			if (chkMethods.Checked)
				FillLVWfromCollection(ref colMethods);

			ListView1.Visible = true;
		}
		public void GetData()
		{
			System.ComponentModel.EventDescriptorCollection evntdc;
			// The fixed seed gives the same implemented flags on every run, as long as the
			// elements arrive in the same order.
			System.Random r = new Random(34);

			evntdc = System.ComponentModel.TypeDescriptor.GetEvents(ListView1);
			foreach (System.ComponentModel.EventDescriptor evntd in evntdc)
				AddElementToCollection(evntd.DisplayName, ref colEvents, 0, ref r);			
			this.Label1.Text = colEvents.Count.ToString();


			System.ComponentModel.PropertyDescriptorCollection propdc = System.ComponentModel.TypeDescriptor.GetProperties(ListView1);
			foreach (System.ComponentModel.PropertyDescriptor propd in propdc)
				AddElementToCollection(propd.DisplayName, ref colProperties, 1, ref r);
			this.Label2.Text = colProperties.Count.ToString();

			Type tipo = typeof(ListView);
			// DeclaredOnly with Public and Instance skips inherited methods but still includes
			// ListView's public property accessors.
			System.Reflection.BindingFlags f = System.Reflection.BindingFlags.DeclaredOnly;
			f = f | System.Reflection.BindingFlags.Public | System.Reflection.BindingFlags.Instance;

			System.Reflection.MethodInfo[] arrInfo = tipo.GetMethods(f);
			foreach (System.Reflection.MethodInfo info in arrInfo)
				AddElementToCollection(info.Name, ref colMethods, 2, ref r);
			this.Label3.Text = colMethods.Count.ToString();
		}
		private void AddElementToCollection(string Name, ref Hashtable c, int Type, ref Random r)
		{
			ElementInfo i = new ElementInfo(Name, Type, false);
			try
			{
				// Properties (Type 1) skip the draw, so they are never flagged.
				if (i.Type != 1)
				{
					double rnd = Math.Abs(r.Next());					
					// The first three digits are scaled by 250. For example, 1234567890 gives
					// 123/250 = 0.492, which truncates to 0 and sets the flag, while 987654321
					// gives 3.948, which truncates to 3 and leaves it unset. A draw with fewer
					// than three digits makes Substring throw, and that element is not added.
					rnd = Convert.ToDouble(rnd.ToString().Substring(0,3)) / 250;
					if ((int)rnd < 1)
						i.IsImplemented = true;
				}
				// Adding a duplicate key throws, and the empty catch keeps the earlier entry.
				c.Add(i.Name, i);
			}
			catch{}
		}
		private void FillLVWfromCollection(ref Hashtable c)
		{
			ElementInfo i;
			ListViewItem ii;
			Color col = Color.FromKnownColor(KnownColor.BlanchedAlmond);			
			foreach (string key in c.Keys)
			{
				i = (ElementInfo)c[key];
				// With chkImplemented on, only flagged entries are added; otherwise all are added
				// and flagged ones get the highlight colours.
				if (this.chkImplemented.Checked)
				{					
					if (i.IsImplemented)
					{
						// Type serves as the image index into SmallImageList.
						ii = ListView1.Items.Add(i.Name,i.Type);
						ii.BackColor = col;
						ii.ForeColor = Color.FromKnownColor(KnownColor.Black);							
						ii.Tag = i.Type;						
					}
				}
				else
				{
					ii = ListView1.Items.Add(i.Name,i.Type);
					ii.Tag = i.Type;
					if (i.IsImplemented) 
					{
						ii.BackColor = col;
						ii.ForeColor = Color.FromKnownColor(KnownColor.Black);
					}
				}
			}

		}
		private void frmTemplateSmartList_Load(object sender, System.EventArgs e)
		{
			// Subscribe Events
			chkEvents.CheckedChanged +=new EventHandler(chk_CheckedChanged);
			chkImplemented.CheckedChanged +=new EventHandler(chk_CheckedChanged);
			chkMethods.CheckedChanged +=new EventHandler(chk_CheckedChanged);
			chkProperties.CheckedChanged +=new EventHandler(chk_CheckedChanged);
			ListView1.MouseMove +=new MouseEventHandler(ListView1_MouseMove);
			ListView1.MouseDown +=new MouseEventHandler(ListView1_MouseDown);
			Splitter1.Move +=new EventHandler(Splitter1_Move);


			ListView1.Visible = false;
			ListView1.Columns[0].Width = ListView1.Width - 20;
			// Called directly so the list is laid out against the splitter before it is first
			// shown.
			Splitter1_Move(null, null);
			ListView1.Items[0].Selected = true;
			ListView1.Visible = true;
			ListView1.Focus();
		}
		private void Splitter1_Move(object sender, System.EventArgs e)
		{
			// The list fills the space from the bottom of Label5 to the top of the splitter. With
			// the designer values that is top 29, left 2, width 248 and height 242 - 29 = 213.
			ListView1.Top = Label5.Top + Label5.Height;
			ListView1.Left = Label4.Left + 2;
			ListView1.Width = Label4.Width - 4;
			ListView1.Height = Splitter1.Top - (Label5.Top + Label5.Height);
		}
		private void chk_CheckedChanged(object sender, System.EventArgs e)
		{
			// The list is rebuilt only while the form is shown.
			if (this.Visible)
				FillListView();
		}
		private void ListView1_MouseMove(object sender, System.Windows.Forms.MouseEventArgs e)
		{
			ListView1.Focus();
			// Hit-testing at a fixed x of 15 makes any point along a row select that row as the
			// pointer moves over it.
			ListViewItem Item = ListView1.GetItemAt(15, e.Y);
			if (Item != null) 
			{				
				Item.Selected = true;
				Item.Focused = true;
			}
		}
		private void ListView1_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
		{
			// Clicking empty space leaves no selected item (so does an empty list): nothing to pick.
			if (ListView1.SelectedItems.Count == 0) return;
			if (((e.Button & System.Windows.Forms.MouseButtons.Left) != 0) && (ParentDDButton != null))
			{
				ValueToSet = ListView1.SelectedItems[0].Text;
				// Tag holds the boxed int set in FillLVWfromCollection, so this unboxing cast
				// matches.
				Type = (int)ListView1.SelectedItems[0].Tag;                
				// ValueToSet and Type are assigned before the notification so the listener can
				// read them.
				ParentDDButton.RaiseEventNotify();
				ListView1.Enabled = false;
				ParentDDButton.HideDroppedForm();
			}
		}

	}
}
