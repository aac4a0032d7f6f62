/*
 * Shows users, groups and computers on three tabs of a borderless drop-down form. Hovering over a
 * list selects and focuses the item under the mouse. A click or Enter commits that item through
 * SetValue, while Escape only closes the form. While ParentDDButton is null, clicks and keys
 * change nothing but the list selection.
 */
using System;
using System.Drawing;
using System.ComponentModel;
using System.Windows.Forms;

namespace DemoDDB_Csharp
{
	/// <summary>
	/// Drop-down form with three tabs of lists: a pick sets TextToSet and ObjType (the list's Tag, also the icon
	/// index into ImageList1) and tells the owning DDButton.
	/// </summary>
	public class frmTemplateTab : System.Windows.Forms.Form
	{
		public AlterS.DDButton ParentDDButton;
		/// <summary>
		/// TextToSet and ObjType keep the last pick until the next one, and nothing here resets
		/// them when the form hides.
		/// </summary>
		public string TextToSet;
		public int ObjType;

		internal System.Windows.Forms.TabControl TabControl1;
		internal System.Windows.Forms.TabPage TabPage1;
		internal System.Windows.Forms.ListBox ListBox1;
		internal System.Windows.Forms.ImageList ImageList1;
		internal System.Windows.Forms.TabPage TabPage2;
		internal System.Windows.Forms.ListBox ListBox2;
		internal System.Windows.Forms.TabPage TabPage3;
		internal System.Windows.Forms.ListBox ListBox3;
		private System.ComponentModel.IContainer components;

		public frmTemplateTab()
		{
			InitializeComponent();
		}

		protected override void Dispose( bool disposing )
		{
			if( disposing )
			{
				if (components != null)
					components.Dispose();
			}
			base.Dispose( disposing );
		}

		#region Windows Form Designer generated code
		/// <summary>
		/// The pages are added in the order Users, Computers, Groups, so Groups is the last tab
		/// even though its Tag and TabIndex are 1. All three lists share the same three handlers.
		/// </summary>
		private void InitializeComponent()
		{
			this.components = new System.ComponentModel.Container();
			System.Resources.ResourceManager resources = new System.Resources.ResourceManager(typeof(frmTemplateTab));
			this.TabControl1 = new System.Windows.Forms.TabControl();
			this.TabPage1 = new System.Windows.Forms.TabPage();
			this.ListBox1 = new System.Windows.Forms.ListBox();
			this.TabPage3 = new System.Windows.Forms.TabPage();
			this.ListBox3 = new System.Windows.Forms.ListBox();
			this.TabPage2 = new System.Windows.Forms.TabPage();
			this.ListBox2 = new System.Windows.Forms.ListBox();
			this.ImageList1 = new System.Windows.Forms.ImageList(this.components);
			this.TabControl1.SuspendLayout();
			this.TabPage1.SuspendLayout();
			this.TabPage3.SuspendLayout();
			this.TabPage2.SuspendLayout();
			this.SuspendLayout();
			// 
			// TabControl1
			// 
			this.TabControl1.Controls.Add(this.TabPage1);
			this.TabControl1.Controls.Add(this.TabPage3);
			this.TabControl1.Controls.Add(this.TabPage2);
			this.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill;
			this.TabControl1.ImageList = this.ImageList1;
			this.TabControl1.Location = new System.Drawing.Point(0, 0);
			this.TabControl1.Name = "TabControl1";
			this.TabControl1.Padding = new System.Drawing.Point(0, 0);
			this.TabControl1.SelectedIndex = 0;
			this.TabControl1.Size = new System.Drawing.Size(236, 160);
			this.TabControl1.TabIndex = 0;
			// 
			// TabPage1
			// 
			this.TabPage1.BackColor = System.Drawing.SystemColors.Window;
			this.TabPage1.Controls.Add(this.ListBox1);
			this.TabPage1.DockPadding.All = 2;
			this.TabPage1.ImageIndex = 0;
			this.TabPage1.Location = new System.Drawing.Point(4, 23);
			this.TabPage1.Name = "TabPage1";
			this.TabPage1.Size = new System.Drawing.Size(228, 133);
			this.TabPage1.TabIndex = 0;
			this.TabPage1.Text = "Users";
			// 
			// ListBox1
			// 
			this.ListBox1.BackColor = System.Drawing.SystemColors.Window;
			this.ListBox1.BorderStyle = System.Windows.Forms.BorderStyle.None;
			this.ListBox1.Dock = System.Windows.Forms.DockStyle.Fill;
			this.ListBox1.IntegralHeight = false;
			this.ListBox1.Items.AddRange(new object[] {"User 1", "User 2", "User 3", "User 4", "User 5", "User 6", "User 7", "User 8", "User 9", "User 10", "User 11", "User 12", "User 13"});
			this.ListBox1.Location = new System.Drawing.Point(2, 2);
			this.ListBox1.Name = "ListBox1";
			this.ListBox1.Size = new System.Drawing.Size(224, 129);
			this.ListBox1.TabIndex = 0;
			this.ListBox1.Tag = "0";
			this.ListBox1.Click += new System.EventHandler(this.ListBox_Click);
			this.ListBox1.KeyDown += new System.Windows.Forms.KeyEventHandler(this.ListBox1_KeyDown);
			this.ListBox1.MouseMove += new System.Windows.Forms.MouseEventHandler(this.ListBox_MouseMove);
			// 
			// TabPage3
			// 
			this.TabPage3.BackColor = System.Drawing.SystemColors.Window;
			this.TabPage3.Controls.Add(this.ListBox3);
			this.TabPage3.DockPadding.All = 2;
			this.TabPage3.ImageIndex = 2;
			this.TabPage3.Location = new System.Drawing.Point(4, 23);
			this.TabPage3.Name = "TabPage3";
			this.TabPage3.Size = new System.Drawing.Size(228, 133);
			this.TabPage3.TabIndex = 2;
			this.TabPage3.Text = "Computers";
			// 
			// ListBox3
			// 
			this.ListBox3.BackColor = System.Drawing.SystemColors.Window;
			this.ListBox3.BorderStyle = System.Windows.Forms.BorderStyle.None;
			this.ListBox3.Dock = System.Windows.Forms.DockStyle.Fill;
			this.ListBox3.IntegralHeight = false;
			this.ListBox3.Items.AddRange(new object[] {"Exchange server", "BDC", "Central Store", "Distributive server", "PDC", "SQL server"});
			this.ListBox3.Location = new System.Drawing.Point(2, 2);
			this.ListBox3.Name = "ListBox3";
			this.ListBox3.Size = new System.Drawing.Size(224, 129);
			this.ListBox3.TabIndex = 1;
			this.ListBox3.Tag = "2";
			this.ListBox3.Click += new System.EventHandler(this.ListBox_Click);
			this.ListBox3.KeyDown += new System.Windows.Forms.KeyEventHandler(this.ListBox1_KeyDown);
			this.ListBox3.MouseMove += new System.Windows.Forms.MouseEventHandler(this.ListBox_MouseMove);
			// 
			// TabPage2
			// 
			this.TabPage2.BackColor = System.Drawing.SystemColors.Window;
			this.TabPage2.Controls.Add(this.ListBox2);
			this.TabPage2.DockPadding.All = 2;
			this.TabPage2.ImageIndex = 1;
			this.TabPage2.Location = new System.Drawing.Point(4, 23);
			this.TabPage2.Name = "TabPage2";
			this.TabPage2.Size = new System.Drawing.Size(228, 133);
			this.TabPage2.TabIndex = 1;
			this.TabPage2.Text = "Groups";
			// 
			// ListBox2
			// 
			this.ListBox2.BackColor = System.Drawing.SystemColors.Window;
			this.ListBox2.BorderStyle = System.Windows.Forms.BorderStyle.None;
			this.ListBox2.Dock = System.Windows.Forms.DockStyle.Fill;
			this.ListBox2.IntegralHeight = false;
			this.ListBox2.Items.AddRange(new object[] {"Admins", "Asia_all", "Backup operators", "Enterprise Admins", "Europe_all", "USA_all"});
			this.ListBox2.Location = new System.Drawing.Point(2, 2);
			this.ListBox2.Name = "ListBox2";
			this.ListBox2.Size = new System.Drawing.Size(224, 129);
			this.ListBox2.TabIndex = 1;
			this.ListBox2.Tag = "1";
			this.ListBox2.Click += new System.EventHandler(this.ListBox_Click);
			this.ListBox2.KeyDown += new System.Windows.Forms.KeyEventHandler(this.ListBox1_KeyDown);
			this.ListBox2.MouseMove += new System.Windows.Forms.MouseEventHandler(this.ListBox_MouseMove);
			// 
			// ImageList1
			// 
			this.ImageList1.ImageSize = new System.Drawing.Size(16, 16);
			this.ImageList1.ImageStream = ((System.Windows.Forms.ImageListStreamer)(resources.GetObject("ImageList1.ImageStream")));
			this.ImageList1.TransparentColor = System.Drawing.Color.Transparent;
			// 
			// frmTemplateTab
			// 
			this.AutoScaleBaseSize = new System.Drawing.Size(5, 13);
			this.BackColor = System.Drawing.SystemColors.Control;
			this.ClientSize = new System.Drawing.Size(236, 160);
			this.Controls.Add(this.TabControl1);
			this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None;
			this.Name = "frmTemplateTab";
			this.ShowInTaskbar = false;
			this.Text = "frmTemplateTab";
			this.TabControl1.ResumeLayout(false);
			this.TabPage1.ResumeLayout(false);
			this.TabPage3.ResumeLayout(false);
			this.TabPage2.ResumeLayout(false);
			this.ResumeLayout(false);
		}
		#endregion

		private void ListBox_MouseMove(object sender, System.Windows.Forms.MouseEventArgs e)
		{
			ListBox oListbox = (ListBox)sender;
			// IndexFromPoint returns -1 below the last item, so hovering over blank space keeps the selection.
			int iIndex = oListbox.IndexFromPoint(e.X, e.Y);
			if (iIndex >= 0 && iIndex <= oListbox.Items.Count)
				oListbox.SelectedIndex = iIndex;
			// Focusing on every move lets the hovered list receive Enter and Escape without a
			// click first.
			oListbox.Focus();
		}

		private void ListBox_Click(object sender, System.EventArgs e)
		{
			SetValue((ListBox)sender);
		}

		private void ListBox1_KeyDown(object sender, System.Windows.Forms.KeyEventArgs e)
		{
			if (e.KeyCode == Keys.Enter)
				SetValue((ListBox)sender);
			// Escape closes the form without notifying, so the earlier TextToSet and ObjType stay
			// as they were.
			if (e.KeyCode == Keys.Escape)
			{
				if (ParentDDButton != null)
					ParentDDButton.HideDroppedForm();
			}
		}

		private void SetValue(ListBox sender)
		{
			// With no item selected yet (Enter, or a click on blank space) there is nothing to set.
			if (ParentDDButton != null && sender.SelectedItem != null)
			{
				TextToSet = sender.SelectedItem.ToString();
				// Tags "0", "1", "2" match each tab's ImageIndex, so ObjType doubles as the icon index.
				ObjType = Convert.ToInt32(sender.Tag);
				// Both fields are set before the notify so the parent's handler can read them.
				ParentDDButton.RaiseEventNotify();
				// The form hides only after the notify, so the handler runs while it is still
				// shown.
				ParentDDButton.HideDroppedForm();
			}
		}
	}
}
