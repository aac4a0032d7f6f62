/*
 * A user control whose DDButton holds a borderless text box docked to fill its inside and drops a
 * frmTemplateOption form. InitializeDDB hands the form and text box to the button, pins the button
 * to the control's top-left corner and hooks the handlers. The control's width drives the button's
 * width, and the button's height drives the control's height. Notify copies the dropped form's
 * ValueToSet into the text box.
 */
using System;
using System.Drawing;
using System.ComponentModel;
using System.Windows.Forms;
using AlterS;

namespace DemoDDB_Csharp.DropDown_OptionButtons
{
	/// <summary>
	/// Summary description for DropDownOptionButtons.
	/// </summary>
	public class DropDownOptionButtons : System.Windows.Forms.UserControl
	{
		internal AlterS.DDButton ddbOption;
		internal System.Windows.Forms.TextBox txtOption;
		private System.ComponentModel.Container components = null;

		public DropDownOptionButtons()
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
			this.ddbOption = new AlterS.DDButton();
			this.txtOption = new System.Windows.Forms.TextBox();
			this.ddbOption.SuspendLayout();
			this.SuspendLayout();
			// 
			// ddbOption
			// 
			this.ddbOption.AccessibleRole = System.Windows.Forms.AccessibleRole.ButtonDropDown;
			this.ddbOption.AdjustWidthOfDroppedForm = AlterS.DDBEnum.ddbAdjustWidth.OnFormShow;
			this.ddbOption.AllowDrop = true;
			this.ddbOption.AllowFocusAndProcessKeyMessages = false;
			this.ddbOption.ArrowStyle = AlterS.DDBEnum.ddbArrowStyle.cuttedOnChar;
			this.ddbOption.AutoHideOnLastTab = true;
			this.ddbOption.AutoSize = false;
			this.ddbOption.BackColor = System.Drawing.SystemColors.Window;
			this.ddbOption.BindPosition = AlterS.DDBEnum.ddbPointToBind.BottomLeft;
			this.ddbOption.ButtonStyle = AlterS.DDBEnum.ddbButtonStyle.simple;
			this.ddbOption.Controls.Add(this.txtOption);
			this.ddbOption.DockPadding.Bottom = 2;
			this.ddbOption.DockPadding.Left = 2;
			this.ddbOption.DockPadding.Right = 18;
			this.ddbOption.DockPadding.Top = 2;
			this.ddbOption.DockPaddingRightInternal = 0;
			this.ddbOption.EnableDrawText = false;
			this.ddbOption.ImeMode = System.Windows.Forms.ImeMode.On;
			this.ddbOption.InternalHeight = 20;
			this.ddbOption.IsContainer = true;
			this.ddbOption.IsFormActiveAfterDrop = false;
			this.ddbOption.KeyHide = System.Windows.Forms.Keys.Escape;
			this.ddbOption.KeyShow = System.Windows.Forms.Keys.Return;
			this.ddbOption.Location = new System.Drawing.Point(4, 6);
			this.ddbOption.Name = "ddbOption";
			this.ddbOption.Size = new System.Drawing.Size(96, 20);
			this.ddbOption.SupportXPStyle = true;
			this.ddbOption.TabIndex = 14;
			// 
			// txtOption
			// 
			this.txtOption.AutoSize = false;
			this.txtOption.BorderStyle = System.Windows.Forms.BorderStyle.None;
			this.txtOption.Dock = System.Windows.Forms.DockStyle.Fill;
			this.txtOption.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
			this.txtOption.Location = new System.Drawing.Point(2, 2);
			this.txtOption.Name = "txtOption";
			this.txtOption.RightToLeft = System.Windows.Forms.RightToLeft.No;
			this.txtOption.Size = new System.Drawing.Size(76, 16);
			this.txtOption.TabIndex = 13;
			this.txtOption.Text = "";
			// 
			// DropDownOptionButtons
			// 
			this.Controls.Add(this.ddbOption);
			this.Name = "DropDownOptionButtons";
			this.Size = new System.Drawing.Size(120, 40);
			this.ddbOption.ResumeLayout(false);
			this.ResumeLayout(false);

		}
		#endregion

		private void InitializeDDB()
		{
			this.ddbOption.AdjustWidthOfDroppedForm = AlterS.DDBEnum.ddbAdjustWidth.OnFormShow;
			Form FrmToDrop = new frmTemplateOption();
			
			Control OBJ = this.txtOption;
			ddbOption.SetObjectToReturnFocus(ref OBJ);
			this.ddbOption.SetFormToDrop(FrmToDrop);
			FrmToDrop.Hide();
			this.ddbOption.Left = 0;
			this.ddbOption.Top = 0;
			
			this.Resize += new EventHandler(DropDownOptionButtons_Resize);
			this.ddbOption.Notify += new DDButton.NotifyEventHandler(ddbOption_Notify);
			this.ddbOption.Resize += new DDButton.ResizeEventHandler(ddbOption_Resize);
			// Runs the layout once before any resize event, so the button starts at the control's
			// width and the control at the button's height (120 wide and 20 high with the designer
			// sizes).
			DropDownOptionButtons_Resize(null, null);
			this.ddbOption.DockPadding.All = 2;
		}

		private void DropDownOptionButtons_Resize(object sender, EventArgs e)
		{
			this.ddbOption.Width = this.Width;
			this.Height = this.ddbOption.Height;
		}
		private void ddbOption_Resize(object sender, EventArgs e)
		{
			this.Height = this.ddbOption.Height;
		}
		private void ddbOption_Notify(ref AlterS.DDButton sender)
		{
			frmTemplateOption Frm = (frmTemplateOption)this.ddbOption.RefToFrmToDrop;
			this.txtOption.Text = Frm.ValueToSet;
		}
	}
}
