using System;
using System.Drawing;
using System.ComponentModel;
using System.Windows.Forms;

namespace DemoDDB_Csharp.DropDown_Smart_List
{
	/// <summary>
	/// Summary description for DropDownSmartList.
	/// </summary>
	public class DropDownSmartList : System.Windows.Forms.UserControl
	{
		internal AlterS.DDButton ddbSmartList;
		internal System.Windows.Forms.PictureBox picSmartList;
		/// <summary> 
		/// Required designer variable.
		/// </summary>
		private System.ComponentModel.Container components = null;

		public DropDownSmartList()
		{
			// This call is required by the Windows.Forms Designer.
			InitializeComponent();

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

		#region Component Designer generated code
		/// <summary> 
		/// Required method for Designer support - do not modify 
		/// the contents of this method with the code editor.
		/// </summary>
		private void InitializeComponent()
		{
			System.Resources.ResourceManager resources = new System.Resources.ResourceManager(typeof(DropDownSmartList));
			this.ddbSmartList = new AlterS.DDButton();
			this.picSmartList = new System.Windows.Forms.PictureBox();
			this.ddbSmartList.SuspendLayout();
			this.SuspendLayout();
			// 
			// ddbSmartList
			// 
			this.ddbSmartList.AccessibleRole = System.Windows.Forms.AccessibleRole.ButtonDropDown;
			this.ddbSmartList.AdjustWidthOfDroppedForm = 0;
			this.ddbSmartList.AllowDrop = true;
			this.ddbSmartList.AllowFocusAndProcessKeyMessages = true;
			this.ddbSmartList.ArrowStyle = 0;
			this.ddbSmartList.AutoHideOnLastTab = false;
			this.ddbSmartList.AutoSize = false;
			this.ddbSmartList.BackColor = System.Drawing.SystemColors.Window;
			this.ddbSmartList.BindPosition = 0;
			this.ddbSmartList.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
			this.ddbSmartList.ButtonStyle = ((AlterS.DDBEnum.ddbButtonStyle)(1));
			this.ddbSmartList.Controls.Add(this.picSmartList);
			this.ddbSmartList.DockPadding.Bottom = 1;
			this.ddbSmartList.DockPadding.Left = 19;
			this.ddbSmartList.DockPadding.Right = 18;
			this.ddbSmartList.DockPadding.Top = 1;
			this.ddbSmartList.DockPaddingRightInternal = 1;
			this.ddbSmartList.EnableDrawText = true;
			this.ddbSmartList.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
			this.ddbSmartList.ImeMode = System.Windows.Forms.ImeMode.On;
			this.ddbSmartList.IsContainer = true;
			this.ddbSmartList.IsFormActiveAfterDrop = false;
			this.ddbSmartList.KeyHide = (System.Windows.Forms.Keys.Escape);
			this.ddbSmartList.KeyShow = (System.Windows.Forms.Keys.Enter);
			this.ddbSmartList.Location = new System.Drawing.Point(22, 16);
			this.ddbSmartList.Name = "ddbSmartList";
			this.ddbSmartList.Size = new System.Drawing.Size(192, 21);
			this.ddbSmartList.SupportXPStyle = true;
			this.ddbSmartList.TabIndex = 8;
			this.ddbSmartList.TabStop = true;
			this.ddbSmartList.Tag = "";
			// 
			// picSmartList
			// 
			this.picSmartList.Image = ((System.Drawing.Image)(resources.GetObject("picSmartList.Image")));
			this.picSmartList.Location = new System.Drawing.Point(2, 1);
			this.picSmartList.Name = "picSmartList";
			this.picSmartList.Size = new System.Drawing.Size(16, 16);
			this.picSmartList.TabIndex = 1;
			this.picSmartList.TabStop = false;
			// 
			// DropDownSmartList
			// 
			this.Controls.Add(this.ddbSmartList);
			this.Name = "DropDownSmartList";
			this.Size = new System.Drawing.Size(240, 56);
			this.ddbSmartList.ResumeLayout(false);
			this.ResumeLayout(false);

		}
		#endregion

		private void InitializeDDB()
		{
			// A single list form is created here and reused for every drop.
			frmTemplateSmartList frmSmartList = new frmTemplateSmartList();
			ddbSmartList.AllowFocusAndProcessKeyMessages = true;
			ddbSmartList.SetFormToDrop(frmSmartList);
			System.Windows.Forms.Control calledControl = ddbSmartList;
			// Passed by ref, so a local copy of the button is needed; focus returns to the button
			// once the form hides.
			ddbSmartList.SetObjectToReturnFocus(ref calledControl);
			ddbSmartList.IsFormActiveAfterDrop = true;
			ddbSmartList.AutoSize = true;
			ddbSmartList.Text = "Click here...";
			ddbSmartList.EnableDrawText = true;
			picSmartList.Height = 16;
			picSmartList.Width = 16;
			// At the designer height of 21 this centres the icon at 2; the theme handler later
			// sets it to 1 or 3.
			picSmartList.Top = ddbSmartList.Height/2-8;
			// The text starts 2 pixels right of the icon, e.g. 2 + 16 + 2 = 20.
			ddbSmartList.DockPadding.Left = picSmartList.Left + picSmartList.Width + 2;
			ddbSmartList.DockPadding.Top = 1;
			ddbSmartList.DockPadding.Bottom = 1;

			// Manage Dropped Form and PictureBox
			this.Resize +=new EventHandler(this.DropDownSmartList_Resize);
			// Called once by hand so the button takes the control's width before any real resize.
			this.DropDownSmartList_Resize(null,null);

			// event OnThemeChanged
			// called when Form must be repainted
			ddbSmartList.OnThemeChanged +=new AlterS.DDButton.OnThemeChangedEventHandler(this.ddbSmartList_OnThemeChanged);

			// "Notify" Event
			ddbSmartList.Notify +=new AlterS.DDButton.NotifyEventHandler(this.ddbSmartList_Notify);

			// Manage Event BeforeDropDown
			ddbSmartList.BeforeDropDown +=new AlterS.DDButton.BeforeDropDownEventHandler(this.ddbSmartList_BeforeDropDown);

			// Manage "Resize Event"
			ddbSmartList.Resize +=new AlterS.DDButton.ResizeEventHandler(this.ddbSmartList_Resize);

			// define control Position
			ddbSmartList.Top = 0;
			ddbSmartList.Left = 0;
		}

		private void DropDownSmartList_Resize(object sender, System.EventArgs e)
		{
			// The button follows the control's width while the control follows the button's
			// height, which its AutoSize may change.
			ddbSmartList.Width = this.Width;
			this.Height = ddbSmartList.Height;
		}

		private void ddbSmartList_OnThemeChanged(ref AlterS.DDButton sender, bool IsClassicalStyle)
		{
			// NEVER USE THIS EVENT TO SET ANY COLOR
			// FOR EXAMPLE IF YOU WANT TO DIFFER BACKCOLOR WHETHER
			// WinXP Theme is Activated or not.

			if(IsClassicalStyle)
				picSmartList.Top = 1;
			else
				picSmartList.Top = 3;
		}

		// Notify is where you get the returned value from the dropped form
		private void ddbSmartList_Notify(ref AlterS.DDButton sender)
		{
			// The cast assumes the dropped form is the frmTemplateSmartList set in InitializeDDB;
			// any other form throws here.
			frmTemplateSmartList frmSmart = (frmTemplateSmartList)ddbSmartList.RefToFrmToDrop;
			ddbSmartList.Text = frmSmart.ValueToSet;
			// The form's Type is used as the image list index, so it must be within the list's
			// range.
			picSmartList.Image = frmSmart.ImageList1.Images[frmSmart.Type];
		}

		// This event is called just before to drop the form !
		// so you can modify anything for the behavior of the form
		private void ddbSmartList_BeforeDropDown( ref AlterS.DDButton sender, short DropDirection)
		{
			frmTemplateSmartList frmSmart = (frmTemplateSmartList)ddbSmartList.RefToFrmToDrop;
			// The list is enabled again before every drop.
			frmSmart.ListView1.Enabled = true;
		}
		private void ddbSmartList_Resize(object sender, System.EventArgs e)
		{
			this.Height = ddbSmartList.Height;
		}
	}
}
