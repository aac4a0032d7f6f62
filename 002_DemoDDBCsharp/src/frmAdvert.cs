using System;
using System.Drawing;
using System.ComponentModel;
using System.Windows.Forms;

namespace DemoDDB_Csharp

{
	/// <summary>
	/// Summary description for frmAdvert.
	/// </summary>
	public class frmAdvert : System.Windows.Forms.Form
	{
		//======= Constants, constant objects =======
		private const String Url = "www.ddbutton-vendor.example";

		//======= Public objects =======
		public AlterS.DDButton ParentDDButton;

		//======= Private objects =======
		private int ItmUnderl;

		//Text measures for fntU
		private int LW;
		/// <summary>
		/// LH is the measured height of one line of Url; DrawTxt and the spacing math depend on it,
		/// and it stays 0 until frmAdvert_Load runs.
		/// </summary>
		private int LH;

		//Text properties
		private Font  fntR;
		private Font  fntU;

		/// <summary> 
		/// Required designer variable.
		/// </summary>
		private System.Windows.Forms.PictureBox pictureBox1;
		private System.ComponentModel.Container components = null;

		//===================== * INITIALIZATIONS/FINALIZATIONS * ======================
		public frmAdvert()
		{
			// Required for Windows Form Designer support
			InitializeComponent();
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
		//=============================================================================

		//=================== * COMPONENT DESIGNER GENERATED CODE * ===================
		private void InitializeComponent()
		{
            this.pictureBox1 = new System.Windows.Forms.PictureBox();
            this.SuspendLayout();
            // 
            // pictureBox1
            // 
            this.pictureBox1.BackColor = System.Drawing.SystemColors.Window;
            this.pictureBox1.Dock = System.Windows.Forms.DockStyle.Fill;
            this.pictureBox1.Location = new System.Drawing.Point(2, 2);
            this.pictureBox1.Name = "pictureBox1";
            this.pictureBox1.Size = new System.Drawing.Size(308, 88);
            this.pictureBox1.TabIndex = 0;
            this.pictureBox1.TabStop = false;
            this.pictureBox1.Click += new System.EventHandler(this.pictureBox1_Click);
            this.pictureBox1.Paint += new System.Windows.Forms.PaintEventHandler(this.pictureBox1_Paint);
            this.pictureBox1.MouseMove += new System.Windows.Forms.MouseEventHandler(this.pictureBox1_MouseMove);
            // 
            // frmAdvert
            // 
            this.AutoScaleBaseSize = new System.Drawing.Size(10, 23);
            this.BackColor = System.Drawing.SystemColors.ControlDark;
            this.ClientSize = new System.Drawing.Size(312, 92);
            this.Controls.Add(this.pictureBox1);
            this.DockPadding.All = 2;
            this.Font = new System.Drawing.Font("Arial", 15F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None;
            this.Name = "frmAdvert";
            this.ShowInTaskbar = false;
            this.Text = "frmAdvert";
            this.Load += new System.EventHandler(this.frmAdvert_Load);
            this.ResumeLayout(false);

		}
		//=============================================================================

		//=============================== * METHODS * =================================
		public void PutText(ref Graphics g, String str , int X, int Y, System.Drawing.Color clr, ref Font f)
		{
			// The brush colour is the only thing that differs between the two passes DrawTxt makes
			// for each line.
			SolidBrush sb1 = new SolidBrush(clr);

			//Drawing the string in specified location with the given font
			g.DrawString(str, f, sb1, X, Y);
			sb1.Dispose();
		}
	
		/// <summary>
		/// Draws Url three times, evenly spaced. The line whose number equals ItmUnderl is drawn
		/// underlined, and the middle line is indented twice as far.
		/// </summary>
		private void DrawTxt(Graphics g)
		{
			int X;
			int Y;
			int ItmHight;
			Font f;

			// Indents scale with the form's font size. At 15pt, lines 1 and 3 start at X=30 and
			// line 2 at X=60.
			int ff = (int)Font.Size;

			//White space between 3 line of text
			ItmHight = (pictureBox1.Height - 3 * LH) / 4;

			Y = ItmHight;
	
			for (int i = 1; i <= 3; i++)
			{
				if (i == ItmUnderl)  f = fntU;
				else f = fntR; 
				if (i == 2) X = 4*ff; else X = 2*ff ;
		
				//Printing the String in 1-3 line
				PutText(ref g, Url, X, Y, Color.Yellow, ref f);				
				// Drawn one pixel right and down over the yellow pass, so the yellow shows only as
				// an edge around the red text.
				PutText(ref g, Url, X + 1, Y + 1 , Color.Red, ref f);
			
				Y = Y + ItmHight + LH;
			}
		}
		//=============================================================================

		//====================== * MANAGEMENT EVENT METHODS * =========================
		private void pictureBox1_Click(object sender, System.EventArgs e)
		{
			//Hide parent DDButton's drop-down form before annoucing advertisment.
			if (ParentDDButton != null)
				ParentDDButton.HideDroppedForm();

			try
			{
				// Url is passed as the argument to IExplore.exe. A failed launch is reported in a
				// message box instead of being thrown.
				System.Diagnostics.Process.Start("IExplore.exe", Url);
			}
			catch (Exception ex)
			{
				MessageBox.Show(this, "Failed to launch Internet Explorer! " + ex.Message, System.Windows.Forms.Application.ProductName, System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Warning);
			}
		}

		/// <summary>
		/// Maps the mouse Y to line number 1..3 by splitting the picture into three equal bands.
		/// With Height 88 and Y=40, 40/88*3 = 1.36, which gives line 2.
		/// </summary>
		private void pictureBox1_MouseMove(object sender, System.Windows.Forms.MouseEventArgs e)
		{
			float i=0;

			if ( e.Y != 0)
				i = (float) e.Y / pictureBox1.Height * 3;
			// The cast truncates toward zero. This adjustment floors negative values, so a Y above
			// the picture does not round up into band 0.
			if ((int)i > i) i = (int)i - 1; else i = (int) i;
			// Repaints only when the band changes, so moving the mouse within one line does not
			// cause flicker.
			if (ItmUnderl != (int)i + 1)
			{
				ItmUnderl = (int)i + 1;
				pictureBox1.Invalidate(); 
			}
		}

		private void pictureBox1_Paint(object sender, System.Windows.Forms.PaintEventArgs e)
		{
			DrawTxt(e.Graphics);
		}

		private void frmAdvert_Load(object sender, System.EventArgs e)
		{
			//Prepearing data to use in DrawTxt and others procedures
			Graphics g;
			SizeF SF = new SizeF();
			// The fonts and line measures are built here because Load runs before the first Paint,
			// and DrawTxt needs fntU, fntR and LH.
			fntU = new Font(Font, FontStyle.Underline);
			fntR = new Font(Font, FontStyle.Regular);
			g = CreateGraphics();
			SF = g.MeasureString(Url, fntR);
			LW = (int)SF.Width;
			LH = (int)SF.Height;
			g.Dispose();
		}
		//=============================================================================
	}
}
