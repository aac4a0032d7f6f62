using System;
using System.Drawing;
using System.ComponentModel;
using System.Windows.Forms;

namespace DemoDDB_Csharp
{
	/// <summary>
	/// Summary description for frmTemplateTreeView.
	/// </summary>
	public class frmTemplateTreeView : System.Windows.Forms.Form
	{
		public AlterS.DDButton ParentDDButton;
		public string ValueToSet;
		public bool SupressDataExch;
		internal TreeViewWithNoBeepOnEnter tvw;
		internal AlterS.Grip Grip1;
		/// <summary>
		/// Required designer variable.
		/// </summary>
		private System.ComponentModel.Container components = null;

		public frmTemplateTreeView()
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
		private void InitializeComponent() {
			this.Grip1 = new AlterS.Grip();
			this.tvw = new TreeViewWithNoBeepOnEnter();
			this.SuspendLayout();
			// 
			// Grip1
			// 
			this.Grip1.AdjustXShift = 1;
			this.Grip1.AdjustYShift = 1;
			this.Grip1.AutoAdjustPosition = true;
			this.Grip1.BackColor = System.Drawing.Color.Yellow;
			this.Grip1.EdgeStyle = AlterS.GripEnum.EdgeStyles.egsHide;
			this.Grip1.Location = new System.Drawing.Point(180, 132);
			this.Grip1.Name = "Grip1";
			this.Grip1.ResizeDirection = AlterS.GripEnum.GripResizeDirection.grdTopLeft;
			this.Grip1.Size = new System.Drawing.Size(8, 8);
			this.Grip1.Style = AlterS.GripEnum.GripStyles.grsCtrBotRight;
			this.Grip1.TabIndex = 3;
			this.Grip1.TabStop = false;
			// 
			// tvw
			// 
			this.tvw.Dock = System.Windows.Forms.DockStyle.Fill;
			this.tvw.ImageIndex = -1;
			this.tvw.Location = new System.Drawing.Point(0, 0);
			this.tvw.Name = "tvw";
			this.tvw.Nodes.AddRange(new System.Windows.Forms.TreeNode[] {
																			 new System.Windows.Forms.TreeNode("Use the small yellow square to resize the drop-down part"),
																			 new System.Windows.Forms.TreeNode("Australia", new System.Windows.Forms.TreeNode[] {
																																									new System.Windows.Forms.TreeNode("Canberra"),
																																									new System.Windows.Forms.TreeNode("Melbourne"),
																																									new System.Windows.Forms.TreeNode("Sydney")}),
																			 new System.Windows.Forms.TreeNode("Germany", new System.Windows.Forms.TreeNode[] {
																																								   new System.Windows.Forms.TreeNode("Berlin"),
																																								   new System.Windows.Forms.TreeNode("Dresden"),
																																								   new System.Windows.Forms.TreeNode("Munich")}),
																			 new System.Windows.Forms.TreeNode("United States", new System.Windows.Forms.TreeNode[] {
																																										new System.Windows.Forms.TreeNode("Dallas"),
																																										new System.Windows.Forms.TreeNode("New-York"),
																																										new System.Windows.Forms.TreeNode("Washington")})});
			this.tvw.SelectedImageIndex = -1;
			this.tvw.Size = new System.Drawing.Size(212, 164);
			this.tvw.TabIndex = 2;
			// 
			//
			// frmTemplateTreeView
			//
			this.AutoScaleBaseSize = new System.Drawing.Size(5, 13);
			this.ClientSize = new System.Drawing.Size(212, 164);
			this.Controls.Add(this.Grip1);
			this.Controls.Add(this.tvw);
			this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None;
			this.Name = "frmTemplateTreeView";
			this.ShowInTaskbar = false;
			this.Text = "frmTemplateTreeView";
			this.Load += new System.EventHandler(this.frmTemplateTreeView_Load);
			this.ResumeLayout(false);

		}
		#endregion

		//---
		private void frmTemplateTreeView_Load(object sender, System.EventArgs e) {
			//--pass a reference of the grip to the grip's control
			object refToForm = this;
			// The grip gets the form, not the tree, so dragging it resizes the whole drop-down.
			this.Grip1.SetObjectToResize(ref refToForm);
			this.tvw.Nodes[0].EnsureVisible();
			this.tvw.BorderStyle = BorderStyle.FixedSingle;
			// Cleared on each load so a flag left by an expand or collapse before a reload does
			// not swallow the first click.
			this.SupressDataExch = false;
			this.tvw.MouseUp += new MouseEventHandler(this.tvw_MouseUp);
			this.tvw.BeforeCollapse += new TreeViewCancelEventHandler(this.tvw_BeforeCollapse);
			this.tvw.BeforeExpand += new TreeViewCancelEventHandler(this.tvw_BeforeExpand);
			this.tvw.MouseMove += new MouseEventHandler(this.tvw_MouseMove);
			this.tvw.KeyDown += new KeyEventHandler(this.tvw_KeyDown);
			this.tvw.KeyUp += new KeyEventHandler(this.tvw_KeyUp);
		}
		// ---
		protected override void OnResize(EventArgs e)
		{
			// Keeps the form at least 10 by 10 pixels so the grip stays reachable.
			if(this.Width <= 10) this.Width = 10;
			if(this.Height <= 10) this.Height = 10;
			this.tvw.Focus();	//--refresh the tvw's appearance
			base.OnResize(e);
		}

		//---
		private void tvw_MouseUp(object sender, MouseEventArgs e)
		{
			Point pp = new Point();
			pp.X = e.X; pp.Y = e.Y;
			// A click on empty space below the last node picks nothing.
			if(this.tvw.GetNodeAt(pp) == null) return;	//--the click was made below an item

			// A click that expanded or collapsed a node only clears the flag; the next click on a
			// node picks it.
			if(this.SupressDataExch)
				this.SupressDataExch = false;
			else
				if(e.Button == MouseButtons.Left && this.ParentDDButton != null)
			{//--send the text value of the item and close drop-down form
				// FullPath joins node texts with the tree's separator, e.g. "Germany\Berlin".
				this.ValueToSet = this.tvw.SelectedNode.FullPath;
				// Set before Notify; the before-drop handler enables the form again on the next
				// drop.
				this.Enabled = false;	//--because when Notify handler is called first time
				//-- is possible to be disabled and not reenabled
				this.ParentDDButton.RaiseEventNotify();
				this.ParentDDButton.HideDroppedForm();
			}
		}

		//--don't drop down when user expands tvw
		private void tvw_BeforeCollapse(object sender, TreeViewCancelEventArgs e) {this.SupressDataExch = true;}
		/// <summary>
		/// Both expand and collapse set the flag, so the MouseUp from clicking a plus or minus box
		/// does not close the list.
		/// </summary>
		private void tvw_BeforeExpand(object sender, TreeViewCancelEventArgs e) {this.SupressDataExch = true;}
		//--an expand or collapse by the keyboard has no MouseUp to swallow
		private void tvw_KeyUp(object sender, KeyEventArgs e) {this.SupressDataExch = false;}

		//--select the node under mouse
		private void tvw_MouseMove(object sender, MouseEventArgs e)
		{
			Point pp = new Point();
			pp.X = e.X; pp.Y = e.Y;
			TreeNode node = this.tvw.GetNodeAt(pp);
			// Selection follows the mouse, so MouseUp picks the node under the pointer.
			if(node != null) this.tvw.SelectedNode = node;
		}

		// ---
		private void tvw_KeyDown(object sender, KeyEventArgs e)
		{
			TreeView t = this.tvw;
			switch(e.KeyCode)
			{
				case Keys.Enter:
				{
					if(this.ParentDDButton != null)
					{
						// Enter uses the current selection, which may have been set by hovering.
						this.ValueToSet = t.SelectedNode.FullPath;
						this.ParentDDButton.RaiseEventNotify();
						this.ParentDDButton.HideDroppedForm();
					}
					e.Handled = true;	//--discard this key press
					break;
				}
				case Keys.Escape:
				{
					if(this.ParentDDButton != null)
						this.ParentDDButton.HideDroppedForm();
					e.Handled = true;	//--discard this key press
					break;
				}
				case Keys.Up:
				{
					// Up on the first top-level node hands focus back to the text box; elsewhere
					// it moves within the tree.
					if(t.SelectedNode.Parent == null & t.SelectedNode.Index == 0)
						if(this.ParentDDButton != null)
						{
							this.ParentDDButton.ReturnFocusToParentControl();
							e.Handled = true;	//--discard this key press
						}
					break;
				}
			}
		}
	}
}
