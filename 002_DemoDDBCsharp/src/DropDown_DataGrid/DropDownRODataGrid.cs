using System;
using System.Drawing;
using System.ComponentModel;
using System.Windows.Forms;
using nmsAux;

namespace DemoDDB_Csharp.DropDown_DataGrid
{
	/// <summary>
	/// Summary description for DropDownRODataGrid.
	/// </summary>
	public class DropDownRODataGrid : System.Windows.Forms.UserControl
	{
		//============ * DECLARING THE OBJECT * ==========
		internal AlterS.DDButton DdButton1;

		/// <summary>
		/// Always null here, because the designer code adds no components.
		/// </summary>
		private System.ComponentModel.Container components = null;

		//========== * INITIALIZATICE/FINALIZATION * =======
		public DropDownRODataGrid()
		{
			// Required for Windows Form Designer support
			InitializeComponent();

			//Initialize DDB
			InitalizeDDB();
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
		//==================================================

		//================ * CODING GENERATED * ======================
		private void InitializeComponent()
		{
			this.DdButton1 = new AlterS.DDButton();
			this.SuspendLayout();
			// 
			// DdButton1
			// 
			this.DdButton1.AccessibleRole = System.Windows.Forms.AccessibleRole.ButtonDropDown;
			this.DdButton1.AdjustWidthOfDroppedForm = AlterS.DDBEnum.ddbAdjustWidth.AlwaysAdjust;
			this.DdButton1.AllowDrop = true;
			this.DdButton1.AllowFocusAndProcessKeyMessages = true;
			this.DdButton1.ArrowStyle = AlterS.DDBEnum.ddbArrowStyle.Buttony;
			this.DdButton1.AutoHideOnLastTab = false;
			this.DdButton1.AutoSize = true;
			this.DdButton1.BackColor = System.Drawing.SystemColors.Window;
			this.DdButton1.BindPosition = AlterS.DDBEnum.ddbPointToBind.BottomRight;
			this.DdButton1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
			this.DdButton1.ButtonStyle = AlterS.DDBEnum.ddbButtonStyle.Bold;
			this.DdButton1.DockPadding.Bottom = 1;
			this.DdButton1.DockPadding.Left = 1;
			this.DdButton1.DockPadding.Right = 19;
			this.DdButton1.DockPadding.Top = 1;
			this.DdButton1.DockPaddingRightInternal = 1;
			this.DdButton1.EnableDrawText = true;
			this.DdButton1.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
			this.DdButton1.ImeMode = System.Windows.Forms.ImeMode.On;
			this.DdButton1.InternalHeight = 17;
			this.DdButton1.IsContainer = true;
			this.DdButton1.IsFormActiveAfterDrop = false;
			this.DdButton1.KeyHide = System.Windows.Forms.Keys.Escape;
			this.DdButton1.KeyShow = System.Windows.Forms.Keys.Return;
			this.DdButton1.Location = new System.Drawing.Point(14, 18);
			this.DdButton1.Name = "DdButton1";
			this.DdButton1.Size = new System.Drawing.Size(184, 21);
			this.DdButton1.SupportXPStyle = true;
			this.DdButton1.TabIndex = 2;
			// 
			// DropDownRODataGrid
			// 
			this.Controls.Add(this.DdButton1);
			this.Name = "DropDownRODataGrid";
			this.Size = new System.Drawing.Size(206, 54);
			this.ResumeLayout(false);

		}
		//====================================================

		//======================= * METHODS * ======================
		private void InitalizeDDB()
		{
			//Form used to drop-down
			Form frmToDrop = new frmTemplateDataGrid();

			//Set form to drop
			DdButton1.SetFormToDrop(frmToDrop);

			//This element is necessary if you assign any control (i.e. an instance
			//of a .NET control libray deriving from System.Windows.Forms.ContainerControl,
			//or System.Windows.Forms.Panel) as the drop-down form.
			//Also, you should add frmToDrop or any control on frmToDrop into
			//frmToDrop.Controls Collection.
			DdButton1.IsFormActiveAfterDrop = true;

			//True: like green check-box
			//False: like picture-box
			DdButton1.EnableDrawText = true;
			// The dropped form always takes the button's width.
			DdButton1.AdjustWidthOfDroppedForm = AlterS.DDBEnum.ddbAdjustWidth.AlwaysAdjust;

			//Enable KeyShow and KeyHide
			DdButton1.AllowFocusAndProcessKeyMessages = true;

			DdButton1.Text = "Click here...";
			DdButton1.DockPadding.Left = 1;
			DdButton1.DockPadding.Bottom = 1;
			DdButton1.DockPadding.Top = 1;
			// These values repeat the designer settings so that the padding and position hold even
			// if designer values change.
			DdButton1.DockPaddingRightInternal = 1;
			DdButton1.Top = 0;
			DdButton1.Left = 0;

			//CREATING THE NOTIFY EVENT PROCEDURE (= MANAGING MESSAGES SENT FROM DDB-s DROPDOWN FORM)
			DdButton1.Notify += new AlterS.DDButton.NotifyEventHandler(DdButton1_Notify);

			//If user resize the form, the height of the Control is adjusted with its size.
			DdButton1.Resize += new AlterS.DDButton.ResizeEventHandler(DdButton1_Resize);

			this.Resize += new System.EventHandler(this.DropDownRODataGrid_Resize);
			// Runs once so the initial height follows the button before any resize happens.
			DropDownRODataGrid_Resize(null, null);

			//Event procedures to adjust the location of the grip on the form
			DdButton1.AfterFormResize += new AlterS.DDButton.AfterFormResizeEventHandler(DdButton1_AfterFormResize);
			// The grip is moved before each drop, when the drop direction (up or down) is known.
			DdButton1.BeforeDropDown += new AlterS.DDButton.BeforeDropDownEventHandler(DdButton1_BeforeDropDown);

			// After the form is shown, a row is selected in its grid.
			DdButton1.AfterDropDown += new AlterS.DDButton.AfterDropDownEventHandler(DdButton1_AfterDropDown);
		}

		//========= * MANAGING MESSAGES FROM DDB's DROPDOWN FORM * ==========
		private void DdButton1_Notify(ref AlterS.DDButton sender)
		{
			// Shows the value the grid form stored as the button text. A null ValueToSet gives
			// empty text.
			sender.Text = ((frmTemplateDataGrid)sender.RefToFrmToDrop).ValueToSet;
		}
		//===================================================================

		//======================= * MANAGE AUTO-SIZING * ===================
		//If restore/maximize the drop-down form, move the grip to LowerRight corner
		private void DdButton1_AfterFormResize(ref AlterS.DDButton sender, short DropDirection)
		{
			// Uses the same grip placement as before a drop, so restoring or maximizing the form
			// keeps the grip in the correct corner for the direction.
			DdButton1_BeforeDropDown(ref sender, DropDirection);
		}

		//If down-drop only occurs, move the grip to LowerRight corner
		//If up-drop occurs, move the grip to UpperRight corner
		private void DdButton1_BeforeDropDown(ref AlterS.DDButton sender, short DropDirection)
		{
			frmTemplateDataGrid frmToManage;
			AlterS.Grip Grip1;
			clsAux clsAux =new clsAux();

			// Assumes the dropped form is a frmTemplateDataGrid, as set in InitalizeDDB.
			frmToManage = (frmTemplateDataGrid)sender.RefToFrmToDrop;
			Grip1 = frmToManage.grip1;

			// Moves the grip to the corner that matches the drop direction: bottom-right for a
			// down-drop, top-right for an up-drop.
			clsAux.ChangeGripPosition(Grip1, DropDirection);
		}

		//If user resize it...
		private void DdButton1_Resize(object sender, System.EventArgs e)
		{		
			//Resizing(re-sizing) control's height
			this.Height = DdButton1.Height;
		}
		//============================================================================

		//===================== * MANAGE THE SIZE OF THE CONTROL * ===================
		private void DropDownRODataGrid_Resize(object sender, System.EventArgs e)
		{
			//DdButton1.Width is adjusted
			DdButton1.Width = this.Width;

			//Resize control's height
			this.Height = DdButton1.Height;
		}
		//=============================================================================




		private void DdButton1_AfterDropDown(ref AlterS.DDButton sender, short DropDirection)
		{
			frmTemplateDataGrid frmToManage;
			
			//Declaring object must be defined again. 
			//The object is already defined in "Notify" message procedure,
			//but object scope only exists within the procedure.
			frmToManage = (frmTemplateDataGrid)sender.RefToFrmToDrop;

			// Called after the drop, so the selection is made on a form that is already visible.
			frmToManage.SelectRow();
		}
	}
}
