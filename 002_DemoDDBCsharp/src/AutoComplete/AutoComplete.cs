/*
 * Pops up a pick list of names at the caret of a host TextBox when "." is typed, and inserts the
 * chosen name after the dot. The control wraps a drop-down button whose dropped form is a
 * frmTemplateAutoComplete list. SetParentControl must be called first, because the key handlers it
 * subscribes read txtAutoComplete. While the list is visible, typed characters drive the list's
 * prefix search. Up and Down move focus into the list, and Enter inserts the selected item through
 * ddbAutoComplete_Notify and hides the list. The control keeps its own size equal to the button's.
 */
using System;
using System.Drawing;
using System.Runtime.InteropServices;
using System.ComponentModel;
using System.Windows.Forms;
using AlterS;

namespace DemoDDB_Csharp.AutoComplete
{
	/// <summary>
	/// Summary description for AutoComplete.
	/// </summary>
	public class AutoComplete : System.Windows.Forms.UserControl
	{
		/// <summary>
		/// Drop-down button whose dropped form is the list form created in InitializeDDB; every
		/// handler gets the list back from it.
		/// </summary>
		internal AlterS.DDButton ddbAutoComplete;
		/// <summary>
		/// Host TextBox; it stays null until SetParentControl runs.
		/// </summary>
		TextBox txtAutoComplete;
		/// <summary>
		/// Text index just past the typed ".", recorded when the list drops and used as the
		/// insertion point for the chosen item.
		/// </summary>
		private int PositionToInsert;
		private System.ComponentModel.Container components = null;

		/// <summary>
		/// GetCaretPos gives the caret in client coordinates of the window that has it, and
		/// ClientToScreen turns them into screen coordinates for the drop position.
		/// </summary>
		[DllImport("user32.dll")]
		private static extern int GetCaretPos(ref PointApi lpPoint);
		[DllImport("user32.dll")]
		private static extern int ClientToScreen(int hwnd, ref PointApi lpPoint);
		
		public AutoComplete()
		{
			// This call is required by the Windows.Forms Designer.
			InitializeComponent();
			// Must follow InitializeComponent, since it uses ddbAutoComplete created there.
			InitializeDDB();
		}

		private struct PointApi
		{
			public int x;
			public int y;

			public PointApi(int x, int y)
			{
				this.x = x;
				this.y = y;
			}
		}


		#region Component Designer generated code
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
		
		private void InitializeComponent()
		{
			this.ddbAutoComplete = new AlterS.DDButton();
			this.SuspendLayout();
			// 
			// ddbAutoComplete
			// 
			this.ddbAutoComplete.AccessibleRole = System.Windows.Forms.AccessibleRole.ButtonDropDown;
			this.ddbAutoComplete.AdjustWidthOfDroppedForm = AlterS.DDBEnum.ddbAdjustWidth.ddbAdjustNo;
			this.ddbAutoComplete.AllowDrop = true;
			this.ddbAutoComplete.AllowFocusAndProcessKeyMessages = false;
			this.ddbAutoComplete.ArrowStyle = AlterS.DDBEnum.ddbArrowStyle.ddbArrowDown;
			this.ddbAutoComplete.AutoHideOnLastTab = true;
			this.ddbAutoComplete.AutoSize = false;
			this.ddbAutoComplete.BackColor = System.Drawing.SystemColors.Window;
			this.ddbAutoComplete.BindPosition = AlterS.DDBEnum.ddbPointToBind.ddbBindOnTopLeft;
			this.ddbAutoComplete.ButtonStyle = AlterS.DDBEnum.ddbButtonStyle.ddbBorderStandard;
			this.ddbAutoComplete.DockPadding.Bottom = 1;
			this.ddbAutoComplete.DockPadding.Left = 1;
			this.ddbAutoComplete.DockPadding.Top = 1;
			this.ddbAutoComplete.DockPaddingRightInternal = 0;
			this.ddbAutoComplete.EnableDrawText = false;
			this.ddbAutoComplete.ImeMode = System.Windows.Forms.ImeMode.On;
			this.ddbAutoComplete.IsContainer = false;
			this.ddbAutoComplete.IsFormActiveAfterDrop = false;
			this.ddbAutoComplete.KeyHide = System.Windows.Forms.Keys.Escape;
			this.ddbAutoComplete.KeyShow = System.Windows.Forms.Keys.Return;
			this.ddbAutoComplete.Location = new System.Drawing.Point(4, 4);
			this.ddbAutoComplete.Name = "ddbAutoComplete";
			this.ddbAutoComplete.Size = new System.Drawing.Size(16, 27);
			this.ddbAutoComplete.SupportXPStyle = true;
			this.ddbAutoComplete.TabIndex = 3;
			// 
			// AutoComplete
			// 
			this.Controls.Add(ddbAutoComplete);
			this.Name = "AutoComplete";
			this.Size = new System.Drawing.Size(24, 36);
			this.ResumeLayout(false);

		}
		#endregion


		//===================
		//
		//===================
		private void InitializeDDB()
		{
			// Instancier le DropDown
			frmTemplateAutoComplete frmAuto = new frmTemplateAutoComplete();
			
			ddbAutoComplete.IsContainer = false;
			// Handlers cast the dropped form back to frmTemplateAutoComplete, so the form set here
			// must be of that type.
			ddbAutoComplete.SetFormToDrop(frmAuto);

			// Remplir la Listebox
			frmAuto.FillListBox();

			// Gérer entre autres les événements handled ou non
			ddbAutoComplete.Notify += new DDButton.NotifyEventHandler(ddbAutoComplete_Notify);

			this.Resize += new System.EventHandler(this.AutoComplete_Resize);
			// Called once so the control matches the button's size from the start.
			AutoComplete_Resize(null, null);
		}

		//===================
		//
		//===================
		public void SetParentControl(TextBox tb)
		{
			txtAutoComplete = tb;
						
			ddbAutoComplete.SetParentControl(txtAutoComplete);
			txtAutoComplete.KeyDown +=new KeyEventHandler(txtAutoComplete_KeyDown);
			txtAutoComplete.KeyPress +=new KeyPressEventHandler(txtAutoComplete_KeyPress);
		}


		//===================
		// KeyDown du TextBox
		//===================
		private void txtAutoComplete_KeyDown(object sender, KeyEventArgs e)
		{
			 frmTemplateAutoComplete loFrm = 
				 (frmTemplateAutoComplete)ddbAutoComplete.RefToFrmToDrop;
			
			if (loFrm == null) return;
			
			if(loFrm.Visible)
			{
				// Up/Down give focus to the list box and are marked handled, so the TextBox caret
				// does not move as well.
				switch (e.KeyValue)
				{
					case 27: // Esc
						ddbAutoComplete.HideDroppedForm();
						break;

						// Up et Down
					case 38:
					case 40:
						ddbAutoComplete.SetDroppedFormAsActive();
						loFrm.ListBox1.Focus();
						e.Handled = true;
						break;
					
						// Ne rien faire
					case 39: // Right
					default:
						break;
				}
			}

		}


		//===================
		// KeyPress du TextBox
		//===================
		private void txtAutoComplete_KeyPress(object sender, KeyPressEventArgs e)
		{
			frmTemplateAutoComplete loFrm;
			DDButton oDDButtonSender = null;

			PointApi myPoint = new PointApi(0, 0);

			loFrm = (frmTemplateAutoComplete)ddbAutoComplete.RefToFrmToDrop;
			
			if (loFrm == null) return;
			
			

			// Character code of the key, e.g. '.' is 46 and Enter is 13.
			int KeyAsc = Convert.ToInt32(e.KeyChar);

			// The prefix search runs before the Enter test below, so Enter's code also passes
			// through it.
			if (loFrm.Visible)
				loFrm.HandleKeyPressInParentControl(KeyAsc);
			
			// S'il a appuyé sur Enter
			// Alors le prendre en compte 
			// et Fermer le DroppedForm
			if (KeyAsc == 13 && loFrm.Visible)
			{
				e.Handled = true;
				// Mode 1 makes ddbAutoComplete_Notify insert the item; the sender passed is null
				// and is not read there.
				loFrm.DataExchMode = 1;
				ddbAutoComplete_Notify(ref oDDButtonSender);
				ddbAutoComplete.HideDroppedForm();
			}

				// S'il a entré "." alors ouvrir la liste
			else if (KeyAsc == 46 && !loFrm.Visible)
			{
				// The "." is not yet in the text, because KeyPress runs before the text changes.
				// With "obj" and the caret at 3, the dot lands at 3 and the item at 4, giving e.g.
				// "obj.Width".
				PositionToInsert = txtAutoComplete.SelectionStart + 1;
				// Preselects the first item, and clears IsMouseClick so this selection change is
				// not taken as a mouse pick.
				loFrm.ListBox1.SelectedIndex = 0;
				loFrm.IsMouseClick = false;
				
				GetCaretPos(ref myPoint);
				ClientToScreen(this.txtAutoComplete.Handle.ToInt32(), ref myPoint);

				// Drops at the caret's x and below it by twice the font size. For an 8.25 pt font
				// the offset is 16.5, truncated to 16 by the cast.
				this.ddbAutoComplete.DropDown(
					myPoint.x, 
					(int) (myPoint.y + 2 * txtAutoComplete.Font.Size), 
					(int) (2 * txtAutoComplete.Font.Size));

			}

				// S'il touche qqch, ne rien faire
			else if (loFrm.Visible)
				e.Handled = true;

		}


		//=================================
		// Événement envoyé par le DDButton
		//=================================
		private void ddbAutoComplete_Notify(ref DDButton sender)
		{
			frmTemplateAutoComplete loFrm = (frmTemplateAutoComplete)ddbAutoComplete.RefToFrmToDrop;
			
			if (loFrm == null) return;
			
			// Needs a selected item; the "." path sets index 0 before each drop.
			string strItem = loFrm.ListBox1.SelectedItem.ToString();

			switch (loFrm.DataExchMode)
			{
				case 1:
					// The caret goes after the inserted item: a position of 4 and "Width" (5
					// characters) put it at 9.
					this.txtAutoComplete.Text = this.txtAutoComplete.Text.Insert(this.PositionToInsert, strItem);
					this.txtAutoComplete.SelectionStart = this.PositionToInsert + strItem.Length;

					break;
					
				// Mode 2, used by the list for a typed character, changes nothing here.
				case 2:
					break;
			}
		}


		//=======================
		// Resize du Control
		//=======================
		private void AutoComplete_Resize(object sender, System.EventArgs e)
		{
			ddbAutoComplete.Top = 0;
			ddbAutoComplete.Left = 0;
			// The user control shrinks or grows to exactly the button's size.
			this.Height = ddbAutoComplete.Height;
			this.Width = ddbAutoComplete.Width;

		}
	}
}
