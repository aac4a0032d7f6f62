using System;
using System.Drawing;
using System.ComponentModel;
using System.Windows.Forms;

namespace DemoDDB_Csharp
{
	/// <summary>
	/// Summary description for DropDownCheckList.
	/// </summary>
	public class DropDownCheckList : System.Windows.Forms.UserControl
	{
		//===================== * DECLARING COMPONENT * =========================
		//Must create component with 'internal' if you want to access it easily!

		internal AlterS.DDButton ddbCheckList;
		//=======================================================================

		private System.ComponentModel.Container components = null;

		//===================== * INITIALIZATION & FINALIZATION * ==================
		public DropDownCheckList()
		{
			// Required for Windows Form Designer support
			InitializeComponent();

			//Initializing DDB
			InitializeDDB();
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
		//==========================================================================

		//======================== * CODE GENERATED * ==============================
		private void InitializeComponent()
		{
			this.ddbCheckList = new AlterS.DDButton();
			this.SuspendLayout();
			// 
			// ddbCheckList
			// 
			this.ddbCheckList.AccessibleRole = System.Windows.Forms.AccessibleRole.ButtonDropDown;
			this.ddbCheckList.AdjustWidthOfDroppedForm = AlterS.DDBEnum.ddbAdjustWidth.AlwaysAdjust;
			this.ddbCheckList.AllowDrop = true;
			this.ddbCheckList.AllowFocusAndProcessKeyMessages = false;
			this.ddbCheckList.ArrowStyle = AlterS.DDBEnum.ddbArrowStyle.Buttony;
			this.ddbCheckList.AutoHideOnLastTab = false;
			this.ddbCheckList.AutoSize = true;
			this.ddbCheckList.BackColor = System.Drawing.Color.WhiteSmoke;
			this.ddbCheckList.BindPosition = AlterS.DDBEnum.ddbPointToBind.BottomRight;
			this.ddbCheckList.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
			this.ddbCheckList.ButtonStyle = AlterS.DDBEnum.ddbButtonStyle.Bold;
			this.ddbCheckList.DockPadding.Bottom = 1;
			this.ddbCheckList.DockPadding.Left = 1;
			this.ddbCheckList.DockPadding.Right = 18;
			this.ddbCheckList.DockPadding.Top = 1;
			this.ddbCheckList.DockPaddingRightInternal = 0;
			this.ddbCheckList.EnableDrawText = false;
			this.ddbCheckList.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
			this.ddbCheckList.ImeMode = System.Windows.Forms.ImeMode.On;
			this.ddbCheckList.InternalHeight = 18;
			this.ddbCheckList.IsContainer = true;
			this.ddbCheckList.IsFormActiveAfterDrop = false;
			this.ddbCheckList.KeyHide = System.Windows.Forms.Keys.Escape;
			this.ddbCheckList.KeyShow = System.Windows.Forms.Keys.Return;
			this.ddbCheckList.Location = new System.Drawing.Point(4, 6);
			this.ddbCheckList.Name = "ddbCheckList";
			this.ddbCheckList.Size = new System.Drawing.Size(144, 20);
			this.ddbCheckList.SupportXPStyle = true;
			this.ddbCheckList.TabIndex = 18;
			// 
			// DropDownCheckList
			// 
			this.Controls.Add(this.ddbCheckList);
			this.Name = "DropDownCheckList";
			this.Size = new System.Drawing.Size(156, 42);
			this.ResumeLayout(false);

		}
		//================================================================================

		//===================== METHODS =======================

		private void InitializeDDB()
		{
			//Form used to drop-down
			Form frmToDrop = new frmTemplateCheckList();

			//Set the DropDownButton
		
			ddbCheckList.Left = 0 ;
			// Pins the button to the control's corner so that the control's size can equal the
			// button's size.
			ddbCheckList.Top  = 0;

			//Set form to drop
			ddbCheckList.SetFormToDrop(frmToDrop);

			//What the way that DDB adjust the width of the drop-down form?
			//<AlwaysAdjust>: Width of the form is always same as width of the DDB
			//<AllowIncrease>: Width of the form is not decreased from its initial width
			//<None>: Width of the form = its initial width
			ddbCheckList.AdjustWidthOfDroppedForm = AlterS.DDBEnum.ddbAdjustWidth.AlwaysAdjust;

			//This element is necessary if you assign any control (i.e. an instance
			//of a .NET control libray deriving from System.Windows.Forms.ContainerControl,
			//or System.Windows.Forms.Panel) as the drop-down form.
			//Also, you should add frmToDrop or any control on frmToDrop into
			//frmToDrop.Controls Collection.
			ddbCheckList.IsFormActiveAfterDrop = true;

			//True: like green check-box
			//False: like picture-box
			ddbCheckList.EnableDrawText = true;

			//Enable KeyShow and KeyHide
			ddbCheckList.AllowFocusAndProcessKeyMessages = true;

			// These settings override the designer values (DockPaddingRightInternal 0, AutoSize)
			// and must follow SetFormToDrop.
			ddbCheckList.DockPaddingRightInternal = 2;
			ddbCheckList.AutoSize = true;

			// The placeholder text stays until the first Notify replaces it with a count.
			ddbCheckList.Text = "Click here...";

			//Now the drop-down form must be hidden
			frmToDrop.Hide();
			
			//CREATING THE NOTIFY EVENT PROCEDURE (= MANAGING MESSAGES SENT FROM DDB-s DROPDOWN FORM)
			ddbCheckList.Notify += new AlterS.DDButton.NotifyEventHandler(ddbCheckList_Notify);

			//If user resize it...
			ddbCheckList.Resize += new AlterS.DDButton.ResizeEventHandler(this.ddbCheckList_Resize);
			
			//Setting control's height
			//(Because the height of the control should have the same height with the one of DDButton)
			this.Resize += new System.EventHandler(this.DropDownCheckList_Resize);
			// Runs once at start so the control's height matches the button before any Resize
			// event fires.
			DropDownCheckList_Resize(null, null);
		}

		//===================== * MANAGEMENT EVENT PROCEDURES * =========================
		private void DropDownCheckList_Resize(object sender, System.EventArgs e)
		{
			//ddbCheckList.Width follows the control's width
			ddbCheckList.Width = this.Width;

			//Resize control's height
			this.Height = ddbCheckList.Height;
		}

		//============ * MANAGING MESSAGES FROM DDB's DROPDOWN FORM * =============
		//Notification from DDB's DropDown Form
		private void ddbCheckList_Notify(ref AlterS.DDButton sender)
		{
			// This handler only works when the dropped form is a frmTemplateCheckList; any other
			// form makes the cast throw.
			frmTemplateCheckList frmToManage = (frmTemplateCheckList)ddbCheckList.RefToFrmToDrop;
			// ValueToSet holds the checked count as a string, written by cmdOK_Click before it
			// raises Notify.
			switch(frmToManage.ValueToSet)
			{
				case "0":
					//Added WhiteSpace (CHR(32))= 1 at the front.
					ddbCheckList.Text = " No topics are selected";
					break;
				// A single topic is handled separately so the text says "topic" instead of
				// "topics".
				case "1":
					ddbCheckList.Text = " 1 topic is selected";
					break;
				// Any other count, for example "5", becomes " 5 topics are selected".
				default:
					//Added WhiteSpace (CHR(32))= 1 at the front.
					ddbCheckList.Text = " " + frmToManage.ValueToSet + (" topics are selected");
					break;
			}
		}
		//=========================================================================


		//============ * MANAGING RESIZING (SIZING THE FORM AUTOMATICALLY) * =============
		private void ddbCheckList_Resize(object sender, System.EventArgs e)
			{
				//Resize control's height
				this.Height = ddbCheckList.Height;
			}
		//=========================================================================
}
}
