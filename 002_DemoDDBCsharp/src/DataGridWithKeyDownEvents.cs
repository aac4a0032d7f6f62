using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace DemoDDB_Csharp
{
	/// <summary>
	/// Summary description for DataGridWithKeyDownEvents.
	/// 
	/// Noter les KeyDown Events de la DataGrid
	/// </summary>
	public class DataGridWithKeyDownEvents : System.Windows.Forms.DataGrid
	{
		/// <summary>
		/// Win32 WM_KEYDOWN and WM_SYSKEYDOWN.
		/// </summary>
		private const int WM_KEYDOWN = 0x100;
		private const int WM_SYSKEYDOWN = 0x0104;

		private System.ComponentModel.Container components = null;

		#region InitializeComponent

		public DataGridWithKeyDownEvents()
		{
			// This call is required by the Windows.Forms Designer.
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
		//
		//==============		
		private void InitializeComponent()
		{
			// 
			// DataGridWithKeyDownEvents
			// 
			this.Name = "DataGridWithKeyDownEvents";
			this.Size = new System.Drawing.Size(298, 148);

		}


		//==============
		//
		//==============		
		protected override void OnKeyDown(KeyEventArgs e)
		{
			base.OnKeyDown(e);
		}


		//==============
		//
		//==============	
		protected override bool ProcessCmdKey(ref Message msg, Keys keyData) 
		{            
			// Every key down, including Alt combinations, is raised as KeyDown with modifier flags
			// in keyData. A key that a handler marks Handled ends there; the others go on to the
			// grid's own handling (moving between rows and cells, editing).
			if (msg.Msg == WM_KEYDOWN || msg.Msg == WM_SYSKEYDOWN) 
			{     
				KeyEventArgs e = new KeyEventArgs(keyData);
			
				this.OnKeyDown(e);
				if (e.Handled) return(true);
			}
      
			return base.ProcessCmdKey(ref msg, keyData);  
		}


		//==============
		// The edit box the grid lays over its current cell takes the clicks on that cell: they are
		// raised as the grid's own MouseDown.
		//==============
		protected override void OnControlAdded(ControlEventArgs e)
		{
			base.OnControlAdded(e);
			if (e.Control is TextBox)
				e.Control.MouseDown += new MouseEventHandler(EditBox_MouseDown);
		}

		private void EditBox_MouseDown(object sender, MouseEventArgs e)
		{
			Control box = (Control)sender;
			this.OnMouseDown(new MouseEventArgs(e.Button, e.Clicks, e.X + box.Left, e.Y + box.Top, e.Delta));
		}


	}
}
