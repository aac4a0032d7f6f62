/*
 * Shows four option radio buttons in a borderless form kept off the taskbar, for a DDButton to
 * drop. Click handlers are attached when the form loads. A click stores the button's text in
 * ValueToSet, notifies the owning DDButton, then hides the dropped form.
 */
using System;
using System.Drawing;
using System.ComponentModel;
using System.Windows.Forms;

namespace DemoDDB_Csharp
{
	/// <summary>
	/// Summary description for frmTemplateOption.
	/// </summary>
	public class frmTemplateOption : System.Windows.Forms.Form
	{
		/// <summary>
		/// The owner must assign this before clicks do anything; while it is null,
		/// RadioButton_Click ignores them.
		/// </summary>
		public AlterS.DDButton ParentDDButton;
		/// <summary>
		/// Holds the text of the last option clicked while ParentDDButton was set.
		/// </summary>
		public string ValueToSet;
		internal System.Windows.Forms.Panel Panel1;
		internal System.Windows.Forms.RadioButton RadioButton4;
		internal System.Windows.Forms.RadioButton RadioButton3;
		internal System.Windows.Forms.RadioButton RadioButton2;
		internal System.Windows.Forms.RadioButton RadioButton1;
		/// <summary>
		/// Required designer variable
		/// </summary>
		private System.ComponentModel.Container components = null;

		public frmTemplateOption()
		{
			InitializeComponent();
		}

		/// <summary>
		/// Clean up any resources being used
		/// </summary>
		protected override void Dispose( bool disposing )
		{
			if( disposing )
			{
				if( components != null )
					components.Dispose();
			}
			base.Dispose( disposing );
		}

		#region Windows Form Designer generated code
		/// <summary>
		/// Required method for form designer, do not modify
		/// the contents of this method with the code editor.
		/// </summary>
		private void InitializeComponent()
		{
			this.Panel1 = new System.Windows.Forms.Panel();
			this.RadioButton4 = new System.Windows.Forms.RadioButton();
			this.RadioButton3 = new System.Windows.Forms.RadioButton();
			this.RadioButton2 = new System.Windows.Forms.RadioButton();
			this.RadioButton1 = new System.Windows.Forms.RadioButton();
			this.Panel1.SuspendLayout();
			this.SuspendLayout();
			// 
			// Panel1
			// 
			this.Panel1.BackColor = System.Drawing.SystemColors.ControlDark;
			this.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
			this.Panel1.Controls.Add(this.RadioButton4);
			this.Panel1.Controls.Add(this.RadioButton3);
			this.Panel1.Controls.Add(this.RadioButton2);
			this.Panel1.Controls.Add(this.RadioButton1);
			this.Panel1.Dock = System.Windows.Forms.DockStyle.Fill;
			this.Panel1.Location = new System.Drawing.Point(0, 0);
			this.Panel1.Name = "Panel1";
			this.Panel1.Size = new System.Drawing.Size(88, 96);
			this.Panel1.TabIndex = 5;
			this.Panel1.TabStop = true;
			// 
			// RadioButton4
			// 
			this.RadioButton4.BackColor = System.Drawing.SystemColors.ControlDark;
			this.RadioButton4.FlatStyle = System.Windows.Forms.FlatStyle.System;
			this.RadioButton4.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
			this.RadioButton4.ForeColor = System.Drawing.Color.White;
			this.RadioButton4.Location = new System.Drawing.Point(8, 68);
			this.RadioButton4.Name = "RadioButton4";
			this.RadioButton4.Size = new System.Drawing.Size(80, 20);
			this.RadioButton4.TabIndex = 7;
			this.RadioButton4.TabStop = true;
			this.RadioButton4.Text = "Option 4";
			// 
			// RadioButton3
			// 
			this.RadioButton3.BackColor = System.Drawing.SystemColors.ControlDark;
			this.RadioButton3.FlatStyle = System.Windows.Forms.FlatStyle.System;
			this.RadioButton3.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
			this.RadioButton3.ForeColor = System.Drawing.Color.White;
			this.RadioButton3.Location = new System.Drawing.Point(8, 48);
			this.RadioButton3.Name = "RadioButton3";
			this.RadioButton3.Size = new System.Drawing.Size(80, 20);
			this.RadioButton3.TabIndex = 6;
			this.RadioButton3.TabStop = true;
			this.RadioButton3.Text = "Option 3";
			// 
			// RadioButton2
			// 
			this.RadioButton2.BackColor = System.Drawing.SystemColors.ControlDark;
			this.RadioButton2.FlatStyle = System.Windows.Forms.FlatStyle.System;
			this.RadioButton2.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
			this.RadioButton2.ForeColor = System.Drawing.Color.White;
			this.RadioButton2.Location = new System.Drawing.Point(8, 28);
			this.RadioButton2.Name = "RadioButton2";
			this.RadioButton2.Size = new System.Drawing.Size(80, 20);
			this.RadioButton2.TabIndex = 5;
			this.RadioButton2.TabStop = true;
			this.RadioButton2.Text = "Option 2";
			// 
			// RadioButton1
			// 
			this.RadioButton1.BackColor = System.Drawing.SystemColors.ControlDark;
			this.RadioButton1.FlatStyle = System.Windows.Forms.FlatStyle.System;
			this.RadioButton1.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
			this.RadioButton1.ForeColor = System.Drawing.Color.White;
			this.RadioButton1.Location = new System.Drawing.Point(8, 8);
			this.RadioButton1.Name = "RadioButton1";
			this.RadioButton1.Size = new System.Drawing.Size(80, 20);
			this.RadioButton1.TabIndex = 4;
			this.RadioButton1.TabStop = true;
			this.RadioButton1.Text = "Option 1";
			// 
			// frmTemplateOption
			// 
			this.AutoScaleBaseSize = new System.Drawing.Size(5, 13);
			this.ClientSize = new System.Drawing.Size(88, 96);
			this.Controls.Add(this.Panel1);
			this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None;
			this.Name = "frmTemplateOption";
			this.ShowInTaskbar = false;
			this.Text = "frmTemplateOption";
			this.Load += new System.EventHandler(this.frmTemplateOption_Load);
			this.Panel1.ResumeLayout(false);
			this.ResumeLayout(false);

		}
		#endregion

		private void frmTemplateOption_Load(object sender, System.EventArgs e)
		{
			// All four buttons share one handler, which reads the choice from the sender's Text.
			RadioButton1.Click +=new EventHandler(RadioButton_Click);
			RadioButton2.Click +=new EventHandler(RadioButton_Click);
			RadioButton3.Click +=new EventHandler(RadioButton_Click);
			RadioButton4.Click +=new EventHandler(RadioButton_Click);
		}

		/// <summary>
		/// ValueToSet is assigned before RaiseEventNotify so the Notify handler reads the new
		/// value; hiding comes last.
		/// </summary>
		private void RadioButton_Click(object sender, System.EventArgs e)
		{
			// if this template has been added to a DD controls
			if(ParentDDButton != null)
			{
				// set value
				ValueToSet = ((RadioButton)sender).Text;
				
				// notify to the parent DD Button
				ParentDDButton.RaiseEventNotify();

				// force to drop up this form
				// this is recommended if you want to drop single instanced code for your templates
				// don't forget to set the right values for ParentDDButton
				ParentDDButton.HideDroppedForm();
			}
		}
	}
}
