using System.Drawing;
using System.ComponentModel;
using System.Windows.Forms;

namespace DemoDDB_Csharp
{
	/// <summary>
	/// Summary description for frmDialog.
	/// </summary>
	public class frmDialog : System.Windows.Forms.Form
	{
		/// <summary>
		/// While this is null, WndProc passes messages straight to the base form.
		/// </summary>
		public AlterS.DDButton aux;

		/// <summary>
		/// Required designer variable.
		/// </summary>
		private System.ComponentModel.Container components = null;
		private DropDownTreeView_Editable testControl1;
		/// <summary>
		/// Only this control is added to the form; testControl1 is built but never placed in
		/// Controls.
		/// </summary>
		private DropDownTreeView_Editable dropDownTreeView_Editable1;
	

		public frmDialog()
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
				if( components != null )
					components.Dispose();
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
			this.testControl1 = new DropDownTreeView_Editable();
			this.dropDownTreeView_Editable1 = new DropDownTreeView_Editable();
			this.SuspendLayout();
			// 
			// testControl1
			// 
			this.testControl1.Location = new System.Drawing.Point(48, 40);
			this.testControl1.Name = "testControl1";
			this.testControl1.Size = new System.Drawing.Size(288, 21);
			this.testControl1.TabIndex = 0;
			// 
			// dropDownTreeView_Editable1
			// 
			this.dropDownTreeView_Editable1.Location = new System.Drawing.Point(64, 40);
			this.dropDownTreeView_Editable1.Name = "dropDownTreeView_Editable1";
			this.dropDownTreeView_Editable1.Size = new System.Drawing.Size(284, 21);
			this.dropDownTreeView_Editable1.TabIndex = 0;
			// 
			// frmDialog
			// 
			this.AutoScaleBaseSize = new System.Drawing.Size(5, 13);
			this.ClientSize = new System.Drawing.Size(392, 106);
			this.Controls.Add(this.dropDownTreeView_Editable1);
			this.Name = "frmDialog";
			this.ShowInTaskbar = false;
			this.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide;
			this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
			this.Text = "frmDialog";
			this.ResumeLayout(false);

		}
		#endregion
		
		// This override is needed for DDButton to work
		protected override void WndProc(ref System.Windows.Forms.Message m)
		{//--word around to get messages from spinner and other controls
			// Messages go to the button before the form handles them, so the button sees every
			// message of this window.
			if(this.aux != null)
				this.aux.PMSG(ref m);
			base.WndProc(ref m);
		}
	}
}
