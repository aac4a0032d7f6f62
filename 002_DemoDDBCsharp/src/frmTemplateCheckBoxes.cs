/*
 * A borderless pop-up form that shows six check boxes and two captions over a framed label, with
 * an OK button. Clicking OK asks the owning drop-down button to hide the form, and once the form
 * loads, each repaint draws a one-pixel black outline around its edge.
 */
using System;
using System.Drawing;
using System.Windows.Forms;
using System.ComponentModel;

namespace DemoDDB_Csharp
{
	public class frmTemplateCheckBoxes : Form
	{
		/// <summary>
		/// Set by the owner; while it is null, OK does nothing.
		/// </summary>
		public AlterS.DDButton ParentDDButton;

		internal Label Label4;

		internal CheckBox CheckBox5;

		internal CheckBox CheckBox6;

		internal Label Label3;

		internal CheckBox CheckBox4;

		internal CheckBox CheckBox3;

		internal CheckBox CheckBox2;

		internal CheckBox CheckBox1;

		internal Button Button1;

		internal Label Label2;

		private Container components = null;

		public frmTemplateCheckBoxes()
		{
			InitializeComponent();
		}

		protected override void Dispose(bool disposing)
		{
			if (disposing && (components != null))
			{
				components.Dispose();
			}
			base.Dispose(disposing);
		}

		private void InitializeComponent()
		{
			Label4 = new Label();
			CheckBox5 = new CheckBox();
			CheckBox6 = new CheckBox();
			Label3 = new Label();
			CheckBox4 = new CheckBox();
			CheckBox3 = new CheckBox();
			CheckBox2 = new CheckBox();
			CheckBox1 = new CheckBox();
			Button1 = new Button();
			Label2 = new Label();
			SuspendLayout();
			Label4.BackColor = SystemColors.Window;
			Label4.FlatStyle = FlatStyle.System;
			Label4.Font = new Font("Verdana", 7.8F, FontStyle.Bold, GraphicsUnit.Point, 0);
			Label4.ForeColor = SystemColors.Desktop;
			Label4.Location = new Point(16, 108);
			Label4.Name = "Label4";
			Label4.Size = new Size(112, 17);
			Label4.TabIndex = 20;
			Label4.Text = "to drop down";
			CheckBox5.BackColor = SystemColors.Window;
			CheckBox5.FlatStyle = FlatStyle.System;
			CheckBox5.Font = new Font("Verdana", 7.8F, FontStyle.Bold, GraphicsUnit.Point, 0);
			CheckBox5.ForeColor = SystemColors.Desktop;
			CheckBox5.Location = new Point(28, 148);
			CheckBox5.Name = "CheckBox5";
			CheckBox5.Size = new Size(112, 14);
			CheckBox5.TabIndex = 19;
			CheckBox5.Text = "form!";
			CheckBox6.BackColor = SystemColors.Window;
			CheckBox6.FlatStyle = FlatStyle.System;
			CheckBox6.Font = new Font("Verdana", 7.8F, FontStyle.Bold, GraphicsUnit.Point, 0);
			CheckBox6.ForeColor = SystemColors.Desktop;
			CheckBox6.Location = new Point(28, 128);
			CheckBox6.Name = "CheckBox6";
			CheckBox6.Size = new Size(112, 14);
			CheckBox6.TabIndex = 18;
			CheckBox6.Text = "any";
			Label3.BackColor = SystemColors.Window;
			Label3.FlatStyle = FlatStyle.System;
			Label3.Font = new Font("Verdana", 7.8F, FontStyle.Bold, GraphicsUnit.Point, 0);
			Label3.ForeColor = SystemColors.Desktop;
			Label3.Location = new Point(16, 8);
			Label3.Name = "Label3";
			Label3.Size = new Size(84, 13);
			Label3.TabIndex = 17;
			Label3.Text = "Now";
			CheckBox4.BackColor = SystemColors.Window;
			CheckBox4.FlatStyle = FlatStyle.System;
			CheckBox4.Font = new Font("Verdana", 7.8F, FontStyle.Bold, GraphicsUnit.Point, 0);
			CheckBox4.ForeColor = SystemColors.Desktop;
			CheckBox4.Location = new Point(28, 84);
			CheckBox4.Name = "CheckBox4";
			CheckBox4.Size = new Size(112, 21);
			CheckBox4.TabIndex = 16;
			CheckBox4.Text = "control";
			CheckBox3.BackColor = SystemColors.Window;
			CheckBox3.FlatStyle = FlatStyle.System;
			CheckBox3.Font = new Font("Verdana", 7.8F, FontStyle.Bold, GraphicsUnit.Point, 0);
			CheckBox3.ForeColor = SystemColors.Desktop;
			CheckBox3.Location = new Point(28, 64);
			CheckBox3.Name = "CheckBox3";
			CheckBox3.Size = new Size(112, 21);
			CheckBox3.TabIndex = 15;
			CheckBox3.Text = "any";
			CheckBox2.BackColor = SystemColors.Window;
			CheckBox2.FlatStyle = FlatStyle.System;
			CheckBox2.Font = new Font("Verdana", 7.8F, FontStyle.Bold, GraphicsUnit.Point, 0);
			CheckBox2.ForeColor = SystemColors.Desktop;
			CheckBox2.Location = new Point(28, 44);
			CheckBox2.Name = "CheckBox2";
			CheckBox2.Size = new Size(112, 20);
			CheckBox2.TabIndex = 14;
			CheckBox2.Text = "use";
			CheckBox1.BackColor = SystemColors.Window;
			CheckBox1.FlatStyle = FlatStyle.System;
			CheckBox1.Font = new Font("Verdana", 7.8F, FontStyle.Bold, GraphicsUnit.Point, 0);
			CheckBox1.ForeColor = SystemColors.Desktop;
			CheckBox1.Location = new Point(28, 24);
			CheckBox1.Name = "CheckBox1";
			CheckBox1.Size = new Size(112, 20);
			CheckBox1.TabIndex = 13;
			CheckBox1.Text = "you can";
			Button1.BackColor = SystemColors.Info;
			Button1.FlatStyle = FlatStyle.System;
			Button1.ForeColor = SystemColors.Desktop;
			Button1.Location = new Point(39, 171);
			Button1.Name = "Button1";
			Button1.Size = new Size(72, 24);
			Button1.TabIndex = 12;
			Button1.Text = "&OK";
			Button1.Click += new EventHandler(Button1_Click);
			Label2.BackColor = SystemColors.Window;
			Label2.BorderStyle = BorderStyle.FixedSingle;
			Label2.FlatStyle = FlatStyle.System;
			Label2.Font = new Font("Verdana", 7.8F, FontStyle.Regular, GraphicsUnit.Point, 0);
			Label2.Location = new Point(2, 2);
			Label2.Name = "Label2";
			Label2.Size = new Size(144, 165);
			Label2.TabIndex = 11;
			AutoScaleBaseSize = new Size(5, 13);
			BackColor = SystemColors.ControlDark;
			ClientSize = new Size(148, 199);
			Controls.Add(Label4);
			Controls.Add(CheckBox5);
			Controls.Add(CheckBox6);
			Controls.Add(Label3);
			Controls.Add(CheckBox4);
			Controls.Add(CheckBox3);
			Controls.Add(CheckBox2);
			Controls.Add(CheckBox1);
			Controls.Add(Button1);
			Controls.Add(Label2);
			FormBorderStyle = FormBorderStyle.None;
			Name = "frmTemplateCheckBoxes";
			ShowInTaskbar = false;
			Text = "frmTemplateCheckBoxes";
			Load += new EventHandler(frmTemplateCheckBoxes_Load);
			ResumeLayout(false);
		}

		private void Button1_Click(Object sender, EventArgs e)
		{
			if (ParentDDButton != null)
			{
				ParentDDButton.HideDroppedForm();
			}
		}

		private void frmTemplateCheckBoxes_Load(Object sender, EventArgs e)
		{
			Paint += new PaintEventHandler(frmTemplateCheckBoxes_Paint);
		}

		private void frmTemplateCheckBoxes_Paint(Object sender, PaintEventArgs e)
		{
			Pen myPen = new Pen(Color.Black, 1);
			// One is subtracted because DrawRectangle spans width plus one pixels, so a 148-wide
			// form gets columns 0 to 147.
			Rectangle r = new Rectangle(0, 0, Width - 1, Height - 1);
			e.Graphics.DrawRectangle(myPen, r);
			myPen.Dispose();
		}
	}
}
