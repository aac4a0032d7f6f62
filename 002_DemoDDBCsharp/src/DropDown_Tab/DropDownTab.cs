using System;
using System.Drawing;
using System.ComponentModel;
using System.Windows.Forms;

namespace DemoDDB_Csharp.DropDown_Tab
{
	public class DropDownTab : System.Windows.Forms.UserControl
	{
		internal AlterS.DDButton ddbTab;		
		#region " C¢digo generado por el Diseþador de Windows Forms "
		
		public DropDownTab()
		{
			//El Diseþador de Windows Forms requiere esta llamada.
			InitializeComponent();

			//Agregar cualquier inicializaci¢n despu‚s de la llamada a InitializeComponent()
			this.InitializeDDB();
		}

		//Form reemplaza a Dispose para depurar la lista de componentes.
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
		
				
		//NOTA: el Diseþador de Windows Forms requiere el siguiente procedimiento
		//Se puede modificar utilizando el Diseþador de Windows Forms. 
		//No lo modifique con el editor de c¢digo.
		internal System.Windows.Forms.TextBox txtTab;
		internal System.Windows.Forms.PictureBox picTab;
		private System.ComponentModel.Container components = null;

		[System.Diagnostics.DebuggerStepThrough()]private void InitializeComponent()
		{
			this.ddbTab = new AlterS.DDButton();
			this.txtTab = new System.Windows.Forms.TextBox();
			this.picTab = new System.Windows.Forms.PictureBox();
			this.ddbTab.SuspendLayout();
			this.SuspendLayout();
			//
			// ddbTab
			//
			this.ddbTab.AccessibleRole = System.Windows.Forms.AccessibleRole.ButtonDropDown;
			this.ddbTab.AdjustWidthOfDroppedForm = AlterS.DDBEnum.ddbAdjustWidth.ddbAdjustWidthNone;
			this.ddbTab.AllowDrop = true;
			this.ddbTab.AllowFocusAndProcessKeyMessages = false;
			this.ddbTab.ArrowStyle = AlterS.DDBEnum.ddbArrowStyle.ddbArrowFlat;
			this.ddbTab.AutoHideOnLastTab = true;
			this.ddbTab.AutoSize = false;
			this.ddbTab.BackColor = SystemColors.ControlDark;
			this.ddbTab.BindPosition = AlterS.DDBEnum.ddbPointToBind.ddbPositionBottomLeft;
			this.ddbTab.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
			this.ddbTab.ButtonStyle = AlterS.DDBEnum.ddbButtonStyle.ddbRightOnly;
			this.ddbTab.Controls.Add(this.txtTab);
			this.ddbTab.Controls.Add(this.picTab);
			this.ddbTab.DockPadding.Bottom = 2;
			this.ddbTab.DockPadding.Left = 23;
			this.ddbTab.DockPadding.Right = 17;
			this.ddbTab.DockPadding.Top = 2;
			this.ddbTab.DockPaddingRightInternal = 0;
			this.ddbTab.EnableDrawText = false;
			this.ddbTab.ImeMode = System.Windows.Forms.ImeMode.On;
			this.ddbTab.InternalHeight = 24;
			this.ddbTab.IsContainer = true;
			this.ddbTab.IsFormActiveAfterDrop = false;
			this.ddbTab.KeyHide = System.Windows.Forms.Keys.Escape;
			this.ddbTab.KeyShow = System.Windows.Forms.Keys.Enter;
			this.ddbTab.Location = new System.Drawing.Point(36, 39);
			this.ddbTab.Name = "ddbTab";
			this.ddbTab.Size = new System.Drawing.Size(144, 28);
			this.ddbTab.SupportXPStyle = true;
			this.ddbTab.TabIndex = 18;
			//
			// txtTab
			//
			this.txtTab.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, (byte)(0));
			this.txtTab.Location = new System.Drawing.Point(22, 2);
			this.txtTab.Name = "txtTab";
			this.txtTab.RightToLeft = System.Windows.Forms.RightToLeft.No;
			this.txtTab.TabIndex = 17;
			this.txtTab.Text = "";
			//
			// picTab
			//
			this.picTab.BackColor = SystemColors.ControlDark;
			this.picTab.Location = new System.Drawing.Point(3, 4);
			this.picTab.Name = "picTab";
			this.picTab.Size = new System.Drawing.Size(16, 16);
			this.picTab.TabIndex = 0;
			this.picTab.TabStop = false;
			//
			// DropDownTab
			//
			this.Controls.Add(this.ddbTab);
			this.Name = "DropDownTab";
			this.Size = new System.Drawing.Size(226, 98);
			this.ddbTab.ResumeLayout(false);
			this.ResumeLayout(false);
		}
		#endregion

		#region " Private "
		/// <summary>
		/// Must run after InitializeComponent, since it uses the created button and child controls.
		/// </summary>
		private void InitializeDDB()
		{
			// Instance drop form and set it as ddb's form to drop.
			Form frm = new frmTemplateTab();
			ddbTab.SetFormToDrop(frm);
			// Set txtTab as object to return focus to.
			Control ctrl = txtTab;			
			ddbTab.SetObjectToReturnFocus(ref ctrl);
			// Set value of form active after drop to true by default.
			ddbTab.IsFormActiveAfterDrop = true;
			

			// For this demo we made up a composed control where its width varies
			// according to user's changes with anchors.
			// For that purpose subscribe resize event to handle resize method manually.
			ddbTab.Top = 0;
			ddbTab.Left = 0;
			picTab.Width = 16;
			picTab.Height = 16;
			picTab.Left = 3;
			picTab.Top = 4;
			txtTab.Top = 1;
			// The text box starts 3 pixels to the right of the 16-pixel picture: 3 + 16 + 3 = 22.
			txtTab.Left = 3 + picTab.Width + 3;

			// Subscribe events.
			ddbTab.OnThemeChanged +=new AlterS.DDButton.OnThemeChangedEventHandler(this.ddbTab_OnThemeChanged);
			ddbTab.Resize +=new AlterS.DDButton.ResizeEventHandler(this.ddbTab_Resize);
			ddbTab.Notify +=new AlterS.DDButton.NotifyEventHandler(this.ddbTab_Notify);
			this.Resize +=new EventHandler(this.DropDownTab_Resize);
			this.FontChanged +=new EventHandler(this.DropDownTab_FontChanged);
		}
		private void DropDownTab_Resize(object sender, System.EventArgs e)
		{
			ddbTab.Width = this.Width;
			// Called directly so the text width and height are recomputed for the new width in
			// either theme.
			ddbTab_OnThemeChanged(ref ddbTab, ddbTab.IsClassicalStyle);                       
			// The control takes the button's height so it never shows space below it.
			this.Height = ddbTab.Height;
		}
		private void ddbTab_OnThemeChanged(ref AlterS.DDButton sender, bool IsClassicalStyle)
		{		
			// The text box fills the inner width after its left offset, less 1 pixel.
			txtTab.Width = ddbTab.InternalWidth - txtTab.Left - 1;
			// The classic style needs 2 more pixels of inner height than the themed style.
			if (IsClassicalStyle)
				ddbTab.InternalHeight = txtTab.Height + 3;
			else
				ddbTab.InternalHeight = txtTab.Height + 1;
			
		}
		private void ddbTab_Resize(object sender, System.EventArgs e)
		{
			// The button's own resize reuses the control's layout so both stay in step.
			this.DropDownTab_Resize(null, null);
		}
		private void ddbTab_Notify(ref AlterS.DDButton sender)
		{
			frmTemplateTab frmTab = (frmTemplateTab)ddbTab.RefToFrmToDrop;			
			txtTab.Text = frmTab.TextToSet;
			// ObjType is used as an index into the drop form's image list, so it must be within
			// that list's range.
			picTab.Image = frmTab.ImageList1.Images[frmTab.ObjType];
			txtTab.SelectAll();
		}
		private void DropDownTab_FontChanged(object sender, System.EventArgs e)
		{
			txtTab.Font = this.Font;
			// The new font changes the text box height, so the layout is redone.
			this.DropDownTab_Resize(null, null);
		}
		#endregion
	}
}
