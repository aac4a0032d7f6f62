/*
 * A user control that puts a borderless text box inside an AlterS.DDButton, which drops a
 * frmTemplateTreeView below it. The constructor builds the designer controls, then InitializeDDB
 * attaches the dropped form and wires the button's events and the text box's keys. When the button
 * raises Notify, the text box takes the form's ValueToSet. Resize handlers keep the button filling
 * the control's width and keep the control's height equal to the button's.
 */
using System;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace DemoDDB_Csharp
{
	/// <summary>
	/// Summary description for UserControl_DropDownTreeView.
	/// </summary>
	public class DropDownTreeView_Editable : System.Windows.Forms.UserControl
	{
		private TextBoxWithNoBeepOnEnter txtTVW;

		public AlterS.DDButton ddbTVW;
		/// <summary> 
		/// Required designer variable.
		/// </summary>
		private System.ComponentModel.Container components = null;

		public DropDownTreeView_Editable()
		{
			// This call is required by the Windows.Forms Designer.
			InitializeComponent();

			// Must follow InitializeComponent, because it uses ddbTVW and txtTVW.
			this.InitializeDDB();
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
			this.ddbTVW = new AlterS.DDButton();
			this.txtTVW = new TextBoxWithNoBeepOnEnter();
			this.ddbTVW.SuspendLayout();
			this.SuspendLayout();
			// 
			// ddbTVW
			// 
			this.ddbTVW.AccessibleRole = System.Windows.Forms.AccessibleRole.ButtonDropDown;
			this.ddbTVW.AdjustWidthOfDroppedForm = AlterS.DDBEnum.ddbAdjustWidth.ddbAdjustBoth;
			this.ddbTVW.AllowDrop = true;
			this.ddbTVW.AllowFocusAndProcessKeyMessages = false;
			this.ddbTVW.ArrowStyle = AlterS.DDBEnum.ddbArrowStyle.ddbNormal;
			this.ddbTVW.AutoHideOnLastTab = false;
			this.ddbTVW.AutoSize = true;
			this.ddbTVW.BackColor = System.Drawing.SystemColors.Window;
			this.ddbTVW.BindPosition = AlterS.DDBEnum.ddbPointToBind.ddbTopLeftInternalBottomLeft;
			this.ddbTVW.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
			this.ddbTVW.ButtonStyle = AlterS.DDBEnum.ddbButtonStyle.ddbNormal;
			this.ddbTVW.Controls.Add(this.txtTVW);
			this.ddbTVW.DockPadding.Bottom = 1;
			this.ddbTVW.DockPadding.Left = 1;
			this.ddbTVW.DockPadding.Right = 19;
			this.ddbTVW.DockPadding.Top = 1;
			this.ddbTVW.DockPaddingRightInternal = 1;
			this.ddbTVW.EnableDrawText = false;
			this.ddbTVW.ImeMode = System.Windows.Forms.ImeMode.On;
			this.ddbTVW.IsContainer = true;
			this.ddbTVW.IsFormActiveAfterDrop = false;
			this.ddbTVW.KeyHide = System.Windows.Forms.Keys.Escape;
			this.ddbTVW.KeyShow = System.Windows.Forms.Keys.Enter;
			this.ddbTVW.Location = new System.Drawing.Point(36, 20);
			this.ddbTVW.Name = "ddbTVW";
			this.ddbTVW.Size = new System.Drawing.Size(196, 21);
			this.ddbTVW.SupportXPStyle = true;
			this.ddbTVW.TabIndex = 0;
			// 
			// txtTVW
			// 
			this.txtTVW.BackColor = System.Drawing.SystemColors.Window;
			this.txtTVW.BorderStyle = System.Windows.Forms.BorderStyle.None;
			this.txtTVW.Dock = System.Windows.Forms.DockStyle.Fill;
			this.txtTVW.ForeColor = System.Drawing.SystemColors.WindowText;
			this.txtTVW.Location = new System.Drawing.Point(1, 1);
			this.txtTVW.Name = "txtTVW";
			this.txtTVW.Size = new System.Drawing.Size(172, 13);
			this.txtTVW.TabIndex = 1;
			this.txtTVW.Text = "";
			// 
			// DropDownTreeView_Editable
			// 
			this.Controls.Add(this.ddbTVW);
			this.Name = "DropDownTreeView_Editable"; 
			this.Size = new System.Drawing.Size(284, 68);
			this.ddbTVW.ResumeLayout(false);
			this.ResumeLayout(false);
		}
		#endregion

		private void InitializeDDB()
		{
			// ---
			this.Resize += new System.EventHandler(this.DropDownTreeView_Editable_Resize);
			this.ddbTVW.Resize += new AlterS.DDButton.ResizeEventHandler(this.ddbTVW_Resize);

			// ---
			System.Windows.Forms.Form frmToSet = new frmTemplateTreeView();
			// The handlers below cast RefToFrmToDrop back to frmTemplateTreeView, so dropping a
			// form of another type would make those casts throw.
			this.ddbTVW.SetFormToDrop(frmToSet);

			System.Windows.Forms.Control ctlToReturn = this.txtTVW;
			// The ref parameter needs a variable typed as Control, hence the local.
			this.ddbTVW.SetObjectToReturnFocus(ref ctlToReturn);

			// Overrides the designer's false, set in InitializeComponent.
			this.ddbTVW.IsFormActiveAfterDrop = true;
			this.ddbTVW.AutoSize = true;

			// ---
			this.ddbTVW.Notify += new AlterS.DDButton.NotifyEventHandler(this.DDButonNotifyHander);
			this.ddbTVW.BeforeDropDown += new AlterS.DDButton.BeforeDropDownEventHandler(this.DDButonBeforeDropDownHandler);
			this.ddbTVW.AfterFormResize += new AlterS.DDButton.AfterFormResizeEventHandler(this.DDButtonAfterFormResize);
			this.ddbTVW.OnThemeChanged += new AlterS.DDButton.OnThemeChangedEventHandler(this.DDButton_OnThemeChanged);

			// Gives keyboard users Enter and Down to open the drop-down from the text box.
			this.txtTVW.KeyDown += new KeyEventHandler(this.TVW_parent_KeyDown_Handler);
			// ---
			this.DropDownTreeView_Editable_Resize(null, null); //--calls the internal handler
		}

		// ---
		private void DDButonNotifyHander(ref AlterS.DDButton sender)
		{
			frmTemplateTreeView refToFrm = (frmTemplateTreeView) sender.RefToFrmToDrop;
			// ValueToSet is the string the dropped form stored before raising Notify, for example
			// a node's full path such as "Australia\Sydney".
			this.txtTVW.Text = refToFrm.ValueToSet;
		}

		// ---
		private void DDButonBeforeDropDownHandler(ref AlterS.DDButton sender, short DropDirection)
		{
			//--modify the Grip's ResizeDirection according to the DropDirection
			nmsAux.clsAux aux = new nmsAux.clsAux();
			frmTemplateTreeView myForm = (frmTemplateTreeView) sender.RefToFrmToDrop;
			AlterS.Grip myGrip = myForm.Grip1; 
			aux.ChangeGripPosition(myGrip, DropDirection);
			myForm.Enabled = true;	//--because Notify Event can disable it
		}

		// ---
		private void DDButtonAfterFormResize(ref AlterS.DDButton sender, short DropDirection)
		{
			//--modify the Grip's ResizeDirection according to the DropDirection
			this.DDButonBeforeDropDownHandler(ref sender, DropDirection);
		}

		// ---
		private void DDButton_OnThemeChanged(ref AlterS.DDButton sender, bool IsClassicalStyle)
		{
			// it would be better to capture this event from DropDownButton.DrawTextBoxEdit
			if(IsClassicalStyle)
				this.txtTVW.Dock = DockStyle.Fill;
			else
			{
				// Themed style draws its own edge, so the text box is undocked and inset: 3 pixels
				// from the top and left, 2 narrower than InternalWidth.
				this.txtTVW.Dock = DockStyle.None;
				this.txtTVW.Width = this.ddbTVW.InternalWidth - 2;
				this.txtTVW.Top = 3;
				this.txtTVW.Left = 3;
			}
		}

		// ---
		private void TVW_parent_KeyDown_Handler(object sender, KeyEventArgs e)
		{
			AlterS.DDButton dd = this.ddbTVW;
			frmTemplateTreeView myForm = (frmTemplateTreeView) dd.RefToFrmToDrop;
			// With no dropped form yet, keys pass through untouched.
			if(myForm == null) return;

			switch(e.KeyCode)
			{
				case Keys.Enter:
				{
					if(!myForm.Visible)
						dd.DropDown(0, 0, 0);
					else
						dd.HideDroppedForm();
					e.Handled = true;	//--discard this key press
					break;
				}
				case Keys.Down:
				{
					if(!myForm.Visible)
						dd.DropDown(0, 0, 0);
					else
						dd.SetDroppedFormAsActive();
					// Down is not marked handled, so the text box still receives it.
					break;
				}
			}
		}

		// ---
		private void DropDownTreeView_Editable_Resize(object sender, EventArgs e)
		{
			this.ddbTVW.Top = 0;
			this.ddbTVW.Left = 0;
			// Width flows from control to button, but height flows back from button to control.
			this.ddbTVW.Width = this.Width;
			this.Height = this.ddbTVW.Height;
		}

		// ---
		private void ddbTVW_Resize(object sender, EventArgs e)
		{
			// Keeps the control's height in step when the button resizes itself, since AutoSize is
			// on.
			this.Height = this.ddbTVW.Height;
		}
	}
}
