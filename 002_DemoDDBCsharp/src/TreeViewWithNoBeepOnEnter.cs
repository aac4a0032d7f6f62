/*
 * TreeView that keeps Enter key messages away from the native control and raises its own KeyDown
 * for Enter instead, once per key-down message. Key-up messages that arrive before any key-down
 * since the control last got focus are dropped entirely. All other messages pass through
 * unchanged.
 */
using System;
using System.ComponentModel;
using System.Windows.Forms;

namespace DemoDDB_Csharp
{
	/// <summary>
	/// TreeView avec les KeyDown Events empêchant les bips standards
	/// </summary>
	public class TreeViewWithNoBeepOnEnter : System.Windows.Forms.TreeView
	{
		/// <summary>
		/// Reset on GotFocus and set by the next key-down. A key-up whose key-down happened before
		/// focus arrived is therefore ignored.
		/// </summary>
		private bool WasKeyDown;
		/// <summary>
		/// One Enter argument object, reused for every raised KeyDown.
		/// </summary>
		private KeyEventArgs argKeyEnter = new KeyEventArgs(Keys.Enter);
		private System.ComponentModel.Container components = null;

		public TreeViewWithNoBeepOnEnter()
		{
			// This call is required by the Windows.Forms Designer.
			InitializeComponent();
			this.Initialize();
		}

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
		//
		//==============		
		private void InitializeComponent()
		{
			this.components = new System.ComponentModel.Container();
		}

		
		//==============
		//
		//==============	
		private void Initialize()
		{
			// Initialiser le comportement
			this.GotFocus += new EventHandler(this.TreeViewWithNoBeepOnEnter_GotFocus);
		}

		
		//==============
		//
		//==============	
		protected override void OnKeyDown(KeyEventArgs e)
		{
			base.OnKeyDown (e);
		}

		
		//==============
		//
		//==============	
		private void TreeViewWithNoBeepOnEnter_GotFocus(object sender, EventArgs e)
		{
			WasKeyDown = false;
		}


		//==============
		//
		//==============	
		protected override void WndProc(ref Message m)
		{
			// A key-up without a prior key-down since focus is discarded and never reaches
			// base.WndProc.
			if (m.Msg == 0x0101) // WM_KEYUP
				if (WasKeyDown == false) return;

			if (m.Msg == 0x0100) // WM_KEYDOWN
				WasKeyDown = true;

			if (m.Msg == 0x0100 || m.Msg == 0x0101 || m.Msg == 0x0102)
			{
				// Intercepter les touches
				// Sinon, retourner le message
				if ((int)m.WParam == 13) // Enter key
				{	
					// Only the key-down raises KeyDown for Enter; the key-up and 0x0102 messages
					// for Enter are swallowed.
					if (m.Msg == 0x0100) // WM_KEYDOWN
						base.OnKeyDown(this.argKeyEnter);
				}
				else
				{
					base.WndProc(ref m);
				}
			}
			else
			{
				// Messages outside the three key messages go to the TreeView unchanged.
				base.WndProc(ref m);
			}
		}
	}
}
