/*
 * Borderless form that lists property names for a drop-down button and sizes itself to its list
 * box, which a grip lets the user resize. Through ParentDDButton, when set, the list reports back
 * by setting DataExchMode and raising the button's Notify. Mode 1 is used on Enter, Tab or a mouse
 * pick, and mode 2 with TypedChar on a printable key. A host can instead drive the list from its
 * own TextBox through HandleKeyPressInParentControl and read ListBox1.SelectedItem. The list
 * form's own key and mouse handlers are subscribed in its Load handler.
 */
using System;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using System.Runtime.InteropServices;
using AlterS;

namespace DemoDDB_Csharp
{
	/// <summary>
	/// Summary description for frmTemplateAutoComplete.
	/// </summary>
	public  class frmTemplateAutoComplete : System.Windows.Forms.Form
	{
		private const int LB_GETTOPINDEX = 398;
		private const int LB_ITEMFROMPOINT = 425;
		private const int LB_GETITEMHEIGHT = 417;
		/// <summary>
		/// Sent through SendMessage by HandleKeyPressInParentControl; LB_ERR is its no-match
		/// result.
		/// </summary>
		private const int LB_FINDSTRING = 399;
		private const int LB_ERR = -1;

		/// <summary>
		/// Button that receives notifications; while it is null the list's key handlers do nothing.
		/// </summary>
		public DDButton ParentDDButton = null;
		public string TypedChar;
		/// <summary>
		/// Set just before RaiseEventNotify so the receiver can read it; 0 until the first
		/// notification, and the values match ExchangeMode.
		/// </summary>
		public int DataExchMode = 0;
		/// <summary>
		/// The values of DataExchMode that a host reads.
		/// </summary>
		public enum ExchangeMode { HostReplacesString = 1, HostReadsData = 2 }

		/// <summary>
		/// Guard against reentry, since setting Width and Height inside the Resize handler raises
		/// Resize again.
		/// </summary>
		private bool IsChangingSize = false;
		/// <summary>
		/// Set by a left mouse-down so the following SelectedIndexChanged commits the pick as if
		/// Enter were pressed.
		/// </summary>
		public bool IsMouseClick;


		internal AlterS.Grip ApGrip1;
		internal System.Windows.Forms.ListBox ListBox1;
		private System.ComponentModel.Container components = null;

		// Déclaration Api
		[DllImport("user32.dll")]
		private static extern int SendMessage(int hwnd, int wMsg, int wParam, string lparam);
		[DllImport("user32.dll")]
		private static extern int SendMessage(int hwnd, int wMsg, int wParam, int lparam);

		#region InitializeComponent

		public frmTemplateAutoComplete()
		{
			//
			// Required for Windows Form Designer support
			//
			InitializeComponent();
		}

		#endregion
		

		//==============
		// Form Dispose
		//==============		
		protected override void Dispose(bool disposing)
		{
			if (disposing)
			{
				if (components != null)
				{
					components.Dispose();
				}
			}
			base.Dispose(disposing);
		}


		//==============
		// Form load
		//==============		
		private void frmTemplateAutoComplete_Load(object sender, System.EventArgs e)
		{
			// Indiquer au Grip1 l'objet à redimensionner
			object obj = this; 
			// The grip resizes this form.
			ApGrip1.SetObjectToResize(ref obj);


			// Événements
			//---------------------------
			this.Activated +=new EventHandler(frmTemplateAutoComplete_Activated);
			this.Resize +=new EventHandler(frmTemplateAutoComplete_Resize);
			ListBox1.KeyDown +=new KeyEventHandler(ListBox1_KeyDown);
			ListBox1.MouseDown +=new MouseEventHandler(ListBox1_MouseDown);
			ListBox1.KeyPress +=new KeyPressEventHandler(ListBox1_KeyPress);
			ListBox1.MouseMove +=new MouseEventHandler(ListBox1_MouseMove);

			// Makes the list box height a whole number of items; the Resize handler then snaps the
			// form to that height.
			ListBox1.IntegralHeight = true;
			// Initial size sync.
			frmTemplateAutoComplete_Resize(this, null);
		}

		//==============
		// Remplir la listbox
		//==============		
		public void FillListBox()
		{
			ListBox1.IntegralHeight = true;
			ListBox1.Items.Add("Alignement");
			ListBox1.Items.Add("Appearance");
			ListBox1.Items.Add("BackColor");
			ListBox1.Items.Add("BorderStyle");
			ListBox1.Items.Add("CausesValidation");
			ListBox1.Items.Add("DataField");
			ListBox1.Items.Add("DataFormat");
			ListBox1.Items.Add("DataMember");
			ListBox1.Items.Add("DataSource");
			ListBox1.Items.Add("DragIcon");
			ListBox1.Items.Add("DragMode");
			ListBox1.Items.Add("Enabled");
			ListBox1.Items.Add("Width");
			ListBox1.Items.Add("ZOrder");
		}

		//==============
		// Obtenir le focus
		//==============		
		private void frmTemplateAutoComplete_Activated(object sender, System.EventArgs e)
		{
			// Any exception from Focus is swallowed.
			try
			{
				ListBox1.Focus();
			}
			catch{}
		}


		//==============
		// Événements
		//==============	
		private void ListBox1_SelectedIndexChanged(object sender, System.EventArgs e)
		{
			// Routes a mouse pick through the same commit path as Enter.
			if (this.IsMouseClick)
				RespondToKeyDown(13);
			else
				this.IsMouseClick = false;
		}


		//==============
		//
		//==============	
		private void ListBox1_KeyDown(object sender, KeyEventArgs e)
		{
			if (ParentDDButton != null)
			{
				switch(e.KeyCode)
				{
					case Keys.Return: // Enter
					case Keys.Tab: // Tab
						DataExchMode = 1;
						ParentDDButton.RaiseEventNotify(); // Pour indiquer qu'on retourne la donnée
						ParentDDButton.HideDroppedForm();
						// Stops the list box from handling Enter or Tab itself.
						e.Handled = true;
						break;
		
					case Keys.Escape: // Esc
						ParentDDButton.HideDroppedForm();
						break;
				}
			}
		}
		// Signal de changement renvoyé par ListBox1_SelectedIndexChanged
		//  en cas de click sur la liste
		private void RespondToKeyDown(int KeyCode)
		{
			if (ParentDDButton != null)
			{
				switch(KeyCode)
				{
					case 9: // Tab
					case 13: // Enter
						DataExchMode = 1;
						ParentDDButton.RaiseEventNotify(); // Pour indiquer qu'on retourne la donnée
						ParentDDButton.HideDroppedForm();
						break;
		
					case 27: // Esc
						ParentDDButton.HideDroppedForm();
						break;
				}
			}
		}

		//==============
		//
		//==============	
		private void ListBox1_MouseDown(object sender, MouseEventArgs e)
		{
			if(e.Button == MouseButtons.Left)
				this.IsMouseClick = true;
		}


		//==============
		//
		//==============		
		private void ListBox1_KeyPress(object sender, KeyPressEventArgs e)
		{
			// Texte autorisé à faire apparaître
			if (ParentDDButton != null)
				if (32<= Convert.ToInt32(e.KeyChar) & Convert.ToInt32(e.KeyChar) <= 125)
				{
					// Only codes from 32 to 125 notify: 'a' (97) sends mode 2 with TypedChar "a",
					// while Enter (13) is skipped.
					DataExchMode = 2;
					TypedChar = e.KeyChar.ToString();
					ParentDDButton.RaiseEventNotify();
				}
		}


		//==============
		//
		//==============	
		public void HandleKeyPressInParentControl(int KeyAsc)
		{
			int index;

			char charKeyAsc = Convert.ToChar(KeyAsc);
			// LB_FINDSTRING looks for the next item, after the given index, that starts with the
			// string, ignoring case and wrapping around. With "Alignement" (0) selected, 'd' finds
			// "DataField" (5), and pressing 'd' again finds "DataFormat" (6).
			index = SendMessage(this.ListBox1.Handle.ToInt32(), LB_FINDSTRING, this.ListBox1.SelectedIndex, charKeyAsc.ToString());
	
			// With no match the selection stays as it was.
			if (index != LB_ERR) 
				ListBox1.SelectedIndex = index;
		}


		//==============
		//
		//==============	
		private void frmTemplateAutoComplete_Resize(object sender, System.EventArgs e)
		{
			if (IsChangingSize) return;
			IsChangingSize = true;

			if (this.Width <= 30)
				this.Width = 30;
			
			if (this.Height <= 15)
				this.Height = 15;
			
			// The list box fills the form, so the form takes the list's size, including the
			// whole-item height that IntegralHeight sets.
			this.Width = this.ListBox1.Width;
			this.Height = this.ListBox1.Height;

			IsChangingSize = false;
		}

		//==============
		//
		//==============	
		private void ListBox1_MouseMove(object sender, MouseEventArgs e)
		{
			ListBox lb; 
			int index;

			lb = (ListBox)sender;
		
			// IndexFromPoint gives -1 below the last item, which the index >= 0 test excludes;
			// hovering moves the selection.
			index = lb.IndexFromPoint(e.X, e.Y);

			if (index >= 0 & index <= lb.Items.Count)
				lb.SelectedIndex = index; 

		}


		#region Windows Form Designer generated code
		/// <summary>
		/// Required method for Designer support - do not modify
		/// the contents of this method with the code editor.
		/// </summary>
		private void InitializeComponent()
		{
			this.ApGrip1 = new AlterS.Grip();
			this.ListBox1 = new System.Windows.Forms.ListBox();
			this.SuspendLayout();
			// 
			// ApGrip1
			// 
			this.ApGrip1.AdjustXShift = 1;
			this.ApGrip1.AdjustYShift = 1;
			this.ApGrip1.AutoAdjustPosition = true;
			this.ApGrip1.BackColor = System.Drawing.Color.GreenYellow;
			this.ApGrip1.EdgeStyle = AlterS.GripEnum.EdgeStyles.ggEdgeStyleMirrorRight;
			this.ApGrip1.Location = new System.Drawing.Point(104, 116);
			this.ApGrip1.Name = "ApGrip1";
			this.ApGrip1.ResizeDirection = AlterS.GripEnum.GripResizeDirection.ggGripNoLimits;
			this.ApGrip1.Size = new System.Drawing.Size(8, 8);
			this.ApGrip1.Style = AlterS.GripEnum.GripStyles.ggGripStyleSimple;
			this.ApGrip1.TabIndex = 3;
			this.ApGrip1.TabStop = false;
			// 
			// ListBox1
			// 
			this.ListBox1.Dock = System.Windows.Forms.DockStyle.Fill;
			this.ListBox1.IntegralHeight = false;
			this.ListBox1.Location = new System.Drawing.Point(0, 0);
			this.ListBox1.Name = "ListBox1";
			this.ListBox1.Size = new System.Drawing.Size(120, 140);
			this.ListBox1.TabIndex = 2;
			this.ListBox1.SelectedIndexChanged += new System.EventHandler(this.ListBox1_SelectedIndexChanged);
			// 
			// frmTemplateAutoComplete
			// 
			this.AutoScaleBaseSize = new System.Drawing.Size(5, 13);
			this.ClientSize = new System.Drawing.Size(120, 140);
			this.Controls.Add(this.ApGrip1);
			this.Controls.Add(this.ListBox1);
			this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None;
			this.Name = "frmTemplateAutoComplete";
			this.ShowInTaskbar = false;
			this.Text = "frmTemplateAutoComplete";
			this.Load += new System.EventHandler(this.frmTemplateAutoComplete_Load);
			this.ResumeLayout(false);

		}
		#endregion
	}
}
