using System;
using System.ComponentModel;
using System.Windows.Forms;

namespace DemoDDB_Csharp
{
	/// <summary>
	/// TextBox avec les KeyDown Events empêchant les bips standards
	/// </summary>
	public class TextBoxWithNoBeepOnEnter : System.Windows.Forms.TextBox
	{
		/// <summary>
		/// A key up is passed on only after a key down has been seen since focus arrived. This
		/// drops the key up of a key pressed before focus came here.
		/// </summary>
		private bool WasKeyDown;
		private KeyEventArgs argKeyEnter = new KeyEventArgs(Keys.Enter);
		private System.ComponentModel.Container components = null;

		public TextBoxWithNoBeepOnEnter()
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
			this.GotFocus += new EventHandler(this.TBWithNoBeepOnEnter_GotFocus);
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
		private void TBWithNoBeepOnEnter_GotFocus(object sender, EventArgs e)
		{
			WasKeyDown = false;
		}


		//==============
		//
		//==============	
		protected override void WndProc(ref Message m)
		{
			// 0x0101 is WM_KEYUP and 0x0100 is WM_KEYDOWN.
			if (m.Msg == 0x0101) // WM_KEYUP
				if (WasKeyDown == false) return;

			if (m.Msg == 0x0100) // WM_KEYDOWN
				WasKeyDown = true;

			// Intercepter les touches
			// Sinon, retourner le message
			if ((int)m.WParam == 13 && (m.Msg == 0x0100 || m.Msg == 0x0101 || m.Msg == 0x0102)) // Enter key
			{	
				if (m.Msg == 0x0101) // WM_KEYUP
					base.OnKeyDown(this.argKeyEnter);
			}
			else
			{
				base.WndProc(ref m);
			}
		}

	}
}
