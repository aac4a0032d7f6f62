/*
 * A user control that pairs a text box with a DDButton flush against its right edge and drops a
 * frmTemplateToolbar form. InitializeDDB hands the form and text box to the button, lays both out
 * and hooks the handlers. The resize handlers keep the text box spanning the width left of the
 * button and the control's height matched to its children. On Notify the dropped form's ValueToSet
 * is copied into the text box.
 */
using System;
using System.Drawing;
using System.ComponentModel;
using System.Windows.Forms;
using AlterS;

namespace DemoDDB_Csharp
{
	/// <summary>
	/// Summary description for DropDownListWithToolbar.
	/// </summary>
	public class DropDownListWithToolbar : System.Windows.Forms.UserControl
	{
		internal DDButton ddbListTB;
		internal System.Windows.Forms.TextBox txtListTB;
		private System.ComponentModel.Container components = null;

		public DropDownListWithToolbar()
		{
			// This call is required by the Windows.Forms Designer.
			InitializeComponent();

			this.InitializeDDB();
		}

		/// <summary>
		/// Clean up any resources being used.
		/// </summary>
		protected override void Dispose( bool disposing )
		{
			if( disposing )
			{
				if (components != null) 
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
			this.ddbListTB = new AlterS.DDButton();
			this.txtListTB = new System.Windows.Forms.TextBox();
			this.SuspendLayout();
			// 
			// ddbListTB
			// 
			this.ddbListTB.AccessibleRole = System.Windows.Forms.AccessibleRole.ButtonDropDown;
			this.ddbListTB.AdjustWidthOfDroppedForm = AlterS.DDBEnum.ddbAdjustWidth.OnFormShow;
			this.ddbListTB.AllowDrop = true;
			this.ddbListTB.AllowFocusAndProcessKeyMessages = false;
			this.ddbListTB.ArrowStyle = AlterS.DDBEnum.ddbArrowStyle.rectangled;
			this.ddbListTB.AutoHideOnLastTab = true;
			this.ddbListTB.AutoSize = false;
			this.ddbListTB.BackColor = System.Drawing.SystemColors.Control;
			this.ddbListTB.BindPosition = AlterS.DDBEnum.ddbPointToBind.BottomRight;
			this.ddbListTB.ButtonStyle = AlterS.DDBEnum.ddbButtonStyle.simple;
			this.ddbListTB.DockPadding.Bottom = 1;
			this.ddbListTB.DockPadding.Left = 1;
			this.ddbListTB.DockPadding.Top = 1;
			this.ddbListTB.DockPaddingRightInternal = 0;
			this.ddbListTB.EnableDrawText = false;
			this.ddbListTB.ImeMode = System.Windows.Forms.ImeMode.On;
			this.ddbListTB.InternalHeight = 20;
			this.ddbListTB.IsContainer = false;
			this.ddbListTB.IsFormActiveAfterDrop = false;
			this.ddbListTB.KeyHide = System.Windows.Forms.Keys.Escape;
			this.ddbListTB.KeyShow = System.Windows.Forms.Keys.Return;
			this.ddbListTB.Location = new System.Drawing.Point(154, 37);
			this.ddbListTB.Name = "ddbListTB";
			this.ddbListTB.Size = new System.Drawing.Size(17, 20);
			this.ddbListTB.SupportXPStyle = true;
			this.ddbListTB.TabIndex = 11;
			// 
			// txtListTB
			// 
			this.txtListTB.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
			this.txtListTB.Location = new System.Drawing.Point(24, 35);
			this.txtListTB.Name = "txtListTB";
			this.txtListTB.RightToLeft = System.Windows.Forms.RightToLeft.No;
			this.txtListTB.Size = new System.Drawing.Size(120, 20);
			this.txtListTB.TabIndex = 12;
			this.txtListTB.Text = "";
			// 
			// DropDownListWithToolbar
			// 
			this.Controls.Add(this.ddbListTB);
			this.Controls.Add(this.txtListTB);
			this.Name = "DropDownListWithToolbar";
			this.Size = new System.Drawing.Size(194, 92);
			this.ResumeLayout(false);

		}
		#endregion

		private void InitializeDDB()
		{
			Form FrmToDrop = new frmTemplateToolbar();
			this.ddbListTB.SetFormToDrop(FrmToDrop);
			this.ddbListTB.SetParentControl(this.txtListTB);
			
			Control OBJ = this.txtListTB;
			// OBJ is a Control local because a ref argument must be a variable of exactly the
			// parameter's type, so the TextBox field cannot be passed directly.
			this.ddbListTB.SetObjectToReturnFocus(ref OBJ); //==txtListTB
			
			this.ddbListTB.IsFormActiveAfterDrop = true;
			FrmToDrop.Hide();
			
			// The button sits at the right edge and the text box fills the rest: with the designer
			// width 194 and button width 17, the button's Left and the text box's Width are both
			// 177.
			this.ddbListTB.Left = this.Width - this.ddbListTB.Width;
			this.txtListTB.Left = 0;
			this.txtListTB.Width = this.ddbListTB.Left;
			this.ddbListTB.Top = 0;
			this.txtListTB.Top = 0;
			
			this.ddbListTB.Resize += new DDButton.ResizeEventHandler(ddbListTB_Resize);
			this.ddbListTB.Notify += new DDButton.NotifyEventHandler(ddbListTB_Notify);
			this.txtListTB.Resize += new EventHandler(txtListTB_Resize);
			this.Resize += new EventHandler(DropDownListWithToolbar_Resize);

			DropDownListWithToolbar_Resize(null, null);
		}

		private void txtListTB_Resize(object sender, EventArgs e)
		{
			this.Height = this.txtListTB.Height;
			this.ddbListTB.Height = this.txtListTB.Height;
		}

		private void DropDownListWithToolbar_Resize(object sender, EventArgs e)
		{
			this.ddbListTB.Left = this.Width - this.ddbListTB.Width;
			this.txtListTB.Left = 0;
			this.txtListTB.Width = this.ddbListTB.Left;
			this.Height = this.ddbListTB.Height;
		}
		private void ddbListTB_Resize(object sender, EventArgs e)
		{
			this.DropDownListWithToolbar_Resize(null, null);
		}
		private void ddbListTB_Notify(ref AlterS.DDButton sender)
		{
			frmTemplateToolbar Frm = (frmTemplateToolbar)sender.RefToFrmToDrop;
			this.txtListTB.Text = Frm.ValueToSet;
		}

	}//class
}//namespace
