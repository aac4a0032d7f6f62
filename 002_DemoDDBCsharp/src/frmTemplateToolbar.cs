/*
 * A tool-window form that shows one of five groups of 25 user names in a list, with the toolbar
 * buttons working as a one-of-five group selector. On Load it fills the first group, replaces the
 * designer's toolbar buttons with five new ones and hooks the list's click and hover handlers.
 * Hovering selects the item under the pointer. A click copies the selected item's text to
 * ValueToSet, then calls RaiseEventNotify and HideDroppedForm on ParentDDButton when it is
 * assigned.
 */
using System;
using System.Drawing;
using System.ComponentModel;
using System.Windows.Forms;
using AlterS;

namespace DemoDDB_Csharp
{
	/// <summary>
	/// Summary description for frmTemplateToolbar.
	/// </summary>
	public class frmTemplateToolbar : System.Windows.Forms.Form
	{
		internal System.Windows.Forms.ImageList ImageList1;
		internal System.Windows.Forms.ToolBar ToolBar1;
		internal System.Windows.Forms.ToolBarButton ToolBarButton1;
		internal System.Windows.Forms.ListView ListView1;
		private System.ComponentModel.IContainer components;
		/// <summary>
		/// Name prefix per group; the toolbar button with ImageIndex k shows the group using
		/// arrPref[k].
		/// </summary>
		private string[] arrPref = {"US_","UK_","CAN_","GR_","RUS_"};
		public DDButton ParentDDButton;
		public string ValueToSet;

		public frmTemplateToolbar()
		{
			//
			// Required for Windows Form Designer support
			//
			InitializeComponent();
		}

		/// <summary>
		/// Clean up any resources being used.
		/// </summary>
		protected override void Dispose( bool disposing )
		{
			if( disposing )
			{
				if (components != null) 
				{
					components.Dispose();
				}
			}
			base.Dispose( disposing );
		}

		#region Windows Form Designer generated code
		/// <summary>
		/// Required method for Designer support - do not modify
		/// the contents of this method with the code editor.
		/// </summary>
		private void InitializeComponent()
		{
			this.components = new System.ComponentModel.Container();
			System.Resources.ResourceManager resources = new System.Resources.ResourceManager(typeof(frmTemplateToolbar));
			this.ImageList1 = new System.Windows.Forms.ImageList(this.components);
			this.ToolBar1 = new System.Windows.Forms.ToolBar();
			this.ToolBarButton1 = new System.Windows.Forms.ToolBarButton();
			this.ListView1 = new System.Windows.Forms.ListView();
			this.SuspendLayout();
			// 
			// ImageList1
			// 
			this.ImageList1.ImageSize = new System.Drawing.Size(16, 16);
			this.ImageList1.ImageStream = ((System.Windows.Forms.ImageListStreamer)(resources.GetObject("ImageList1.ImageStream")));
			this.ImageList1.TransparentColor = System.Drawing.Color.Transparent;
			// 
			// ToolBar1
			// 
			this.ToolBar1.AutoSize = false;
			this.ToolBar1.Buttons.AddRange(new System.Windows.Forms.ToolBarButton[] {
																						this.ToolBarButton1});
			this.ToolBar1.ButtonSize = new System.Drawing.Size(16, 16);
			this.ToolBar1.DropDownArrows = true;
			this.ToolBar1.ImageList = this.ImageList1;
			this.ToolBar1.Location = new System.Drawing.Point(0, -2);
			this.ToolBar1.Name = "ToolBar1";
			this.ToolBar1.ShowToolTips = true;
			this.ToolBar1.Size = new System.Drawing.Size(208, 28);
			this.ToolBar1.TabIndex = 1;
			this.ToolBar1.ButtonClick += new System.Windows.Forms.ToolBarButtonClickEventHandler(this.ToolBar1_ButtonClick);
			// 
			// ToolBarButton1
			// 
			this.ToolBarButton1.ImageIndex = 4;
			this.ToolBarButton1.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton;
			// 
			// ListView1
			// 
			this.ListView1.BackColor = System.Drawing.SystemColors.Window;
			this.ListView1.BorderStyle = System.Windows.Forms.BorderStyle.None;
			this.ListView1.Dock = System.Windows.Forms.DockStyle.Fill;
			this.ListView1.LabelWrap = false;
			this.ListView1.Location = new System.Drawing.Point(0, 26);
			this.ListView1.MultiSelect = false;
			this.ListView1.Name = "ListView1";
			this.ListView1.Size = new System.Drawing.Size(208, 154);
			this.ListView1.TabIndex = 2;
			// 
			// frmTemplateToolbar
			// 
			this.AutoScaleBaseSize = new System.Drawing.Size(5, 13);
			this.ClientSize = new System.Drawing.Size(208, 180);
			this.ControlBox = false;
			this.Controls.Add(this.ListView1);
			this.Controls.Add(this.ToolBar1);
			this.DockPadding.Top = -2;
			this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow;
			this.Name = "frmTemplateToolbar";
			this.ShowInTaskbar = false;
			this.Load += new System.EventHandler(this.frmTB_Load);
			this.ResumeLayout(false);

		}
		#endregion

		private void frmTB_Load(object sender, System.EventArgs e)
		{	
			FillList(1);
			ToolBar1.ImageList = ImageList1;
			ToolBar1.Buttons.Clear();
			
			for (int i=1; i<=5; i++)	
			{
				ToolBarButton tbb = new ToolBarButton();
				tbb.ImageIndex = i-1;
				ToolBar1.Buttons.Add(tbb);
			}
			
			ToolBar1.Buttons[0].Pushed = true;
			
			ListView1.View = View.List;
			ListView1.Click +=new EventHandler(ListView1_Click);
			this.ListView1.MouseMove +=new MouseEventHandler(ListView1_MouseMove);
		}
		
		private void FillList(int index)
		{
			ListView1.Clear();
			// index is 1-based: FillList(1) uses the arrPref[0] prefix followed by user1 through
			// user25.
			for (int i=1; i<=25; i++) ListView1.Items.Add(arrPref[index-1] + "user" + i.ToString());
			return;
		}
		
		private void ToolBar1_ButtonClick(object sender, System.Windows.Forms.ToolBarButtonClickEventArgs e)
		{
			// Clicking the button that is already pushed keeps the current list. Buttons are
			// matched by ImageIndex, which frmTB_Load makes unique from 0 to 4, so clicking
			// ImageIndex 2 pushes it, releases the others and calls FillList(3).
			if (e.Button.Pushed) return;
			foreach (ToolBarButton tbb2 in ToolBar1.Buttons)
			{
				if (tbb2.ImageIndex != e.Button.ImageIndex)
				{
					if (tbb2.Pushed) tbb2.Pushed = false;
				}
				else
				{
					tbb2.Pushed = true;
					FillList(tbb2.ImageIndex+1);
				}
			}
		}

		private void ListView1_Click(object sender, EventArgs e)
		{
			try
			{
				if (this.ParentDDButton != null)
				{
					// With nothing selected, SelectedItems[0] throws, and the catch leaves
					// ValueToSet and the form as they were.
					this.ValueToSet = ListView1.SelectedItems[0].Text;
					this.ParentDDButton.RaiseEventNotify();
					this.ParentDDButton.HideDroppedForm();
				}
			}
			catch{}
		}

		private void ListView1_MouseMove(object sender, MouseEventArgs e)
		{
			try
			{
				ListViewItem Item = this.ListView1.GetItemAt(e.X, e.Y);
				if (Item != null) 
				{
					Item.Selected = true;
					Item.Focused = true;
				}
			}
			catch{}
		}
	}
}
