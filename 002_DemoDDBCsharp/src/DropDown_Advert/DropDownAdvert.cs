/*
 * Shows a drop-down button that contains three overlapping pictures and drops a frmAdvert form.
 * The user control keeps its own size equal to the button's, whether the control or the button is
 * resized. When the button reports a theme change, the pictures are laid out again so they stay
 * centred for the border that theme draws.
 */
using System;
using System.Drawing;
using System.ComponentModel;
using System.Windows.Forms;
using AlterS;

namespace DemoDDB_Csharp.DropDown_Advert
{
	/// <summary>
	/// Summary description for DropDownAdvert.
	/// </summary>
	public class DropDownAdvert : System.Windows.Forms.UserControl
	{
		/// <summary>
		/// Three 32x32 images drawn inside ddbAdvert, placed by ddbAdvert_OnThemeChanged.
		/// </summary>
		internal System.Windows.Forms.PictureBox PictureBox4;
		internal System.Windows.Forms.PictureBox PictureBox5;
		internal System.Windows.Forms.PictureBox PictureBox3;
		internal AlterS.DDButton ddbAdvert;
		private System.ComponentModel.Container components = null;

		public DropDownAdvert()
		{
			// This call is required by the Windows.Forms Designer.
			InitializeComponent();
			InitializeDDB();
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
		
		/// <summary>
		/// Required method for Designer support - do not modify
		/// the contents of this method with the code editor.
		/// </summary>
		private void InitializeComponent()
		{
			System.Resources.ResourceManager resources = new System.Resources.ResourceManager(typeof(DropDownAdvert));
			this.ddbAdvert = new AlterS.DDButton();
			this.PictureBox4 = new System.Windows.Forms.PictureBox();
			this.PictureBox5 = new System.Windows.Forms.PictureBox();
			this.PictureBox3 = new System.Windows.Forms.PictureBox();
			this.ddbAdvert.SuspendLayout();
			this.SuspendLayout();
			// 
			// ddbAdvert
			// 
			this.ddbAdvert.AccessibleRole = System.Windows.Forms.AccessibleRole.ButtonDropDown;
			this.ddbAdvert.AdjustWidthOfDroppedForm = AlterS.DDBEnum.ddbAdjustWidth.ddbAdjustNo;
			this.ddbAdvert.AllowDrop = true;
			this.ddbAdvert.AllowFocusAndProcessKeyMessages = false;
			this.ddbAdvert.ArrowStyle = AlterS.DDBEnum.ddbArrowStyle.ddbArrowDownHalf;
			this.ddbAdvert.AutoHideOnLastTab = false;
			this.ddbAdvert.AutoSize = false;
			this.ddbAdvert.BackColor = System.Drawing.SystemColors.Window;
			this.ddbAdvert.BindPosition = AlterS.DDBEnum.ddbPointToBind.ddbBindOnBottomLeft;
			this.ddbAdvert.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
			this.ddbAdvert.ButtonStyle = AlterS.DDBEnum.ddbButtonStyle.ddbBorderStandard;
			this.ddbAdvert.Controls.Add(this.PictureBox4);
			this.ddbAdvert.Controls.Add(this.PictureBox5);
			this.ddbAdvert.Controls.Add(this.PictureBox3);
			this.ddbAdvert.DockPadding.Bottom = 1;
			this.ddbAdvert.DockPadding.Left = 1;
			this.ddbAdvert.DockPadding.Right = 18;
			this.ddbAdvert.DockPadding.Top = 1;
			this.ddbAdvert.DockPaddingRightInternal = 0;
			this.ddbAdvert.EnableDrawText = false;
			this.ddbAdvert.ImeMode = System.Windows.Forms.ImeMode.On;
			this.ddbAdvert.InternalHeight = 66;
			this.ddbAdvert.IsContainer = true;
			this.ddbAdvert.IsFormActiveAfterDrop = false;
			this.ddbAdvert.KeyHide = System.Windows.Forms.Keys.Escape;
			this.ddbAdvert.KeyShow = System.Windows.Forms.Keys.Return;
			this.ddbAdvert.Location = new System.Drawing.Point(24, 14);
			this.ddbAdvert.Name = "ddbAdvert";
			this.ddbAdvert.Size = new System.Drawing.Size(76, 70);
			this.ddbAdvert.SupportXPStyle = true;
			this.ddbAdvert.TabIndex = 21;
			// 
			// PictureBox4
			// 
			this.PictureBox4.Image = ((System.Drawing.Image)(resources.GetObject("PictureBox4.Image")));
			this.PictureBox4.Location = new System.Drawing.Point(16, 18);
			this.PictureBox4.Name = "PictureBox4";
			this.PictureBox4.Size = new System.Drawing.Size(32, 32);
			this.PictureBox4.TabIndex = 2;
			this.PictureBox4.TabStop = false;
			// 
			// PictureBox5
			// 
			this.PictureBox5.Image = ((System.Drawing.Image)(resources.GetObject("PictureBox5.Image")));
			this.PictureBox5.Location = new System.Drawing.Point(4, 32);
			this.PictureBox5.Name = "PictureBox5";
			this.PictureBox5.Size = new System.Drawing.Size(32, 32);
			this.PictureBox5.TabIndex = 3;
			this.PictureBox5.TabStop = false;
			// 
			// PictureBox3
			// 
			this.PictureBox3.Image = ((System.Drawing.Image)(resources.GetObject("PictureBox3.Image")));
			this.PictureBox3.Location = new System.Drawing.Point(4, 4);
			this.PictureBox3.Name = "PictureBox3";
			this.PictureBox3.Size = new System.Drawing.Size(32, 32);
			this.PictureBox3.TabIndex = 1;
			this.PictureBox3.TabStop = false;
			// 
			// DropDownAdvert
			// 
			this.Controls.Add(this.ddbAdvert);
			this.Name = "DropDownAdvert";
			this.Size = new System.Drawing.Size(122, 102);
			this.ddbAdvert.ResumeLayout(false);
			this.ResumeLayout(false);

		}
		#endregion


		//=================
		//
		//=================
		private void InitializeDDB()
		{
			// Instancier le DropDown
			frmAdvert frmadv =  new frmAdvert();
			// Form shown when the button drops.
			ddbAdvert.SetFormToDrop(frmadv);

			this.ddbAdvert.Top = 0;
			this.ddbAdvert.Left = 0;
			
			// The offsets in ddbAdvert_OnThemeChanged assume 32-pixel pictures, so the sizes are
			// fixed here.
			PictureBox3.Height = 32;
			PictureBox3.Width = 32;
			PictureBox4.Height = 32;
			PictureBox4.Width = 32;
			PictureBox5.Height = 32;
			PictureBox5.Width = 32;


			// Gérer entre autres les événements handled ou non
			this.Resize += new System.EventHandler(this.DropDownAdvert_Resize);
			// Both resize paths end in DropDownAdvert_Resize, so the control always matches the
			// button.
			this.ddbAdvert.Resize += new DDButton.ResizeEventHandler(this.ddbAdvert_Resize);
			this.ddbAdvert.OnThemeChanged += new DDButton.OnThemeChangedEventHandler(this.ddbAdvert_OnThemeChanged);

			// Initial size sync.
			DropDownAdvert_Resize(null, null);
		}

		//=======================
		// Resize du Control
		//=======================
		private void DropDownAdvert_Resize(object sender, System.EventArgs e)
		{
			this.Width = this.ddbAdvert.Width;
			this.Height = this.ddbAdvert.Height;
		}

		//=======================
		// Resize du Control
		//=======================
		private void ddbAdvert_Resize(object sender, System.EventArgs e)
		{
			DropDownAdvert_Resize(null, null);
		}

		//=======================
		// Styler selon le theme
		//=======================
		private void ddbAdvert_OnThemeChanged(ref DDButton sender, bool IsClassicalStyle)
		{
			// Centered at 64px from top
			// Theme XP add the 2 px border top and bottom
			// => adding the same amount depending on the theme
			if (IsClassicalStyle)
				this.PictureBox3.Top = ddbAdvert.Height / 2 - 32 - 2;
			else
				this.PictureBox3.Top = ddbAdvert.Height / 2 - 32;

			// With a button Height of 70 in classic style, PictureBox3.Top is 35-34=1, PictureBox4
			// is 33 and PictureBox5 is 17. The XP style gives 3, 35 and 19.
			this.PictureBox4.Top = this.PictureBox3.Top + this.PictureBox4.Height;
			this.PictureBox5.Top = this.PictureBox3.Top + 16;
			
			// With an InternalWidth of 58, for example, PictureBox3 and PictureBox4 sit at 29-24=5
			// and PictureBox5 at 21.
			this.PictureBox3.Left = ddbAdvert.InternalWidth / 2 - 24;
			this.PictureBox4.Left = ddbAdvert.InternalWidth / 2 - 24;
			this.PictureBox5.Left = this.PictureBox4.Left + 16;
			
			// PictureBox5 overlaps both others by 16 pixels on each axis, so it is brought forward
			// to draw on top.
			PictureBox5.BringToFront();

		}
	}
}
