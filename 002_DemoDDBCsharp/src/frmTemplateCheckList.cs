/*
 * Shows a list of topics to check, an OK button and a size grip that resizes this form. Load ties
 * the grip to the form, fills the list and hooks focus and repaint handlers. When OK is clicked,
 * the number of checked items goes into ValueToSet as text. The parent DDButton is then told
 * through RaiseEventNotify, so its handler can read that value, and the dropped form is hidden. OK
 * does nothing while ParentDDButton is null.
 */
using System;
using System.Drawing;
using System.ComponentModel;
using System.Windows.Forms;

namespace DemoDDB_Csharp
{
	/// <summary>
	/// Summary description for frmTemplateCheckList.
	/// </summary>
	public class frmTemplateCheckList : System.Windows.Forms.Form
	{
		//Object to communicate ParentForm --> DropDown Form
		public AlterS.DDButton ParentDDButton;

		//Value to communicate to parent form
		public string ValueToSet;

		internal System.Windows.Forms.Button cmdOK;
		internal System.Windows.Forms.CheckedListBox CheckedListBox1;
		/// <summary>
		/// Size grip set in Load to resize this whole form, and repainted after activation and
		/// after each resize.
		/// </summary>
		internal AlterS.Grip Grip1;

		private System.ComponentModel.Container components = null;
		
		//===================== * INITIALIZE / FINALIZE * =======================
		public frmTemplateCheckList()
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
				if(components != null)
				{
					components.Dispose();
				}
			}
			base.Dispose( disposing );
		}
		//============================================================================

		//========================= * CODING GENERATED * =============================
		//NOTE: The following procedure is required by the Windows Form Designer
		//It can be modified using the Windows Form Designer.
		//Do not modify it using the code editor.
		private void InitializeComponent()
		{
			this.cmdOK = new System.Windows.Forms.Button();
			this.CheckedListBox1 = new System.Windows.Forms.CheckedListBox();
			this.Grip1 = new AlterS.Grip();
			this.SuspendLayout();
			// 
			// cmdOK
			// 
			this.cmdOK.Anchor = System.Windows.Forms.AnchorStyles.Bottom;
			this.cmdOK.BackColor = System.Drawing.Color.WhiteSmoke;
			this.cmdOK.FlatStyle = System.Windows.Forms.FlatStyle.Popup;
			this.cmdOK.Location = new System.Drawing.Point(51, 145);
			this.cmdOK.Name = "cmdOK";
			this.cmdOK.Size = new System.Drawing.Size(92, 24);
			this.cmdOK.TabIndex = 7;
			this.cmdOK.Text = "&OK";
			this.cmdOK.Click += new System.EventHandler(this.cmdOK_Click);
			// 
			// CheckedListBox1
			// 
			this.CheckedListBox1.BackColor = System.Drawing.Color.WhiteSmoke;
			this.CheckedListBox1.BorderStyle = System.Windows.Forms.BorderStyle.None;
			this.CheckedListBox1.CheckOnClick = true;
			this.CheckedListBox1.Dock = System.Windows.Forms.DockStyle.Fill;
			this.CheckedListBox1.IntegralHeight = false;
			this.CheckedListBox1.Location = new System.Drawing.Point(2, 2);
			this.CheckedListBox1.Name = "CheckedListBox1";
			this.CheckedListBox1.Size = new System.Drawing.Size(191, 137);
			this.CheckedListBox1.TabIndex = 4;
			// 
			// Grip1
			// 
			this.Grip1.AdjustXShift = 1;
			this.Grip1.AdjustYShift = 1;
			this.Grip1.AutoAdjustPosition = true;
			this.Grip1.BackColor = System.Drawing.SystemColors.Control;
			this.Grip1.EdgeStyle = AlterS.GripEnum.EdgeStyles.None;
			this.Grip1.Location = new System.Drawing.Point(172, 152);
			this.Grip1.Name = "Grip1";
			this.Grip1.ResizeDirection = AlterS.GripEnum.GripResizeDirection.BottomRight;
			this.Grip1.Size = new System.Drawing.Size(17, 17);
			this.Grip1.Style = AlterS.GripEnum.GripStyles.SizeGrip;
			this.Grip1.TabIndex = 6;
			this.Grip1.TabStop = false;
			// 
			// frmTemplateCheckList
			// 
			this.AutoScaleBaseSize = new System.Drawing.Size(5, 13);
			this.BackColor = System.Drawing.SystemColors.Control;
			this.ClientSize = new System.Drawing.Size(194, 174);
			this.ControlBox = false;
			this.Controls.Add(this.cmdOK);
			this.Controls.Add(this.Grip1);
			this.Controls.Add(this.CheckedListBox1);
			this.DockPadding.Bottom = 35;
			this.DockPadding.Left = 2;
			this.DockPadding.Right = 1;
			this.DockPadding.Top = 2;
			this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
			this.MaximizeBox = false;
			this.MinimizeBox = false;
			this.Name = "frmTemplateCheckList";
			this.ShowInTaskbar = false;
			this.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide;
			this.Load += new System.EventHandler(this.frmTemplateCheckList_Load);
			this.ResumeLayout(false);

		}
		//==============================================================================

		//================================= * METHODS * ================================
		private void frmTemplateCheckList_Load(object sender, System.EventArgs e)
		{
			//Setting the size grip
			//NOTE: In this case, the object to use 'SetObjectToResize'
			//      MUST be displayed on the Form (i.e. assign 'Me')
			Object ctrl = this;
			// A variable is needed because SetObjectToResize takes its argument by ref, and 'this'
			// cannot be passed by ref in a class.
			Grip1.SetObjectToResize(ref ctrl);
			Grip1.Refresh();

			//Add items in the checkedListBox
			CheckedListBox1.Items.Add("MSDN, Books and Periodicals");
			CheckedListBox1.Items.Add("MSDN, Knowledge Base");
			CheckedListBox1.Items.Add("MSDN, Office Development");
			CheckedListBox1.Items.Add("MSDN, Technical Articles and Backgrounders");
			CheckedListBox1.Items.Add("Platform SDK, COM and ActiveX Object Services");
			CheckedListBox1.Items.Add("Platform SDK, Database and Messaging Services");
			CheckedListBox1.Items.Add("Platform SDK, Graphics and Multimedia Services");
			CheckedListBox1.Items.Add("Platform SDK, Iternet/Intranet/Extranet Services");
			CheckedListBox1.Items.Add("Platform SDK, Networking and Distributed Services");
			CheckedListBox1.Items.Add("Platform SDK, Reference");
			CheckedListBox1.Items.Add("Platform SDK, Setup and Systems Management");
			CheckedListBox1.Items.Add("Platform SDK, User Interface Services");
			CheckedListBox1.Items.Add("Platform SDK, Windows Base Services");
			CheckedListBox1.Items.Add("Platform SDK, Windows Programming Guidelines");
			CheckedListBox1.Items.Add("Repository 2.0 Documentation");
			CheckedListBox1.Items.Add("Visual Basic Documentation");
			CheckedListBox1.Items.Add("Visual C++ Documentation");

			//Attempting to set Focus...
			this.CheckedListBox1.MouseDown +=new System.Windows.Forms.MouseEventHandler(this.CheckedListBox1_MouseDown);
			// Hooked here rather than in the designer code, so activation handling starts only
			// once the form has loaded.
			this.Activated += new System.EventHandler(this.frmTemplateCheckList_Activated);

			//Refreshing grip
			this.Resize += new System.EventHandler(this.frmTemplateCheckList_Resize);
		}

		//============================= * EVENTS * ===============================
		private void cmdOK_Click(object sender, System.EventArgs e)
		{
			//Set the value to the ParentDDButton
			if (ParentDDButton != null)
			{
				//Set the value here
				ValueToSet = "0";
				// Only the count of checked items is passed on, not which ones: three checks give
				// "3" and none give "0".
				ValueToSet = CheckedListBox1.CheckedIndices.Count.ToString();

				// ValueToSet must be set before this call, because the Notify handler reads it
				// straight from this form.
				ParentDDButton.RaiseEventNotify();

				// Hidden after notifying, so the parent has updated its text by the time the
				// drop-down closes.
				ParentDDButton.HideDroppedForm();
			}
		}

		private void CheckedListBox1_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
		{
			//Attempt to focus...
			CheckedListBox1.Focus();
		}

		private void frmTemplateCheckList_Activated(object sender, System.EventArgs e)
		{
			//Attempt to focus...
			CheckedListBox1.Focus();
			// Repainted on activation so the grip is drawn correctly each time the form drops
			// down.
			Grip1.Refresh();
		}

		private void frmTemplateCheckList_Resize(object sender, System.EventArgs e)
		{
			// Repainted on every resize so the grip is redrawn at the form's new corner.
			Grip1.Refresh();
		}
	}
}
